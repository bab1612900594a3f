''' <summary>
''' Edits four user settings: the load handler copies each stored value into its text box, Save
''' writes the four boxes back to My.Settings before closing, and Cancel closes without writing
''' anything, so the stored values stay unchanged.
''' </summary>
Public Class frmSettings
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txbEmailAddress.Text = My.Settings.myEMailAddress
        txbMyCountry.Text = My.Settings.myCountry
        txbMyPassWord.Text = My.Settings.myPassWord
        txbExamSaveFilePath.Text = My.Settings.examSaveFilePath
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.myEMailAddress = txbEmailAddress.Text
        My.Settings.myCountry = txbMyCountry.Text
        My.Settings.myPassWord = txbMyPassWord.Text
        My.Settings.examSaveFilePath = txbExamSaveFilePath.Text
        Me.Close()
    End Sub
End Class
