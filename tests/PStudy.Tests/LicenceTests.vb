''' <summary>
''' Checks the licence request, login and registration windows, with the server address set to this
''' machine by UiTest. Replies show up as message boxes, whose text the shared answerer records in
''' Messages.
''' </summary>
Public Class LicenceTests
    Inherits UiTest

    <Fact>
    Sub LicenceRequestIsRefusedByTheServer()
        ' Cleared first, so the wait below shows that this request set it.
        Settings.licenceRequested = False
        Dim trial = Forms.frmTrial
        trial.Show()
        trial.btnObtainLicence.PerformClick()
        Assert.True(WaitFor(Function() Settings.licenceRequested))
        Assert.True(WaitFor(Function() Messages.Any(Function(m) m.Contains("we could not find your registration"))))
    End Sub

    <Fact>
    Sub LoginIsRefusedAndTheMainWindowStaysClosed()
        Dim login = Forms.frmLogin
        login.Show()
        login.txbUserName.Text = "anna"
        login.txbPassword.Text = "secret"
        login.btnLogin.PerformClick()
        Assert.True(WaitFor(Function() Messages.Contains("The login was refused.")))
        Assert.True(login.Visible)
        ' A refused login opens no main window.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Global.PStudy.frmMain)
    End Sub

    <Fact>
    Sub RegistrationStoresWhatTheLicenceRequestSends()
        Dim register = Forms.frmRegister
        register.Show()
        register.txbEmailAddress.Text = "anna@example.org"
        register.txbMyCountry.Text = "Belgium"
        register.btnRegister.PerformClick()
        ' Registering copies both fields into the settings and then shows the trial window.
        Assert.Equal({"anna@example.org", "Belgium"}, {Settings.myEMailAddress, Settings.myCountry})
        Assert.True(Forms.frmTrial.Visible)
    End Sub
End Class
