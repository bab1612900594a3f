''' <summary>
''' Sends the user name and password to the licence server; only its acceptance opens the main
''' window.
''' </summary>
Public Class frmLogin
    ' Read while the licence window that opens this one is still open.
    Private myMacAddress As String = frmTrial.myMacAddress
    Private client As TCPControl

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        ckbUserName.Checked = My.Settings.ckbUserName
        ckbPassword.Checked = My.Settings.ckbPassword
        If ckbUserName.Checked Then txbUserName.Text = My.Settings.userName
        If ckbPassword.Checked Then txbPassword.Text = My.Settings.myPassWord
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        My.Settings.ckbUserName = ckbUserName.Checked
        My.Settings.ckbPassword = ckbPassword.Checked
        If ckbUserName.Checked Then My.Settings.userName = txbUserName.Text
        If ckbPassword.Checked Then My.Settings.myPassWord = txbPassword.Text
        Try
            client = New TCPControl(My.Settings.serverAddress, 64555)
            AddHandler client.messageReceived, AddressOf loginAnswer
            client.send("login|" & myMacAddress & "|" & txbUserName.Text & "|" & txbPassword.Text & "|end of message")
        Catch ex As Exception
            MsgBox("unable to connect to server")
        End Try
    End Sub

    ''' <summary>
    ''' Raised on the connection's thread, so the answer is handled on the form's thread.
    ''' </summary>
    Private Sub loginAnswer(ByVal sender As TCPControl, ByVal data As String)
        If Me.InvokeRequired Then
            Me.Invoke(New loginAnswerDelegate(AddressOf loginAnswer), New Object() {sender, data})
        Else
            sender.IsListening = False
            If data IsNot Nothing AndAlso data.StartsWith("login|login accepted|") Then
                frmMain.Show()
                Me.Close()
            Else
                MessageBox.Show("The login was refused.", "Login")
            End If
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        frmTrial.Show()
        Me.Close()
    End Sub

    Private Delegate Sub loginAnswerDelegate(ByVal sender As TCPControl, ByVal data As String)
End Class
