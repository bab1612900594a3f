''' <summary>
''' Runs the trial, licence and payment steps against a server for the machine identified by its
''' first non-empty network hardware address. The trial, licence and payment buttons each build a
''' pipe-delimited request in message, set programExecution, start a TimerBlink on the clicked
''' button and start connectToServer on a new thread, which connects and sends. The reply comes back
''' through OnlineReceived, which splits it on "|", logs the first three fields and, by the first
''' two, restyles buttons and writes My.Settings flags. client, myTimerBlink, message and CommThread
''' are replaced on each request, and programExecution tells serverTimeOut which button to restore.
''' </summary>
Public Class frmTrial
    ''' <summary>
    ''' Set when the form is created; PhysicalAddress.ToString gives hex digits with no separators,
    ''' e.g. "001A2B3C4D5E", and this string goes into every request and is the input to
    ''' encryptForTrial.
    ''' </summary>
    Public myMacAddress As String = getMacAddress()
    Private myEmailAddress As String
    Private myCountry As String
    Private client As TCPControl
    Private myTimerBlink As TimerBlink
    Private message As String
    Private programExecution As String
    Private messageSendConfirmation As Boolean = False
    ''' <summary>
    ''' Becomes True after a "trial password" reply that either matches encryptForTrial or says "not
    ''' registered"; once it is True, btnTrial_Click opens frmMain instead of contacting the server.
    ''' </summary>
    Private trialPasswordRecieved As Object = False
    Private textUpdateCompleted As Object = False
    Private loginRequestSent As Object = False
    ''' <summary>
    ''' Public so other code can still read the choice after btnLogin_Click closes this form.
    ''' </summary>
    Public loginSelected As Boolean = False
    Private CommThread As System.Threading.Thread
    Private sObs As New stringObfuscate

    Private Sub frmTrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        enableBtn(btnConfirmPayment, "Confirm Payment", 1)
        enableBtn(btnLogin, "Login", 1)
        ' The trial button stays hidden until an enableBtn or disableBtn call with non-Nothing
        ' text sets Visible to True.
        btnTrial.Visible = False
    End Sub

    ''' <summary>
    ''' Backcolor code 1 gives the default colour, 2 DarkOrange and 3 GreenYellow; any other code
    ''' keeps the current colour, and a Nothing txt leaves the button unchanged. Calls from a worker
    ''' thread are re-run on the UI thread through Invoke, which waits for them to finish.
    ''' </summary>
    Private Sub enableBtn(ByVal BTN As Button, ByVal txt As String, ByVal backcolor As Integer)
        If BTN.InvokeRequired Then
            BTN.Invoke(New enableBtnDelegate(AddressOf enableBtn), New Object() {BTN, txt, backcolor})
        Else
            If txt IsNot Nothing Then
                BTN.Text = txt
                BTN.Visible = True
                BTN.Enabled = True
                If backcolor = 1 Then
                    BTN.BackColor = DefaultBackColor
                ElseIf backcolor = 2 Then
                    BTN.BackColor = Color.DarkOrange
                ElseIf backcolor = 3 Then
                    BTN.BackColor = Color.GreenYellow
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as enableBtn, but it leaves the button disabled and only knows colour codes 1 and 2.
    ''' </summary>
    Private Sub disableBtn(ByVal BTN As Button, ByVal txt As String, ByVal backColor As Integer)
        If BTN.InvokeRequired Then
            BTN.Invoke(New disableBtnDelegate(AddressOf disableBtn), New Object() {BTN, txt, backColor})
        Else
            If txt IsNot Nothing Then
                BTN.Text = txt
                BTN.Visible = True
                BTN.Enabled = False
                If backColor = 1 Then
                    BTN.BackColor = DefaultBackColor
                ElseIf backColor = 2 Then
                    BTN.BackColor = Color.DarkOrange
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object; when no interface has a non-empty
    ''' address, FirstOrDefault yields Nothing.
    ''' </summary>
    Function getMacAddress()

        Dim macAddress() As System.Net.NetworkInformation.NetworkInterface
        macAddress = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        ' Under Mono on Linux the loopback interface comes first and has no address.
        Return macAddress.Select(Function(nic) nic.GetPhysicalAddress.ToString).FirstOrDefault(Function(mac) mac <> "")
    End Function

    Private Sub btnTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrial.Click
        programExecution = "start trial session"
        ' The first click sends the trial request; only after a reply sets the flag does a click
        ' move on to the main form.
        If trialPasswordRecieved = False Then
            btnTrial.Enabled = False
            message = "request login trial period|" & myMacAddress & "|end of message"

            myTimerBlink = New TimerBlink(500, btnTrial)
            ' timerToggle ticks flip the button colour through btnBlink, and timeOutServer runs
            ' serverTimeOut.
            AddHandler myTimerBlink.timerToggle, AddressOf btnBlink
            AddHandler myTimerBlink.timeOutServer, AddressOf serverTimeOut
            btnTrial.Text = "Contacting server"
            btnTrial.BackColor = Color.DarkOrange
            ' The click handler still holds the UI thread, so Refresh paints the orange
            ' "Contacting server" state before the worker starts.
            Me.Refresh()
            ' connectToServer reads message, so it has to be assigned before the thread starts.
            CommThread = New Threading.Thread(AddressOf connectToServer)
            CommThread.Start()
        ElseIf trialPasswordRecieved = True Then
            frmMain.Show()
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' The result depends only on myMacAddress; data is never read. Sixteen digits are taken by
    ''' 1-based Mid from the first 12 characters, so the address needs at least 12 hex digits for
    ''' Convert.ToInt32 to parse each one.
    ''' </summary>
    Private Function encryptForTrial(ByVal data As String)
        Dim MACaddress As String
        Dim c() As String
        Dim dummyMACaddress As String
        Dim i, j, c_small_pos, c_big_pos As Integer

        MACaddress = Nothing
        dummyMACaddress = Nothing

        ReDim c(16)
        c(0) = Mid(myMacAddress, 5, 1)
        c(1) = Mid(myMacAddress, 6, 1)
        c(2) = Mid(myMacAddress, 1, 1)
        c(3) = Mid(myMacAddress, 2, 1)
        c(4) = Mid(myMacAddress, 9, 1)
        c(5) = Mid(myMacAddress, 10, 1)
        c(6) = Mid(myMacAddress, 11, 1)
        c(7) = Mid(myMacAddress, 12, 1)
        c(8) = Mid(myMacAddress, 3, 1)
        c(9) = Mid(myMacAddress, 4, 1)
        c(10) = Mid(myMacAddress, 7, 1)
        c(11) = Mid(myMacAddress, 8, 1)

        c(12) = Mid(myMacAddress, 6, 1)
        c(13) = Mid(myMacAddress, 9, 1)
        c(14) = Mid(myMacAddress, 12, 1)
        c(15) = Mid(myMacAddress, 7, 1)

        ' "/" divides as Double and Hex rounds to a whole number, so (10 + 3 + 13) / 3 = 8.67
        ' gives "9". The largest possible value is (15 + 15 + 16) / 3 = 15.33, giving "F", so each
        ' slot stays one hex digit. The lines run in place: from c(6) on, some operands are slots
        ' already rewritten above, so reordering these lines changes the result.
        c(0) = Hex((Convert.ToInt32(c(0), 16) + Convert.ToInt32(c(1), 16) + 13) / 3)
        c(1) = Hex((Convert.ToInt32(c(2), 16) + Convert.ToInt32(c(3), 16) + 3) / 3)
        c(2) = Hex((Convert.ToInt32(c(4), 16) + Convert.ToInt32(c(5), 16) + 6) / 3)
        c(3) = Hex((Convert.ToInt32(c(6), 16) + Convert.ToInt32(c(7), 16) + 10) / 3)
        c(4) = Hex((Convert.ToInt32(c(8), 16) + Convert.ToInt32(c(9), 16) + 0) / 3)
        c(5) = Hex((Convert.ToInt32(c(10), 16) + Convert.ToInt32(c(11), 16) + 16) / 3)
        c(6) = Hex((Convert.ToInt32(c(11), 16) + Convert.ToInt32(c(1), 16) + 14) / 3)
        c(7) = Hex((Convert.ToInt32(c(9), 16) + Convert.ToInt32(c(3), 16) + 4) / 3)
        c(8) = Hex((Convert.ToInt32(c(7), 16) + Convert.ToInt32(c(5), 16) + 7) / 3)
        c(9) = Hex((Convert.ToInt32(c(5), 16) + Convert.ToInt32(c(7), 16) + 11) / 3)
        c(10) = Hex((Convert.ToInt32(c(3), 16) + Convert.ToInt32(c(9), 16) + 1) / 3)
        c(11) = Hex((Convert.ToInt32(c(1), 16) + Convert.ToInt32(c(11), 16) + 15) / 3)
        c(12) = Hex((Convert.ToInt32(c(3), 16) + Convert.ToInt32(c(2), 16) + 7) / 3)
        c(13) = Hex((Convert.ToInt32(c(11), 16) + Convert.ToInt32(c(6), 16) + 11) / 3)
        c(14) = Hex((Convert.ToInt32(c(7), 16) + Convert.ToInt32(c(10), 16) + 0) / 3)
        c(15) = Hex((Convert.ToInt32(c(0), 16) + Convert.ToInt32(c(14), 16) + 16) / 3)

        ' Strict < keeps the first position of the smallest digit when values tie; the search for
        ' the largest below does the same.
        c_small_pos = 0
        For i = 1 To 15 Step +1
            If Convert.ToInt32(c(i), 16) < Convert.ToInt32(c(c_small_pos), 16) Then
                c_small_pos = i
            End If
        Next i

        c_big_pos = 0
        For j = 1 To 15 Step +1
            If Convert.ToInt32(c(j), 16) > Convert.ToInt32(c(c_big_pos), 16) Then
                c_big_pos = j
            End If
        Next j

        ' If all sixteen digits are equal, both positions are 0 and c(0) ends up "1", because the
        ' second assignment wins.
        c(c_small_pos) = "F"
        c(c_big_pos) = "1"

        MACaddress = Nothing
        ' Concatenating onto Nothing starts from an empty string, so the result is exactly the
        ' sixteen one-digit slots in order.
        For i = 0 To 15 Step +1
            MACaddress = MACaddress & c(i)
        Next i

        Return MACaddress
    End Function

    Private Sub btnBlink(ByVal sender As TimerBlink, ByVal BTN As Button)
        togglebutton(BTN)
    End Sub

    ''' <summary>
    ''' Stops listening and blinking, then uses programExecution to pick which button gets its idle
    ''' text and colour back.
    ''' </summary>
    Private Sub serverTimeOut(ByVal sender As TimerBlink)
        client.IsListening = False
        myTimerBlink.timerBlinkActive = False

        Select Case programExecution
            Case "start trial session"
                btnTrial.BackColor = DefaultBackColor
                enableBtn(btnTrial, "Start Trial Session", 1)
                btnTrial.Enabled = True
                MessageBox.Show("Unable to get info from server.", "Trial Session")
            Case "licence request"
                btnObtainLicence.BackColor = DefaultBackColor
                enableBtn(btnObtainLicence, "Request License", 1)
                MessageBox.Show("Unable to get info from server.", "Licence Request")
        End Select
    End Sub

    ''' <summary>
    ''' Only DarkOrange and the default colour alternate; a GreenYellow button is left as it is by
    ''' blink ticks.
    ''' </summary>
    Private Sub togglebutton(ByVal BTN As Button)
        If BTN.InvokeRequired Then
            BTN.Invoke(New togglebuttonDelegate(AddressOf togglebutton), New Object() {BTN})
        Else
            If BTN.BackColor = Color.DarkOrange Then
                BTN.BackColor = DefaultBackColor
                Me.Refresh()
            ElseIf BTN.BackColor = DefaultBackColor Then
                BTN.BackColor = Color.DarkOrange
                Me.Refresh()
            End If
        End If

    End Sub

    Private Sub connectToServer()
        ' Waits one second on the worker thread before the connection is opened.
        Threading.Thread.Sleep(1000)
        Try
            client = New TCPControl(My.Settings.serverAddress, 64555)
            ' Subscribing before send means OnlineReceived is already attached when the request
            ' goes out; if the socket is not connected, nothing is sent.
            AddHandler client.messageReceived, AddressOf OnlineReceived
            If client.client.Connected Then
                client.send(message)
            End If

        Catch ex As Exception
            myTimerBlink.timerBlinkActive = False
            MsgBox("unable to connect to server")
            enableBtn(btnTrial, "Start Trial Session", 1)
            btnTrial.BackColor = DefaultBackColor
            ' Ends this worker thread after the trial button has been reset through enableBtn.
            Threading.Thread.CurrentThread.Abort()
        End Try
    End Sub

    Private Sub OnlineReceived(ByVal sender As TCPControl, ByVal data As String)

        Dim messageSelect() As String
        ' In Visual Basic, comparing a string with Nothing treats Nothing as "", so an empty reply
        ' also takes the "no content" branch.
        If data <> Nothing Then
            ' A reply such as "trial password|<code>|end of message" gives three fields; indexes 0
            ' to 2 are read below, so at least two pipes are needed.
            messageSelect = data.Split("|")

            client.IsListening = False

            updateText(txbDataReceived, messageSelect(0))
            updateText(txbDataReceived, messageSelect(1))
            updateText(txbDataReceived, messageSelect(2))

            ' And does not short-circuit, so encryptForTrial runs for every reply that reaches
            ' this point, and the server's second field must equal the code this machine computes
            ' for itself.
            If messageSelect(0) = "trial password" And messageSelect(1) = encryptForTrial(myMacAddress) Then
                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                trialPasswordRecieved = True
                enableBtn(btnTrial, "Continue trial", 3)

            ElseIf messageSelect(0) = "trial password" And messageSelect(1) = "not registered" Then
                'show messagebox email not registered trial not possible

                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                trialPasswordRecieved = True

                MessageBox.Show("We dit not find your registration" + vbNewLine + "Please register again.", "Registration")
                enableBtn(btnRegistration, "Registration", 3)

            ElseIf messageSelect(0) = "trial password" And messageSelect(1) = "trial period exceeded" Then
                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                ' The trial stays locked: btnTrial is disabled in orange and the licence button
                ' turns green as the next step.
                trialPasswordRecieved = False
                disableBtn(btnTrial, "Trial period exceeded", 2)
                MessageBox.Show("The free trial period has ended." & vbNewLine & "If you are pleased with StudyTrainer," & vbNewLine &
                "you can buy the license for this computer by" & vbNewLine & "clicking the 'Licence Request' button .")
                Me.CenterToScreen()
                enableBtn(btnObtainLicence, "Request Licence", 3)


            ElseIf messageSelect(0) = "licence request" And messageSelect(1) = "licence request received" Then
                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                disableBtn(btnObtainLicence, "Request sent", 1)
                enableBtn(btnConfirmPayment, "Confirm Payment", 1)
                MessageBox.Show("Your request has been received and" & vbNewLine &
                "an Email with instructions for payment to obtain the licence" & vbNewLine & "has been sent to the following Emailaddress:" &
                vbNewLine & messageSelect(2), "Licence Request")
                Me.CenterToScreen()
                ' Stored in My.Settings so the licence request outlives this form.
                My.Settings.licenceRequested = True

            ElseIf messageSelect(0) = "licence request" And messageSelect(1) = "not registered" Then
                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                disableBtn(btnObtainLicence, "Request sent", 1)
                enableBtn(btnConfirmPayment, "Confirm Payment", 1)
                MessageBox.Show("Your request has been received," & vbNewLine & "however, we could not find your registration" & vbNewLine &
                        "please register and try requesting a licence again", "Licence Request")
                Me.CenterToScreen()
                My.Settings.licenceRequested = True

            ElseIf messageSelect(0) = "payment confirmation" And messageSelect(1) = "payment confirmation received" Then
                client.IsListening = False
                myTimerBlink.timerBlinkActive = False
                disableBtn(btnConfirmPayment, "Payment Confirmed", 1)
                enableBtn(btnLogin, "Login", 1)
                MessageBox.Show("Your confirmation has been received and" & vbNewLine &
                "once verified, your Password will be send " & vbNewLine & "by Email to the following Emailaddress:" &
                vbNewLine & messageSelect(2), "Payment Confirmation")
                Me.CenterToScreen()
                ' Stored in My.Settings in the same way as licenceRequested.
                My.Settings.paymentConfirmed = True
            End If
        Else
            MsgBox("no content received")
            client.IsListening = False
        End If

    End Sub

    ''' <summary>
    ''' Appends one line per call; Nothing is ignored, and worker-thread calls are marshalled
    ''' through Invoke.
    ''' </summary>
    Private Sub updateText(ByVal TB As TextBox, ByVal txt As String)
        If TB.InvokeRequired Then
            TB.Invoke(New updateTextDelegate(AddressOf updateText), New Object() {TB, txt})
        Else
            If txt IsNot Nothing Then
                TB.AppendText(txt & vbNewLine)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The request fields are, in order: "licence request", address, e-mail, country, "end of
    ''' message". The e-mail and country come from My.Settings at click time.
    ''' </summary>
    Private Sub btnObtainLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObtainLicence.Click
        programExecution = "licence request"
        myTimerBlink = New TimerBlink(500, btnObtainLicence)
        AddHandler myTimerBlink.timerToggle, AddressOf btnBlink
        AddHandler myTimerBlink.timeOutServer, AddressOf serverTimeOut
        myEmailAddress = My.Settings.myEMailAddress
        myCountry = My.Settings.myCountry
        message = "licence request|" & myMacAddress & "|" & myEmailAddress & "|" & myCountry & "|end of message"
        btnObtainLicence.Text = "Contacting server"
        btnObtainLicence.BackColor = Color.DarkOrange
        Me.Refresh()
        programExecution = "licence request"


        CommThread = New Threading.Thread(AddressOf connectToServer)
        CommThread.Start()

    End Sub

    ''' <summary>
    ''' Sends the address with a "payment confirmation" tag; a matching reply disables this button
    ''' and enables Login.
    ''' </summary>
    Private Sub btnConfirmPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmPayment.Click
        programExecution = "start trial session"
        btnConfirmPayment.Enabled = False
        message = "payment confirmation|" & myMacAddress & "|end of message"

        myTimerBlink = New TimerBlink(500, btnConfirmPayment)
        AddHandler myTimerBlink.timerToggle, AddressOf btnBlink
        AddHandler myTimerBlink.timeOutServer, AddressOf serverTimeOut
        btnConfirmPayment.Text = "Contacting server"
        btnConfirmPayment.BackColor = Color.DarkOrange
        Me.Refresh()
        CommThread = New Threading.Thread(AddressOf connectToServer)
        CommThread.Start()

    End Sub

    ''' <summary>
    ''' loginSelected is set before Close so it is already True when the closing runs.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        loginSelected = True
        frmLogin.Show()
        Me.Close()
    End Sub

    Private Sub btnRegistration_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegistration.Click
        frmRegister.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Signatures match the helpers they wrap, so Invoke can pass the same argument arrays back to
    ''' them on the UI thread.
    ''' </summary>
    Private Delegate Sub enableBtnDelegate(ByVal BTN As Button, ByVal txt As String, ByVal backcolor As Integer)
    Private Delegate Sub disableBtnDelegate(ByVal BTN As Button, ByVal txt As String, ByVal backColor As Integer)
    Private Delegate Sub togglebuttonDelegate(ByVal BTN As Button)
    Private Delegate Sub updateTextDelegate(ByVal TB As TextBox, ByVal txt As String)
End Class
