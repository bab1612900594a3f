''' <summary>
''' Opens the settings window twice on the shared settings. Save copies the edited fields into
''' Settings, and Cancel leaves them as they were.
''' </summary>
Public Class SettingsTests
    Inherits UiTest

    <Fact>
    Sub SaveKeepsTheEditsAndCancelDropsThem()
        Settings.myCountry = "Belgium"
        Dim window = Forms.frmSettings
        window.Show()
        Assert.Equal("Belgium", window.txbMyCountry.Text)
        window.txbMyCountry.Text = "Spain"
        window.txbExamSaveFilePath.Text = "/tmp"
        window.btnSave.PerformClick()
        Assert.Equal({"Spain", "/tmp"}, {Settings.myCountry, Settings.examSaveFilePath})

        window = Forms.frmSettings
        window.Show()
        window.txbMyCountry.Text = "France"
        window.btnCancel.PerformClick()
        Assert.Equal("Spain", Settings.myCountry)
        ' Cleared so later exam tests save beside the exam file.
        Settings.examSaveFilePath = ""
    End Sub
End Class
