' A Windows Forms drill screen that quizzes the user on an inclusive range of items shared with
' frmMain: each item shows one field (explanation or description), and the user types or speaks
' the other, which is compared after trimming. startButton builds the item order and the speech
' grammar, then runExercise picks the next item and showNextItem displays it. Answer scores the
' attempt, records missed item indices and calls runExercise again, so each answer advances the
' loop by one item. A second pass, driven by repeatMistakes, cycles through the missed indices
' until each one is answered correctly. The same shared flags decide both the flow and the text
' and enabled state of the Start and repeat buttons, which checkBtnStartEnabled and
' checkBtnHerhaalFoutenEnabled recompute after every step.
Option Strict On
Option Explicit On

Imports System.Speech
Imports System.Speech.Recognition
Imports System.Threading



''' <summary>
''' All exercise state lives in public fields on the form, so the order in which the handlers below
''' set and clear these flags is what keeps the main pass, the repeat pass, pause and reset
''' consistent.
''' </summary>
Public Class frmExerciseST


    'stringOblufucation
    Private sObs As stringObfuscate = New stringObfuscate


    'subs for activating this form and subs
    Public lowerRange As Integer = 0
    Public upperRange As Integer = 0
    ''' <summary>
    ''' exCounter is the position in trainingList during the main pass and equals the number of
    ''' items already scored there. It is zeroed only when a new exercise starts.
    ''' </summary>
    Public exCounter As Integer = 0
    Public attempts As Integer = 0
    ''' <summary>
    ''' wrongAnswCounter is the position in wrongAnswList during the repeat pass. runExercise wraps
    ''' it back to 0 when it runs past the end of the list.
    ''' </summary>
    Public wrongAnswCounter As Integer = 0
    ''' <summary>
    ''' correctAnswValue and wrongAnswValue are the totals shown in the labels. wrongAnswValue goes
    ''' down again when a mistake is answered correctly in the repeat pass, so it shows the mistakes
    ''' still outstanding.
    ''' </summary>
    Public correctAnswValue As Integer = 0
    Public wrongAnswValue As Integer = 0
    ''' <summary>
    ''' exRunning is true from Start until Reset. mainExRunning is true while the main pass is
    ''' active and not paused. mainExEnd is set once every item in trainingList has been scored.
    ''' </summary>
    Public exRunning As Boolean = False
    Public mainExRunning As Boolean = False
    Public mainExEnd As Boolean = False
    ''' <summary>
    ''' repeatMistakesEnd is set when wrongAnswList empties during the repeat pass and cleared on
    ''' reset.
    ''' </summary>
    Public repeatMistakesEnd As Boolean
    Public repeatMistakes As Boolean = False
    Public exHold As Boolean = False
    Public txbAnswerEnter As Boolean = False
    ''' <summary>
    ''' When correctionShown is true, the next Answer call only clears the flag and moves on, so a
    ''' wrong answer's correction stays on screen until the user confirms it.
    ''' </summary>
    Public correctionShown As Boolean = False
    Public answCorrect As Boolean = False
    Public soundOn As Boolean = True
    ''' <summary>
    ''' When showCorrectionSelection is false, showCorrection does nothing, correctionShown stays
    ''' false, and a wrong answer advances straight to the next item.
    ''' </summary>
    Public showCorrectionSelection As Boolean = True
    Public showPreViewSelection As Boolean = False
    ''' <summary>
    ''' normalSelection chooses sequential order (true) or a shuffled order (false) when
    ''' createTrainingList runs at start.
    ''' </summary>
    Public normalSelection As Boolean = True
    ''' <summary>
    ''' descriptionSelection true means the explanation is shown and the description is expected.
    ''' False reverses both the prompt and the expected answer.
    ''' </summary>
    Public descriptionSelection As Boolean = True
    Public txtItemsselected As String = Nothing

    Public txtResumeExercise As String
    Public txtStartExercise As String
    Public txtStopExercise As String
    Public txtAttempts As String
    Public txtRerunMistakes As String
    Public txtRerunningMistakes As String
    Public txtNormalSelection As String
    Public txtRandomSelection As String
    Public txtDescriptionSelection As String
    Public txtExplanationSelection As String
    Public txtFrom As String
    Public txtTo As String

    Public txtCorrect As String
    Public txtWrong As String
    Public txtStandardInstruction As String

    ''' <summary>
    ''' myItems is replaced in Load by frmMain's list. trainingList and wrongAnswList hold absolute
    ''' indices into myItems, not offsets from lowerRange.
    ''' </summary>
    Public myItems As New ArrayList
    Public trainingList As New ArrayList
    Public wrongAnswList As New ArrayList()
    Public randomGen As New Random
    ''' <summary>
    ''' exItem is the item currently being asked, and Answer, showCorrection and showExpected all
    ''' read it. grammarItem is only scratch storage while the grammar array is built.
    ''' </summary>
    Public exItem As frmMain.Item
    Public grammarItem As frmMain.Item
    ''' <summary>
    ''' A new TimerCount is created for every item when a per-item time is set. timerperitemrunning
    ''' records whether its countdown is still live.
    ''' </summary>
    Private exTimer As TimerCount
    Private timerperitemrunning As Boolean = False
    ''' <summary>
    ''' exPicture is one picture window reused for every item. It is hidden before each new item and
    ''' on clear, and disposed with the form.
    ''' </summary>
    Private exPicture As New frmPicture

    ' voice settings
    Public MyVoice As SpeechModel
    ''' <summary>
    ''' MyCulture and MyGrammar are read only when the SpeechModel is constructed in startButton.
    ''' Changing them afterwards has no effect until the next start.
    ''' </summary>
    Public MyCulture As String
    Public MyGrammar() As String
    Public MyCount As Integer = 1
    ''' <summary>
    ''' SpeechRecoListening is set by startlistening. SpchRejected and SpchEnded restart recognition
    ''' only while it is true, so clearing it stops the restart loop.
    ''' </summary>
    Private SpeechRecoListening As Boolean
    ''' <summary>
    ''' speechRecognitionON is toggled by the speech toolbar button. showNextItem starts listening
    ''' for each new item only when it is on.
    ''' </summary>
    Private speechRecognitionON As Boolean
    ''' <summary>
    ''' speechstartingpoint records the name of the handler that last restarted listening.
    ''' </summary>
    Private speechstartingpoint As String
    'private Delegate Declarations to allow Multi-thread access to UI control
    'on the Form. Supports the procedures that handle the SpeechModel events.
    Private ListenerThread As Thread


    Private Delegate Sub SpchReceivedDelegate(ByVal sender As SpeechModel, ByVal Recording As String)
    Private Delegate Sub SpchRejectedDelegate(ByVal sender As SpeechModel)
    ''' <summary>
    ''' lblCount passes an instance of lblCountDelegate to Label.Invoke to re-enter itself on the
    ''' label's thread.
    ''' </summary>
    Private Delegate Sub lblCountDelegate(ByVal sender As TimerCount, ByVal LBL As Label)


    ''' <summary>
    ''' The picture window is closed and disposed with the form. Any exception is swallowed so form
    ''' disposal still completes.
    ''' </summary>
    Private Sub frmExerciseST_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            exPicture.endDisplay()
            exPicture.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The texts from setTextLanguage must be loaded before lblItemsSelected and the counter labels
    ''' are built, because those labels concatenate the txt fields. For example, From 3 To 7 gives a
    ''' count of 7 - 3 + 1 = 5.
    ''' </summary>
    Private Sub frmExerciseST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myItems = frmMain.myItems
        upperRange = frmMain.upperRange
        lowerRange = frmMain.lowerRange

        ' An empty setting falls back to "en-US", which is also written back to the setting.
        If My.Settings.Language <> "" Then
            Me.MyCulture = My.Settings.Language
        Else : Me.MyCulture = "en-US" : My.Settings.Language = "en-US"
        End If
        Me.ToolStripDropDownBtnCulture.Text = My.Settings.Language
        clearInputArea()
        checkBtnStartEnabled()
        setImages()
        setTextLanguage()
        ' The count shown here is taken from frmMain's numeric up/down controls, not from the
        ' lowerRange and upperRange copied above.
        lblItemsSelected.Text = CStr(frmMain.numUpDownTo.Value - frmMain.numUpDownFrom.Value + 1) & txtItemsselected & " - " & txtFrom & " " & CStr(frmMain.numUpDownFrom.Value) & " " & txtTo & " " & CStr(frmMain.numUpDownTo.Value)
        Me.lblWrongAnswValue.Text = txtWrong & " " & "0"
        Me.lblCorrectAnswValue.Text = txtCorrect & " " & "0"
        Me.lblAttempts.Text = txtAttempts & " " & "0"
        Me.CenterToScreen()
        Me.WindowState = FormWindowState.Maximized

        'setting the variables for the speech
        My.Settings.EnterOnCorrectSpeech = False
        Me.CenterToScreen()

    End Sub
    ''' <summary>
    ''' The highlights match the defaults soundOn = True and showCorrectionSelection = True, so the
    ''' toolbar starts in sync with the fields.
    ''' </summary>
    Private Sub setImages()
        Me.ToolStripBtnSoundOn.BackColor = Color.GreenYellow
        Me.ToolStripBtnShowCorrection.BackColor = Color.GreenYellow
    End Sub
    ''' <summary>
    ''' Selects the UI texts by My.Settings.languageSelection, for cases 1 to 5. Each text is
    ''' produced by running a stored string through the sObs helper. Any other value leaves the txt
    ''' fields unset and the controls with their designer text.
    ''' </summary>
    Private Sub setTextLanguage()
        Select Case My.Settings.languageSelection
            Case 1 'English(en-US)

                txtItemsselected = sObs.UnObfuscateString("dtee mt eclssei")
                txtFrom = sObs.UnObfuscateString(":ofmr")
                txtTo = sObs.UnObfuscateString(":to")
                btnStart.Text = sObs.UnObfuscateString("eirx rtsceEtaS")
                btnRepeatMistakes.Text = sObs.UnObfuscateString("skti ueeasMnrR")
                btnReset.Text = sObs.UnObfuscateString("tsRee")
                txtCorrect = sObs.UnObfuscateString("terCcro")
                txtWrong = sObs.UnObfuscateString("goWnr")
                txtAttempts = sObs.UnObfuscateString("spettmtA")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("niaapegiolfetrfniprsdeteiotnlx nwlo h o otice h vG")
                txbGiveWordValue.Text = sObs.UnObfuscateString("niaapEotnlx")
                lblExpectedText.Text = sObs.UnObfuscateString("s esaterceTirwn cro h")
                txtDescriptionSelection = sObs.UnObfuscateString("niprsDotice")
                txtExplanationSelection = sObs.UnObfuscateString("niaapEotnlx")
                txtNormalSelection = sObs.UnObfuscateString("lmoarN")
                txtRandomSelection = sObs.UnObfuscateString("mdaonR")
                NormalToolStripMenuItem.Text = txtNormalSelection
                DescriptionToolStripMenuItem.Text = txtDescriptionSelection
                ToolStripBtnPreView.Text = sObs.UnObfuscateString("wi reVeP")
                ToolStripBtnShowCorrection.Text = sObs.UnObfuscateString("nicro oSoterCwh")
                txtResumeExercise = sObs.UnObfuscateString("eirx msRsceEeue")
                txtStartExercise = sObs.UnObfuscateString("eirx rtsceEtaS")
                txtStopExercise = sObs.UnObfuscateString("eirx oSsceEpt")
                txtRerunMistakes = sObs.UnObfuscateString("skti ueeasMnrR")
                txtRerunningMistakes = sObs.UnObfuscateString("skti nnueeasMginrR")
            Case 2 'Frence(fr-FR)

                txtItemsselected = sObs.UnObfuscateString("séclsslir etee ecta")
                txtFrom = sObs.UnObfuscateString(":de")
                txtTo = sObs.UnObfuscateString(":à")
                btnStart.Text = sObs.UnObfuscateString("eirx enLcceErca")
                btnRepeatMistakes.Text = sObs.UnObfuscateString("surEeipRrer sre")
                btnReset.Text = sObs.UnObfuscateString("tsRee")
                txtCorrect = sObs.UnObfuscateString("terCcro")
                txtWrong = sObs.UnObfuscateString("éornrE")
                txtAttempts = sObs.UnObfuscateString("svtteeianT")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("envu otclx' upniprsda enDtaisniaipelro otice lzno")
                txbGiveWordValue.Text = sObs.UnObfuscateString("niaipEotclx")
                lblExpectedText.Text = sObs.UnObfuscateString("tercenpra cocro soé liiV")
                txtDescriptionSelection = sObs.UnObfuscateString("niprsDotice")
                txtExplanationSelection = sObs.UnObfuscateString("niaipEotclx")
                txtNormalSelection = sObs.UnObfuscateString("lmoarN")
                txtRandomSelection = sObs.UnObfuscateString("mdaonR")
                NormalToolStripMenuItem.Text = txtNormalSelection
                DescriptionToolStripMenuItem.Text = txtDescriptionSelection
                ToolStripBtnPreView.Text = sObs.UnObfuscateString("wi reVeP")
                ToolStripBtnShowCorrection.Text = sObs.UnObfuscateString("nicro ecfAoterCrhif")
                txtResumeExercise = sObs.UnObfuscateString("eirx rnrecceEedepR")
                txtStartExercise = sObs.UnObfuscateString("eirx ermDcceErraé")
                txtStopExercise = sObs.UnObfuscateString("eirx eêrcceErtrA")
                txtRerunMistakes = sObs.UnObfuscateString("surEedepRrer rnre")
                txtRerunningMistakes = sObs.UnObfuscateString("surEeipRrer sre")

            Case 3 'Germany(de-DE)
                txtItemsselected = sObs.UnObfuscateString("thwgu lktAläesaseir ")
                txtFrom = sObs.UnObfuscateString(":onv")
                txtTo = sObs.UnObfuscateString(":isb")
                btnStart.Text = sObs.UnObfuscateString("ngan nbenfAguÜ")
                btnRepeatMistakes.Text = sObs.UnObfuscateString("rle nlhEehFguor")
                btnReset.Text = sObs.UnObfuscateString("tsRee")
                txtCorrect = sObs.UnObfuscateString("gtcRihi")
                txtWrong = sObs.UnObfuscateString("rleehF")
                txtAttempts = sObs.UnObfuscateString(" hurVecse")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("guäkEndeile e nbehsBedeSnbGnrlr entegbrdguirce i i ee")
                txbGiveWordValue.Text = sObs.UnObfuscateString("guäkEnrlr")
                lblExpectedText.Text = sObs.UnObfuscateString("titotAeihi is rwn gtcreD")
                txtDescriptionSelection = sObs.UnObfuscateString("guircenbehsB")
                txtExplanationSelection = sObs.UnObfuscateString("guäkEnrlr")
                txtNormalSelection = sObs.UnObfuscateString("lmoarN")
                txtRandomSelection = sObs.UnObfuscateString("mdaonR")
                NormalToolStripMenuItem.Text = txtNormalSelection
                DescriptionToolStripMenuItem.Text = txtDescriptionSelection
                ToolStripBtnPreView.Text = sObs.UnObfuscateString("uhsoacrV")
                ToolStripBtnShowCorrection.Text = sObs.UnObfuscateString("nge nrserVeizguesbe")
                txtResumeExercise = sObs.UnObfuscateString("rte nbeiwguÜ")
                txtStartExercise = sObs.UnObfuscateString("guÜtaSnb rt")
                txtStopExercise = sObs.UnObfuscateString("guÜnpoSnb ept")
                txtRerunMistakes = sObs.UnObfuscateString("nlheewrleeordi ehF")
                txtRerunningMistakes = sObs.UnObfuscateString("rle e nlheeWehFrdguordi")

            Case 4
                txtItemsselected = sObs.UnObfuscateString("deteee mt reclsgsei")
                txtFrom = sObs.UnObfuscateString(":anv")
                txtTo = sObs.UnObfuscateString(":ott")
                btnStart.Text = sObs.UnObfuscateString("ntasgieeert nnfO")
                btnRepeatMistakes.Text = sObs.UnObfuscateString("nlhe euFearhnto")
                btnReset.Text = sObs.UnObfuscateString("tsRee")
                txtCorrect = sObs.UnObfuscateString("tiJsu")
                txtWrong = sObs.UnObfuscateString("touF")
                txtAttempts = sObs.UnObfuscateString(" engPngio")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("giake datrdoro nvihsbe eGnrlrvenasen ovgijrce dfe")
                txbGiveWordValue.Text = sObs.UnObfuscateString("giakenrlrV")
                lblExpectedText.Text = sObs.UnObfuscateString("s rotaesu eidown tijtH")
                txtDescriptionSelection = sObs.UnObfuscateString("gijrcenvihsB")
                txtExplanationSelection = sObs.UnObfuscateString("giakenrlrV")
                txtNormalSelection = sObs.UnObfuscateString("larNamo")
                txtRandomSelection = sObs.UnObfuscateString("mdaonR")
                NormalToolStripMenuItem.Text = txtNormalSelection
                DescriptionToolStripMenuItem.Text = txtDescriptionSelection
                ToolStripBtnPreView.Text = sObs.UnObfuscateString("wi reveP")
                ToolStripBtnShowCorrection.Text = sObs.UnObfuscateString("nntgieerVeo nrtbe")
                txtResumeExercise = sObs.UnObfuscateString("giee enennfomerH")
                txtStartExercise = sObs.UnObfuscateString("giee rtnnfotaS")
                txtStopExercise = sObs.UnObfuscateString("giee oSnnfopt")
                txtRerunMistakes = sObs.UnObfuscateString("nlhe euFearhnto")
                txtRerunningMistakes = sObs.UnObfuscateString("nto nlheeufgiarH")

            Case 5 'Spain(es-ES)
                txtItemsselected = sObs.UnObfuscateString("sdniclssteeEoaocee onml ")
                txtFrom = sObs.UnObfuscateString(":deesd")
                txtTo = sObs.UnObfuscateString(":a")
                btnStart.Text = sObs.UnObfuscateString("occeEenioiirj cemC")
                btnRepeatMistakes.Text = sObs.UnObfuscateString("srreslrtpReor o iee")
                btnReset.Text = sObs.UnObfuscateString("tsRee")
                txtCorrect = sObs.UnObfuscateString("ocroterC")
                txtAttempts = sObs.UnObfuscateString(" ontIsten")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("niaacdenigsa dniprsda cuotIócrle teui le ócice lazdrn")
                txbGiveWordValue.Text = sObs.UnObfuscateString("Declaración")
                lblExpectedText.Text = sObs.UnObfuscateString("s tercasusraeacro tepe L")
                txtDescriptionSelection = sObs.UnObfuscateString("niprsDócice")
                txtExplanationSelection = sObs.UnObfuscateString("niaacDócrle")
                txtNormalSelection = sObs.UnObfuscateString("lmoarN")
                txtRandomSelection = sObs.UnObfuscateString("rzaA")
                NormalToolStripMenuItem.Text = txtNormalSelection
                DescriptionToolStripMenuItem.Text = txtDescriptionSelection
                ToolStripBtnPreView.Text = sObs.UnObfuscateString("wi reveP")
                ToolStripBtnShowCorrection.Text = sObs.UnObfuscateString("nicro atoócercrrsM")
                txtResumeExercise = sObs.UnObfuscateString("occeel aoeiirj ermtR")
                txtStartExercise = sObs.UnObfuscateString("occeel cemCiirj eenio")
                txtStopExercise = sObs.UnObfuscateString("occeee jDiirj dee")
                txtRerunMistakes = sObs.UnObfuscateString("srreslrtpReor o iee")
                txtRerunningMistakes = sObs.UnObfuscateString("srree óctpReor dniiee")

        End Select
        ' The label text set by the chosen case is kept as the default instruction, so
        ' showNextItem can restore it after an item that had its own instruction.
        txtStandardInstruction = lblGiveWordTxt.Text
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        startButton()
    End Sub
    ''' <summary>
    ''' Start, pause/resume and end are all handled through this one button. First click (exRunning
    ''' False): reset counters, build the order and grammar, create the speech model and show the
    ''' first item. While running: pause hides the input and stops speech and the timer but keeps
    ''' exCounter, so the next click resumes at the same item. After mainExEnd: it only enables
    ''' Reset and stops speech and the timer.
    ''' </summary>
    Private Sub startButton()
        If Me.exRunning = True Then
            If Me.mainExEnd = True Then
                Me.btnReset.Enabled = True
                If Me.SpeechRecoListening = True Then Me.SpeechRecoListening = False : MyVoice.Listening = False
                If Me.timerperitemrunning = True Then Me.exTimer.timerCountActive = False
            Else
                If Me.mainExRunning = False And Me.repeatMistakes = False Then
                    Me.mainExRunning = True
                    Me.btnReset.Enabled = False
                    runExercise()
                ElseIf Me.mainExRunning = True Then
                    Me.mainExRunning = False
                    Me.btnReset.Enabled = True
                    clearInputArea()
                    If Me.SpeechRecoListening = True Then Me.SpeechRecoListening = False : MyVoice.Listening = False
                    Me.SpeechRecoListening = False
                    If Me.timerperitemrunning Then Me.exTimer.timerCountActive = False
                End If
            End If
        ElseIf Me.exRunning = False Then
            ' The difference must be at least 1, so a one-item range shows the notification
            ' instead of starting.
            If (Me.upperRange - Me.lowerRange) >= 1 Then
                Me.exRunning = True
                Me.mainExRunning = True
                Me.correctAnswValue = 0
                Me.wrongAnswValue = 0
                Me.exCounter = 0
                Me.wrongAnswCounter = 0
                ' The training list must exist before runExercise indexes it. The grammar must be
                ' built before the SpeechModel is constructed, because the constructor takes
                ' MyGrammar.
                createTrainingList()
                clearWrongAnswList()
                createGrammarListDescription()

                ' set the speach object 
                Me.MyVoice = New SpeechModel(Me.MyCulture, MyGrammar, Me.MyCount)
                ' assign Speech controls to local Event Handlers
                AddHandler MyVoice.SpchRecorded, New SpeechModel.SpchRecordedEventHandler(AddressOf SpchReceived)
                AddHandler MyVoice.SpchRejected, New SpeechModel.SpchRejectedEventHandler(AddressOf SpchRejected)
                AddHandler MyVoice.SpchEnded, New SpeechModel.SpchEndedEventHandler(AddressOf SpchEnded)
                ' Speech and culture are locked while running because the recognizer's culture and
                ' grammar were fixed when it was created.
                Me.ToolStripBtnSpeech.Enabled = False
                Me.ToolStripDropDownBtnCulture.Enabled = False

                runExercise()

                ' Order and prompt mode are locked as well, since trainingList and the expected
                ' field were already chosen for this run.
                Me.ToolStripSBtnDescription.Enabled = False
                Me.ToolStripSBtnNormal.Enabled = False

                Me.lblWrongAnswValue.Visible = True
                Me.lblCorrectAnswValue.Visible = True
            Else
                MessageBox.Show("You did not select a range", "Notification")
            End If
        End If
        checkBtnHerhaalFoutenEnabled()
        checkBtnStartEnabled()
    End Sub
    ''' <summary>
    ''' The array upper bound is upperRange - lowerRange, so there is one slot per item. For 3..7
    ''' that is Grammar(0..4), filled from items 3..7. The grammar always uses descriptions,
    ''' whatever descriptionSelection says.
    ''' </summary>
    Private Sub createGrammarListDescription()
        Dim Grammar(Me.upperRange - Me.lowerRange) As String
        For g As Integer = 0 To (Me.upperRange - Me.lowerRange)
            Me.grammarItem = CType(Me.myItems.Item(g + Me.lowerRange), frmMain.Item)
            Grammar(g) = Me.grammarItem.description
        Next
        Me.MyGrammar = Grammar
    End Sub
    ''' <summary>
    ''' Sequential order is lowerRange, lowerRange+1, ... upperRange. Random order draws repeatedly
    ''' and keeps only indices not yet in the list, which yields a permutation of the range. Later
    ''' picks need more draws as the list fills.
    ''' </summary>
    Private Sub createTrainingList()
        Me.trainingList.Clear()
        If Me.normalSelection = True Then
            For i As Integer = 0 To (Me.upperRange - Me.lowerRange)
                Me.trainingList.Add(Me.lowerRange + i)
            Next
        Else
            Dim done As Boolean
            Dim randomItem As Integer
            For i As Integer = 0 To (Me.upperRange - Me.lowerRange)
                done = False
                Do While done = False
                    ' Random.Next excludes its upper bound, so the +1 lets upperRange itself be
                    ' drawn.
                    randomItem = Me.randomGen.Next(Me.lowerRange, Me.upperRange + 1)
                    If Me.trainingList.Contains(randomItem) = False Then
                        Me.trainingList.Add(randomItem)
                        done = True
                    End If
                Loop
            Next
        End If
    End Sub
    Private Sub clearWrongAnswList()
        Me.wrongAnswList.Clear()
    End Sub
    ''' <summary>
    ''' Does nothing visible while correctionShown is true, so a correction stays up until Answer
    ''' clears the flag. In the main pass it loads trainingList(exCounter) until exCounter reaches
    ''' the item count, then marks the pass ended. In the repeat pass it shows
    ''' wrongAnswList(wrongAnswCounter), or ends that pass when the list is empty.
    ''' </summary>
    Private Sub runExercise()
        If Me.correctionShown = False Then
            Me.lblExpectedText.Visible = False
            Me.txtBoxExpected.Visible = False
            Me.exPicture.endDisplay()
            If repeatMistakes = False Then
                If (Me.exCounter < (upperRange - lowerRange + 1)) Then
                    ' Items in trainingList are already absolute indices, so they go straight into
                    ' myItems.
                    Me.exItem = CType(Me.myItems.Item(CInt(Me.trainingList.Item(Me.exCounter))), frmMain.Item)
                    Me.showNextItem()
                ElseIf Me.exCounter = (Me.upperRange - Me.lowerRange + 1) Then
                    Me.mainExEnd = True
                    Me.mainExRunning = False
                    clearInputArea()
                End If
            Else
                If wrongAnswList.Count > 0 Then
                    ' Wraps to the start for another round. With three mistakes left and the
                    ' counter at 3, it goes back to 0.
                    If Me.wrongAnswCounter >= Me.wrongAnswList.Count Then
                        Me.wrongAnswCounter = 0
                    End If
                    Me.exItem = CType(Me.myItems.Item(CInt(Me.wrongAnswList.Item(Me.wrongAnswCounter))), frmMain.Item)
                    Me.showNextItem()
                ElseIf Me.wrongAnswList.Count = 0 Then
                    Me.repeatMistakes = False
                    Me.repeatMistakesEnd = True
                    clearInputArea()
                End If
            End If
        End If

        checkBtnHerhaalFoutenEnabled()
        checkBtnStartEnabled()
    End Sub
    ''' <summary>
    ''' Shows the field opposite to the expected answer, the item's own instruction or the standard
    ''' one, and an optional picture. It then focuses the answer box and starts the optional
    ''' preview, timer and speech listening for this item.
    ''' </summary>
    Private Sub showNextItem()
        Me.txbAnswer.Clear()
        If descriptionSelection = True Then
            Me.txbGiveWordValue.Text = Me.exItem.explanation
        Else
            Me.txbGiveWordValue.Text = Me.exItem.description
        End If

        If Me.exItem.instruction <> "" Then
            Me.lblGiveWordTxt.Text = Me.exItem.instruction
        Else
            Me.lblGiveWordTxt.Text = txtStandardInstruction
        End If

        ' The item's picture text is converted through frmMain.textToImage. The local Image is
        ' disposed in Finally whether or not startDisplay throws.
        If Me.exItem.picture <> Nothing Then
            Dim b As Image = frmMain.textToImage(Me.exItem.picture)
            Try
                Me.exPicture.picImage = b
                Me.exPicture.startDisplay()
            Finally
                If Not b Is Nothing Then
                    b.Dispose()
                    b = Nothing
                End If
            End Try
        End If


        Me.lblGiveWordTxt.Visible = True
        Me.txbGiveWordValue.Visible = True
        Me.txbAnswer.Visible = True
        Me.txbAnswer.Enabled = True

        ' Focus is moved to the answer box so the user can type and press Enter without clicking.
        Me.Select()
        Me.ActiveControl = Me.txbAnswer


        If showPreViewSelection = True Then showExpected()

        ''to activate timer control
        If IsNumeric(txbTimePerItem.Text) Then
            Me.exTimer = New TimerCount(1000, lblTimeRemainText)
            AddHandler Me.exTimer.timerToggle, AddressOf lblCount
            Me.timerperitemrunning = True
            Me.lblTimeRemaining.Visible = True
            Me.lblTimeRemainText.Visible = True
            Me.lblTimeRemainText.Text = Me.txbTimePerItem.Text
        End If
        If Me.speechRecognitionON = True Then startlistening()
    End Sub
    ''' <summary>
    ''' The timer's event can arrive off the UI thread, so the handler re-invokes itself through the
    ''' label before touching controls. The label counts down, for example 3, 2, 1; when the value
    ''' is no longer above 1 it shows 0, stops the timer and calls Answer with whatever has been
    ''' typed, so a timeout counts as an attempt.
    ''' </summary>
    Private Sub lblCount(ByVal sender As TimerCount, ByVal LBL As Label)
        If LBL.InvokeRequired Then
            LBL.Invoke(New lblCountDelegate(AddressOf lblCount), New Object() {sender, LBL})
        Else
            If CDbl(Me.lblTimeRemainText.Text) > 1 Then
                Me.lblTimeRemainText.Text = CStr(CDbl(Me.lblTimeRemainText.Text) - 1)
            Else
                Me.lblTimeRemainText.Text = "0"
                Me.exTimer.timerCountActive = False
                Me.timerperitemrunning = False
                Me.Answer()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The flag is set before RecognizerRun, so the rejection and end handlers keep restarting
    ''' recognition. Exceptions from RecognizerRun are swallowed and the flag stays set.
    ''' </summary>
    Private Sub startlistening()
        Me.SpeechRecoListening = True
        Try
            MyVoice.RecognizerRun()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The recognized phrase replaces the answer text and recognition is cancelled. If both Enter
    ''' settings are on, every phrase is submitted. If only the correct-speech setting is on, the
    ''' phrase is submitted only when it equals the trimmed description. Otherwise listening
    ''' restarts so the user can speak again.
    ''' </summary>
    Private Sub SpchReceived(ByVal sender As SpeechModel, ByVal Recording As String)
        Me.txbAnswer.Text = Recording
        Try
            MyVoice.RecognizerCancel()
        Catch ex As Exception
        End Try
        If My.Settings.EnterOnCorrectSpeech = True And My.Settings.EnterOnWrongSpeech = True Then
            Me.Answer()
        ElseIf My.Settings.EnterOnCorrectSpeech = True And My.Settings.EnterOnWrongSpeech = False _
        And Me.txbAnswer.Text = Trim(Me.exItem.description) Then
            Me.Answer()
        Else
            speechstartingpoint = "SpchReceived"
            startlistening()
        End If
    End Sub
    ''' <summary>
    ''' Recognition is restarted after a rejected phrase only while listening is still wanted. Pause
    ''' and reset clear that flag.
    ''' </summary>
    Private Sub SpchRejected(ByVal sender As SpeechModel)
        Try
            MyVoice.RecognizerCancel()
        Catch ex As Exception
        End Try
        speechstartingpoint = "SpchRejected"
        If Me.SpeechRecoListening = True Then startlistening()

    End Sub
    ''' <summary>
    ''' Same restart rule as for rejection, applied when recognition ends.
    ''' </summary>
    Private Sub SpchEnded(ByVal SENDER As SpeechModel)
        Try
            MyVoice.RecognizerCancel()
        Catch ex As Exception
        End Try
        speechstartingpoint = "SpchEnded"
        If Me.SpeechRecoListening = True Then startlistening()

    End Sub
    ''' <summary>
    ''' While the answer box is visible, any key hides a preview unless a correction is on screen.
    ''' Enter is suppressed so no line break is typed into the box. It then stops the countdown and
    ''' recognizer and scores the answer. Because correctionShown persists, the first Enter after a
    ''' wrong answer leaves the correction up and the second Enter moves on.
    ''' </summary>
    Private Sub txbAnswer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txbAnswer.KeyDown
        If Me.txbAnswer.Visible = True Then
            If Me.correctionShown = False Then
                Me.lblExpectedText.Visible = False
                Me.txtBoxExpected.Visible = False
            End If
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                If Me.timerperitemrunning = True Then
                    Me.timerperitemrunning = False
                    Me.lblTimeRemainText.Text = "0"
                    Me.exTimer.timerCountActive = False
                End If
                Try
                    MyVoice.RecognizerCancel()
                Catch ex As Exception
                End Try
                Me.Answer()
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scoring runs in two steps. If no correction is showing, the trimmed answer is compared with
    ''' the expected field, counters are updated, the position advances and runExercise is called.
    ''' If a correction is showing, the call only clears it and shows the next item.
    ''' </summary>
    Private Sub Answer()
        If Me.correctionShown = False Then
            'check corection and speech
            If descriptionSelection = True Then
                If Trim(Me.txbAnswer.Text) = Trim(Me.exItem.description) Then
                    Me.correctAnswValue += 1
                    ' The colon puts endDisplay inside the single-line If, so the picture is
                    ' closed here only when sound is on. runExercise closes it anyway for the next
                    ' item.
                    If Me.soundOn = True Then My.Computer.Audio.Play(My.Resources.beep_OK, AudioPlayMode.WaitToComplete) : Me.exPicture.endDisplay()
                    If Me.repeatMistakes = True Then
                        Me.wrongAnswValue -= 1
                        ' In the repeat pass a correct item is removed and the counter moved back
                        ' one, so the increment below lands on the item that slid into its slot.
                        ' For [4, 9, 12] with the counter at 1: removing 9 gives [4, 12], the
                        ' counter becomes 0, then 1, and 12 is shown next.
                        Me.wrongAnswList.RemoveAt(Me.wrongAnswCounter)
                        Me.wrongAnswCounter -= 1
                    End If
                Else
                    If Me.soundOn = True Then My.Computer.Audio.Play(My.Resources.beep_NOK, AudioPlayMode.WaitToComplete)
                    showCorrection()
                    ' Only main-pass mistakes are recorded. A wrong answer in the repeat pass
                    ' leaves the index in wrongAnswList for the next round.
                    If Me.repeatMistakes = False Then
                        Me.wrongAnswValue += 1
                        Me.wrongAnswList.Add(Me.trainingList.Item(Me.exCounter))
                    End If
                End If
            ElseIf descriptionSelection = False Then
                If Trim(Me.txbAnswer.Text) = Trim(Me.exItem.explanation) Then
                    If Me.soundOn = True Then My.Computer.Audio.Play(My.Resources.beep_OK, AudioPlayMode.WaitToComplete)
                    Me.correctAnswValue += 1
                    If Me.repeatMistakes = True Then
                        Me.wrongAnswValue -= 1
                        Me.wrongAnswList.RemoveAt(Me.wrongAnswCounter)
                        Me.wrongAnswCounter -= 1
                    End If
                Else
                    showCorrection()
                    If Me.soundOn = True Then My.Computer.Audio.Play(My.Resources.beep_NOK, AudioPlayMode.WaitToComplete)
                    If Me.repeatMistakes = False Then
                        Me.wrongAnswValue += 1
                        Me.wrongAnswList.Add(Me.trainingList.Item(Me.exCounter))
                    End If
                End If
            End If
            ' Every scored call counts as an attempt, including timeouts and repeat-pass answers.
            ' attempts is only zeroed by Reset.
            Me.attempts += 1
            Me.lblAttempts.Text = txtAttempts & " " & CStr(attempts)
            Me.lblWrongAnswValue.Text = txtWrong & " " & CStr(Me.wrongAnswValue)
            Me.lblCorrectAnswValue.Text = txtCorrect & " " & CStr(Me.correctAnswValue)
            If Me.repeatMistakes = False Then
                Me.exCounter += 1
            Else
                Me.wrongAnswCounter += 1
            End If
            runExercise()
        Else
            Me.correctionShown = False
            runExercise()
        End If
    End Sub
    ''' <summary>
    ''' Pads a shorter answer with spaces to the expected length, then compares character by
    ''' character with Mid, which is 1-based, and shades each mismatch with Select, which is
    ''' 0-based. For "hous" against "house" the padded "hous " differs at position 5, so character
    ''' index 4 is shaded. When the answer is longer, Mid past the end of the expected text returns
    ''' an empty string, so every extra character is shaded.
    ''' </summary>
    Private Sub showCorrection()
        Dim lenghtAnsw As Integer = 0
        If Me.showCorrectionSelection = True Then
            If descriptionSelection = True Then
                If Me.txbAnswer.Text.Length > Me.exItem.description.Length Then
                    lenghtAnsw = Me.txbAnswer.Text.Length
                Else
                    lenghtAnsw = Me.exItem.description.Length
                    While Me.txbAnswer.Text.Length <> lenghtAnsw
                        Me.txbAnswer.Text &= " "
                    End While
                End If

                For c As Integer = 1 To lenghtAnsw
                    If Mid(Me.txbAnswer.Text, c, 1) <> Mid(Me.exItem.description, c, 1) Then
                        Me.txbAnswer.Select((c - 1), 1)
                        Me.txbAnswer.SelectionBackColor = Color.DarkGray
                    Else
                    End If
                    ' The flag is set inside the loop, so it stays false when the compared length
                    ' is 0.
                    Me.correctionShown = True
                Next
            Else
                If Me.txbAnswer.Text.Length > Me.exItem.explanation.Length Then
                    lenghtAnsw = Me.txbAnswer.Text.Length
                Else
                    lenghtAnsw = Me.exItem.explanation.Length
                    While Me.txbAnswer.Text.Length <> lenghtAnsw
                        Me.txbAnswer.Text &= " "
                    End While
                End If
                For c As Integer = 1 To lenghtAnsw
                    If Mid(Me.txbAnswer.Text, c, 1) <> Mid(Me.exItem.explanation, c, 1) Then
                        Me.txbAnswer.Select((c - 1), 1)
                        Me.txbAnswer.SelectionBackColor = Color.DarkGray
                    Else
                    End If
                    Me.correctionShown = True
                Next
            End If
            showExpected()
        End If
    End Sub
    ''' <summary>
    ''' Used both for the correction after a wrong answer and for the optional preview. It shows the
    ''' same field that Answer compares against.
    ''' </summary>
    Public Sub showExpected()
        Me.lblExpectedText.Visible = True
        If descriptionSelection = True Then
            Me.txtBoxExpected.Text = Me.exItem.description
        Else
            Me.txtBoxExpected.Text = Me.exItem.explanation
        End If
        Me.txtBoxExpected.Visible = True
    End Sub
    ''' <summary>
    ''' Also resets correctionShown, so pausing or ending a pass discards a pending correction
    ''' instead of leaving Answer in its confirm step.
    ''' </summary>
    Public Sub clearInputArea()
        Me.lblGiveWordTxt.Visible = False
        Me.txbGiveWordValue.Visible = False
        Me.txbAnswer.Visible = False
        Me.lblExpectedText.Visible = False
        Me.txtBoxExpected.Visible = False
        Me.exPicture.endDisplay()
        Me.correctionShown = False
        Me.lblTimeRemaining.Visible = False
        Me.lblTimeRemainText.Visible = False
    End Sub
    ''' <summary>
    ''' Returns the form to its pre-start state. exCounter and the totals are zeroed by the next
    ''' start rather than here. If the speech model is Nothing, the Dispose call throws and the
    ''' exception is swallowed, so the toolbar buttons below are still re-enabled.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        clearInputArea()
        Me.exRunning = False
        Me.repeatMistakes = False
        Me.mainExRunning = False
        Me.mainExEnd = False
        Me.repeatMistakesEnd = False
        Me.lblCorrectAnswValue.Text = txtCorrect & " " & "0"
        Me.lblWrongAnswValue.Text = txtWrong & " " & "0"
        Me.wrongAnswList.Clear()
        checkBtnStartEnabled()
        checkBtnHerhaalFoutenEnabled()
        Me.btnReset.Enabled = False
        Me.ToolStripSBtnNormal.Enabled = True
        Me.ToolStripSBtnDescription.Enabled = True
        attempts = 0
        Me.lblAttempts.Text = txtAttempts & " " & CStr(attempts)

        ' voice settings
        Try
            Me.MyVoice.Dispose()
            Me.MyVoice = Nothing
            SpeechRecoListening = False
        Catch ex As Exception
        End Try
        Me.ToolStripBtnSpeech.Enabled = True
        Me.ToolStripDropDownBtnCulture.Enabled = True
    End Sub
    ''' <summary>
    ''' The mode is decided by the button's current text, so it relies on
    ''' checkBtnHerhaalFoutenEnabled setting exactly txtRerunMistakes or txtRerunningMistakes.
    ''' Starting shows wrongAnswList(wrongAnswCounter). Stopping hides the input and the timer but
    ''' keeps the counter for the next repeat.
    ''' </summary>
    Private Sub btnRepeatMistakes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepeatMistakes.Click
        If Me.btnRepeatMistakes.Text = txtRerunMistakes Then
            Me.repeatMistakes = True
            runExercise()
        ElseIf Me.btnRepeatMistakes.Text = txtRerunningMistakes Then
            Me.repeatMistakes = False
            clearInputArea()
            If Me.timerperitemrunning = True Then Me.exTimer.timerCountActive = False
        End If
        checkBtnHerhaalFoutenEnabled()
    End Sub
    ''' <summary>
    ''' Each Answer call rewrites this label, so the repeat button is re-evaluated after every
    ''' scored attempt.
    ''' </summary>
    Private Sub lblWrongAnswValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWrongAnswValue.TextChanged
        checkBtnHerhaalFoutenEnabled()
    End Sub
    ''' <summary>
    ''' Not started: Start text, enabled only for a range of two or more items. Main pass running:
    ''' Stop text, disabled during a repeat pass. Paused: Resume text. Main pass ended: Start text,
    ''' disabled until Reset.
    ''' </summary>
    Public Sub checkBtnStartEnabled()
        If Me.exRunning = False Then
            Me.btnStart.Text = txtStartExercise
            If (Me.upperRange - Me.lowerRange) >= 1 Then
                Me.btnStart.Enabled = True
            ElseIf (Me.upperRange - Me.lowerRange) < 1 Then
                Me.btnStart.Enabled = False
            End If
        ElseIf Me.exRunning = True Then
            If Me.mainExRunning = True Then
                Me.btnStart.Text = txtStopExercise
                If Me.repeatMistakes = True Then
                    Me.btnStart.Enabled = False
                Else
                    Me.btnStart.Enabled = True
                End If
            ElseIf Me.mainExRunning = False Then
                If Me.mainExEnd = False Then
                    Me.btnStart.Text = txtResumeExercise
                ElseIf Me.mainExEnd = True Then
                    Me.btnStart.Text = txtStartExercise
                    Me.btnStart.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The repeat button is enabled only when the main pass is paused or ended and mistakes remain,
    ''' or when a repeat pass is running so it can be stopped. Reset is disabled during a repeat
    ''' pass and enabled otherwise in that state.
    ''' </summary>
    Public Sub checkBtnHerhaalFoutenEnabled()
        If Me.exRunning = False Then
            Me.btnRepeatMistakes.Text = txtRerunMistakes
            Me.btnRepeatMistakes.BackColor = Control.DefaultBackColor
            Me.btnRepeatMistakes.Enabled = False
        ElseIf Me.exRunning = True Then
            If Me.mainExRunning = True Then
                Me.btnRepeatMistakes.Text = txtRerunMistakes
                Me.btnRepeatMistakes.Enabled = False
            ElseIf Me.mainExRunning = False Then
                If Me.repeatMistakes = True Then
                    Me.btnRepeatMistakes.Text = txtRerunningMistakes
                    Me.btnRepeatMistakes.BackColor = Color.GreenYellow
                    Me.btnRepeatMistakes.Enabled = True
                    Me.btnReset.Enabled = False
                ElseIf Me.repeatMistakes = False Then
                    Me.btnRepeatMistakes.Text = txtRerunMistakes
                    Me.btnRepeatMistakes.BackColor = Control.DefaultBackColor
                    If Me.wrongAnswList.Count > 0 Then
                        Me.btnRepeatMistakes.Enabled = True
                    Else
                        Me.btnRepeatMistakes.Enabled = False
                    End If
                    Me.btnReset.Enabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The sound toggle buttons keep soundOn in step with which button is highlighted. Answer plays
    ''' its beeps only while soundOn is true.
    ''' </summary>
    Private Sub ToolStripBtnSoundOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnSoundOn.Click
        Me.soundOn = True
        ToolStripBtnSoundOn.BackColor = Color.GreenYellow
        ToolStripBtnSoundOff.BackColor = Control.DefaultBackColor
    End Sub
    Private Sub ToolStripBtnSoundOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnSoundOff.Click
        Me.soundOn = False
        ToolStripBtnSoundOff.BackColor = Color.GreenYellow
        ToolStripBtnSoundOn.BackColor = Control.DefaultBackColor
    End Sub
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Toggling show-correction affects the next wrong answer. The highlight mirrors the field.
    ''' </summary>
    Private Sub ToolStripBtnShowCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnShowCorrection.Click
        If Me.showCorrectionSelection = True Then
            Me.showCorrectionSelection = False
            ToolStripBtnShowCorrection.BackColor = Control.DefaultBackColor
        ElseIf Me.showCorrectionSelection = False Then
            Me.showCorrectionSelection = True
            ToolStripBtnShowCorrection.BackColor = Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' With preview on, showNextItem reveals the expected answer together with each new item.
    ''' </summary>
    Private Sub ToolStripBtnPreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnPreView.Click
        If Me.showPreViewSelection = True Then
            Me.showPreViewSelection = False
            ToolStripBtnPreView.BackColor = Control.DefaultBackColor
        ElseIf Me.showPreViewSelection = False Then
            Me.showPreViewSelection = True
            ToolStripBtnPreView.BackColor = Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' The order and prompt choices take effect at the next start, because createTrainingList and
    ''' the prompt field are read then. Both menus are disabled while an exercise runs.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        Me.normalSelection = True
        ToolStripSBtnNormal.Text = txtNormalSelection
    End Sub
    Private Sub RandomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomToolStripMenuItem.Click
        Me.normalSelection = False
        ToolStripSBtnNormal.Text = txtRandomSelection
    End Sub
    Private Sub DescriptionToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionToolStripMenuItem.Click
        Me.descriptionSelection = True
        ToolStripSBtnDescription.Text = txtDescriptionSelection
    End Sub
    Private Sub ExplanationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExplanationToolStripMenuItem.Click
        Me.descriptionSelection = False
        ToolStripSBtnDescription.Text = txtExplanationSelection
    End Sub
    Private Sub ToolStripBtnSpeech_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ToolStripBtnSpeech.BackColor = Color.GreenYellow Then
            ToolStripBtnSpeech.BackColor = Control.DefaultBackColor
        Else
            ToolStripBtnSpeech.BackColor = Color.GreenYellow
        End If
    End Sub


    ''' <summary>
    ''' Turning speech off works in any state. Turning it on requires the prompt-mode button to show
    ''' the literal text "Description"; otherwise the click leaves speech off. The checkbox is
    ''' refreshed from the setting afterwards.
    ''' </summary>
    Private Sub ToolStripBtnSpeech_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnSpeech.Click
        If Me.ToolStripBtnSpeech.BackColor = Color.GreenYellow Then
            Me.ToolStripBtnSpeech.BackColor = Control.DefaultBackColor

            Me.speechRecognitionON = False

        ElseIf Me.ToolStripSBtnDescription.Text = "Description" Then
            Me.ToolStripBtnSpeech.BackColor = Color.GreenYellow
            Me.speechRecognitionON = True

        End If

        SetSpeechSettings()
    End Sub

    ''' <summary>
    ''' Each culture item sets the culture used for the next SpeechModel and stores it in
    ''' My.Settings.Language, which Load reads back.
    ''' </summary>
    Private Sub EnUSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnUSToolStripMenuItem.Click
        Me.MyCulture = "en-US"
        Me.ToolStripDropDownBtnCulture.Text = "en-US"
        My.Settings.Language = "en-US"
    End Sub
    Private Sub FrFRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrFRToolStripMenuItem.Click
        Me.MyCulture = "fr-FR"
        Me.ToolStripDropDownBtnCulture.Text = "fr-FR"
        My.Settings.Language = "fr-FR"
    End Sub
    Private Sub DeDEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeDEToolStripMenuItem.Click
        Me.MyCulture = "de-DE"
        Me.ToolStripDropDownBtnCulture.Text = "de-DE"
        My.Settings.Language = "de-DE"
    End Sub
    Private Sub EsESToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsESToolStripMenuItem.Click
        Me.MyCulture = "es-ES"
        Me.ToolStripDropDownBtnCulture.Text = "es-ES"
        My.Settings.Language = "es-ES"
    End Sub
    Private Sub SvSEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvSEToolStripMenuItem.Click
        Me.MyCulture = "sv-SE"
        Me.ToolStripDropDownBtnCulture.Text = "sv-SE"
        My.Settings.Language = "sv-SE"
    End Sub
    Private Sub PtPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtPTToolStripMenuItem.Click
        Me.MyCulture = "it-IT"
        Me.ToolStripDropDownBtnCulture.Text = "it-IT"
        My.Settings.Language = "it-IT"

    End Sub
    ''' <summary>
    ''' Mirrors the EnterOnCorrectSpeech setting into its checkbox. Load forces the setting to
    ''' False, so after load this shows unchecked.
    ''' </summary>
    Private Sub SetSpeechSettings()
        If My.Settings.EnterOnCorrectSpeech = False Then
            Me.CkbEnterOnCorSP.Checked = False
        Else
            Me.CkbEnterOnCorSP.Checked = True

        End If
    End Sub
    Private Sub ToolStripDropDownBtnCulture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownBtnCulture.Click

    End Sub
End Class
