''' <summary>
''' Takes the e-mail address and the country that the licence window's licence request sends.
''' </summary>
Public Class frmRegister
    Private Sub frmRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        txbEmailAddress.Text = My.Settings.myEMailAddress
        txbMyCountry.Text = My.Settings.myCountry
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        My.Settings.myEMailAddress = txbEmailAddress.Text
        My.Settings.myCountry = txbMyCountry.Text
        frmTrial.Show()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        frmTrial.Show()
        Me.Close()
    End Sub
End Class
