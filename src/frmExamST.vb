''' <summary>
''' A study form that loads tab-separated item files, quizzes a student on a chosen range of items
''' against a countdown, and reports and saves the score. Loading fills myItems and sets the two
''' range spinners, whose handlers keep lowerRange and upperRange as zero-based inclusive indices.
''' Start builds examList from that range and asks items one by one through runExercise and
''' showNextItem, while each Enter in the answer box records an Answer in myAnswers and advances
''' exCounter. The exam ends either when every item is answered or when the timer callback lblCount
''' reaches zero, which pads myAnswers with blank entries. The results grid and the saved report are
''' both built from myAnswers.
''' </summary>
Public Class frmExamST
    Dim fileName As String = ""
    Dim examfile As Boolean = False
    Public newFileName As String = ""
    Dim fileStream As System.IO.FileStream
    Dim objReader As System.IO.StreamReader
    Dim objWriter As System.IO.StreamWriter
    Public lowerRange As Integer = 0
    Public upperRange As Integer = 0
    ''' <summary>
    ''' Position in examList of the item now being asked; it equals the number of answers recorded
    ''' so far.
    ''' </summary>
    Public exCounter As Integer = 0
    Public correctAnswCount As Integer = 0
    Public firstRowToDisplay As Integer = 1
    Public currentRow As Integer = 0
    Public currenntColumn As Integer = 0
    Public validateRange As Boolean = False
    Public renewGridBool As Boolean = True
    Public fileLoaded As Boolean = False
    ''' <summary>
    ''' Holds Item values in file order; the range spinners index into it.
    ''' </summary>
    Public myItems As New ArrayList
    Dim exTimer As TimerCount
    Public exRunning As Boolean = False
    Public txbAnswerEnter As Boolean = False
    Public correctionShown As Boolean = False
    Public answCorrect As Boolean = False
    Public preViewActive As Boolean = False
    Public soundOn As Boolean = True
    Public txtItemsselected As String = Nothing
    Public txtResumeExercise As String
    Public txtStartExercise As String
    Public txtStandardInstruction As String
    Private sObs As New stringObfuscate
    ''' <summary>
    ''' Zero-based indices into myItems for the selected range, in ascending order.
    ''' </summary>
    Public examList As New ArrayList
    Public myAnswers As New ArrayList
    ''' <summary>
    ''' One line of a study file: tab columns 0 to 6 map in order to these fields, with picture
    ''' last.
    ''' </summary>
    Structure Item
        Dim description As String
        Dim explanation As String
        Dim chronology As String
        Dim group As String
        Dim multiplechoice1 As String
        Dim multiplechoice2 As String
        Dim picture As String
    End Structure
    ''' <summary>
    ''' One graded row of the result; answerScore is a String, so the scores 1 and 0 are stored as
    ''' "1" and "0".
    ''' </summary>
    Structure Answer
        Dim expectedAnswer As String
        Dim answerGiven As String
        Dim answerEvaluation As String
        Dim answerScore As String
    End Structure
    Public exItem As Item
    Public exAnswer As Answer
    Dim exPicture As New frmPicture

    Private Sub frmExamST_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Closes the picture window along with this form so that it does not stay open on its own.
        exPicture.endDisplay()
    End Sub

    Private Sub frmExamST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Results, timer, counters and exam panels stay hidden or disabled until a file is loaded
        ' and an exam is started.
        DataGridView1.Visible = False
        ' Mono's grid starts without a current cell, and renewGrid needs one.
        DataGridView1.CurrentCell = DataGridView1(0, 0)
        lblTimeRemain.Visible = False
        lblTimeRemainText.Visible = False
        lblItemsSelected.Visible = False
        lblItemsSelectedText.Visible = False
        Panel1.Visible = False
        Panel2.Visible = False
        renewGridBool = False
        btnStartExam.Enabled = False
        btnShowResults.Enabled = False
        btnSaveResults.Enabled = False
        lblScore.Visible = False
        lblScoreText.Visible = False
        numUpDownFrom.Enabled = False
        numUpDownTo.Enabled = False
        txbGiveWordValue.Visible = False
        ' Captions are set last so that txtStandardInstruction captures the translated instruction
        ' text.
        setTextLanguage()
    End Sub

    Private Sub setTextLanguage()
        Select Case My.Settings.languageSelection
            Case 1
                btnLoadExamFile.text = sObs.UnObfuscateString("ei aEdolFmx aL")
                btnStartExam.text = sObs.UnObfuscateString("mx rtaEtaS") 
                btnShowResults.text = sObs.UnObfuscateString("slsRwhtue oS") 
                btnSaveResults.text = sObs.UnObfuscateString("tue vSlsRea")  
                lblFirstName.text = sObs.UnObfuscateString("ea simNtrF")
                lblLastName.text = sObs.UnObfuscateString("ea sLmNta")
                lblClass.text = sObs.UnObfuscateString("saCsl")
                lblMaxDur.text = sObs.UnObfuscateString("niau xMotrD.a")
                lblMinutes.text = sObs.UnObfuscateString("sncSdoe")
                lblFromText.text = sObs.UnObfuscateString(":oFmr")
                lblToText.text = sObs.UnObfuscateString(":To")
                lblSelectedRange.text = sObs.UnObfuscateString("enRteega clS")
                lblTimeRemain.text = sObs.UnObfuscateString("giimReinnae mT")
                lblItemsSelected.text = sObs.UnObfuscateString("giimRseInnae mt")
                lblScore.Text = sObs.UnObfuscateString("tuelsR")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("rwn ecpEesAdtex") 
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("rwn eiesAnvG") 
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvotuaE")
                DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("tuelsR") 
                lblGiveWordTxt.Text = sObs.UnObfuscateString("niaapegiolfetrfniprsdeteiotnlx nwlo h o otice h vG")
                txbGiveWordValue.Text = sObs.UnObfuscateString("niaapEotnlx")
                rbtnDescription.Text = sObs.UnObfuscateString("niprsDotice")
                rbtnExplanation.Text = sObs.UnObfuscateString("niaapEotnlx")
            Case 2
                btnLoadExamFile.text = sObs.UnObfuscateString("nmx' ecFzgaCiaEdrhi erh")
                btnStartExam.text = sObs.UnObfuscateString("nmx ermDiaErraé")
                btnShowResults.text = sObs.UnObfuscateString("ttué ecfAalsRrhif") 
                btnSaveResults.text = sObs.UnObfuscateString("ttué ergvaalsRrdaeuS")  

                lblFirstName.text = sObs.UnObfuscateString("mnroéP") 
                lblLastName.text = sObs.UnObfuscateString("mNo")
                lblClass.text = sObs.UnObfuscateString("eslsaC")
                lblMaxDur.text = sObs.UnObfuscateString(".a éuxMerD")
                lblMinutes.text = sObs.UnObfuscateString("sdoeencS")
                lblFromText.text = sObs.UnObfuscateString(":De")
                lblToText.text = sObs.UnObfuscateString(":À")
                lblSelectedRange.text = sObs.UnObfuscateString("eaPznoteégl eniclS")
                lblTimeRemain.text = sObs.UnObfuscateString("tasRsmTnte pe")
                lblItemsSelected.text = sObs.UnObfuscateString("snte teéÉtasrsnml")
                lblScore.Text = sObs.UnObfuscateString("ttuéalsR")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("ebrN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("edet soéuntAenpR") 
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("eno soéénDenpR") 
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvotuaÉ") 
                DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("ttuéalsR")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("envu otclx' upniprsda enDtaisniaipelro otice lzno")
                txbGiveWordValue.Text = sObs.UnObfuscateString("niaipEotclx")
                rbtnDescription.Text = sObs.UnObfuscateString("niprsDotice")
                rbtnExplanation.Text = sObs.UnObfuscateString("niaipEotclx")
            Case 3
                btnLoadExamFile.text = sObs.UnObfuscateString("nnf nfr eaefÖguüPitD") 
                btnStartExam.text = sObs.UnObfuscateString("ngan nfrenfAguüP") 
                btnShowResults.text = sObs.UnObfuscateString("sner geibgEeiZ")
                btnSaveResults.text = sObs.UnObfuscateString("neceSsnerrhip ibgE") 

                lblFirstName.text = sObs.UnObfuscateString( "earVmno")
                lblLastName.text = sObs.UnObfuscateString("eamN")
                lblClass.text = sObs.UnObfuscateString("rminsaKemzesl")
                lblMaxDur.text = sObs.UnObfuscateString("ruD.aea xM")
                lblMinutes.text = sObs.UnObfuscateString("ndueenkS")
                lblFromText.text = sObs.UnObfuscateString(":onV")
                lblToText.text = sObs.UnObfuscateString(":isB")
                lblSelectedRange.text = sObs.UnObfuscateString("nläsAhirBehwu cee")
                lblTimeRemain.text = sObs.UnObfuscateString("te deilrViZenbebe")
                lblItemsSelected.text = sObs.UnObfuscateString("nniio eibeotsPngrÜ")
                lblScore.Text = sObs.UnObfuscateString("sneribgE")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("totAeerwErwn ttar") 
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("totAnbgGrwn eee")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("gurwuntesA")
                DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("sneribgE")
                lblGiveWordTxt.Text = sObs.UnObfuscateString("guäkEndeile e nbehsBedeSnbGnrlr entegbrdguirce i i ee")
                txbGiveWordValue.Text = sObs.UnObfuscateString("guäkEnrlr")
                rbtnDescription.Text = sObs.UnObfuscateString("guircenbehsB")
                rbtnExplanation.Text = sObs.UnObfuscateString("guäkEnrlr")
            Case 4
                btnLoadExamFile.text = sObs.UnObfuscateString("ei eaEdalFnmx aL") 
                btnStartExam.text = sObs.UnObfuscateString("nmx rteaEtaS")
                btnShowResults.text = sObs.UnObfuscateString("talsRnoatue oT") 
                btnSaveResults.text = sObs.UnObfuscateString("talsRraeatue awB") 

                lblFirstName.text = sObs.UnObfuscateString("maroanoV")
                lblLastName.text = sObs.UnObfuscateString("maaN")
                lblClass.text = sObs.UnObfuscateString("slaK")
                lblMaxDur.text = sObs.UnObfuscateString("ru xMuD.a")
                lblMinutes.text = sObs.UnObfuscateString("ndoeencS")
                lblFromText.text = sObs.UnObfuscateString(":anV")
                lblToText.text = sObs.UnObfuscateString(":otT")
                lblSelectedRange.text = sObs.UnObfuscateString("nrtee irBeeclSkee")
                lblTimeRemain.text = sObs.UnObfuscateString("di deesRjtenrte")
                lblItemsSelected.text = sObs.UnObfuscateString("seienrtemt deesR")
                lblScore.Text = sObs.UnObfuscateString("talsRatue")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("down harVrotAtcwe") 
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("down eeerotAnvgG") 
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("gieroBnldoe")
                DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("talsRatue") 
                lblGiveWordTxt.Text = sObs.UnObfuscateString("giake datrdoro nvihsbe eGnrlrvenasen ovgijrce dfe")
                txbGiveWordValue.Text = sObs.UnObfuscateString("giakenrlrV")
                rbtnDescription.Text = sObs.UnObfuscateString("gijrcenvihsB")
                rbtnExplanation.Text = sObs.UnObfuscateString("giakenrlrV")
            Case 5
                btnLoadExamFile.text = sObs.UnObfuscateString("nmx vhr gaeaEoicAarC")
                btnStartExam.text = sObs.UnObfuscateString("nmx acneaEriiI") 
                btnShowResults.text = sObs.UnObfuscateString("oalsRrrsMdtue ato") 
                btnSaveResults.text = sObs.UnObfuscateString("oalsRrvadtue alS")

                lblFirstName.text = sObs.UnObfuscateString("ai debolpe rmN") 
                lblLastName.text = sObs.UnObfuscateString("emNbo") 
                lblClass.text = sObs.UnObfuscateString("eaCsl") 
                lblMaxDur.text = sObs.UnObfuscateString(".á ócrDxMniau") 
                lblMinutes.text = sObs.UnObfuscateString("ongSdue") 
                lblFromText.text = sObs.UnObfuscateString(":deesD") 
                lblToText.text = sObs.UnObfuscateString(":A") 
                lblSelectedRange.text = sObs.UnObfuscateString("niclSrniclSócee aocee") 
                lblTimeRemain.text = sObs.UnObfuscateString("ente peTtasRomi") 
                lblItemsSelected.text = sObs.UnObfuscateString("") 
                lblScore.Text = sObs.UnObfuscateString("oalsRdtue") 
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN") 
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("aaes tepedrpEasusR") 
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("aa tepedDasusR") 
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvócuaE") 
                DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("oalsRdtue") 
                lblGiveWordTxt.Text = sObs.UnObfuscateString("niaacdenigsa dniprsda cuotIócrle teui le ócice lazdrn")
                txbGiveWordValue.Text = sObs.UnObfuscateString("niaacDócrle")
                rbtnDescription.Text = sObs.UnObfuscateString("niprsDócice")
                rbtnExplanation.Text = sObs.UnObfuscateString("niaacDócrle")
        End Select
        ' Saved so that showNextItem can restore the instruction after an item that replaced it
        ' with its own chronology text.
        txtStandardInstruction = lblGiveWordTxt.Text
    End Sub

    Private Sub btnLoadExamFile_Click(sender As Object, e As EventArgs) Handles btnLoadExamFile.Click
        fileName = OpenFile()
        If fileName <> "" Then
            Try
                txbFilename.Text = fileName
                ' Clearing first means a second load replaces the earlier items instead of
                ' appending to them.
                myItems.Clear()
                readFile(fileName)
                Me.Text = "PSTUDY - " & fileName
                ' fileLoaded and the range spinners are only updated when readFile finished
                ' without throwing.
                fileLoaded = True
                numUpDownFrom.Enabled = True
                numUpDownTo.Enabled = True
                setRangedisplaylimits()
            Catch ex As Exception
                ' The reader may still be open if parsing failed partway; closing it releases the
                ' file.
                If objReader IsNot Nothing Then objReader.Close()
                MsgBox("an error has occurred" & Environment.NewLine & ex.ToString)
            End Try
        End If
    End Sub

    Public Function OpenFile() As String
        ' Assigning to the function name sets the default return value, so a cancelled dialog
        ' returns an empty string.
        OpenFile = ""
        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            ' Index 2 selects the "All Files" filter entry.
            .FilterIndex = 2
            .InitialDirectory = "c:\"
            .ShowDialog()
        End With
        If ofd.FileName <> "" Then
            Return ofd.FileName
        Else
            MsgBox("You did not select a file!")
        End If
    End Function

    Public Sub readFile(ByVal filename As String)
        ' The file is opened read-only; closing objReader later also closes this stream.
        fileStream = New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
        objReader = New System.IO.StreamReader(fileStream)

        ' Eight slots (0 to 7) are reused for every line; only indices 0 to 6 are read back out.
        Dim lineWords(7) As String
        Dim firstLineArray() As String
        Dim k As Integer
        Dim lineArray() As String
        Dim m As Integer
        Dim examLineArray() As String

        If objReader.Peek() <> -1 Then
            firstLineArray = Split(objReader.ReadLine(), vbTab)
            ' A first line whose first column is PSTUDYEXAMFILE is a header and adds no item;
            ' otherwise that first line is parsed as a normal item.
            If firstLineArray(0) = "PSTUDYEXAMFILE" Then
                examfile = True
            Else
                For k = 0 To firstLineArray.Count - 1
                    lineWords(k) = firstLineArray(k)
                Next
                ' Columns missing from a short line are blanked. For example, a line with 3 fields
                ' fills indices 3 to 6 with "", so values from the previous line do not carry
                ' over.
                For m = firstLineArray.Count To 6
                    lineWords(m) = ""
                Next
                addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6))
            End If
        End If

        ' Both branches below parse a line the same way; examfile only records whether a header
        ' was seen.
        Do While (objReader.Peek() <> -1)
            If examfile = False Then
                lineArray = Split(objReader.ReadLine(), vbTab)
                For k = 0 To lineArray.Count - 1
                    lineWords(k) = lineArray(k)
                Next
                For m = lineArray.Count To 6
                    lineWords(m) = ""
                Next
                addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6))
            ElseIf examfile = True Then
                examLineArray = Split(objReader.ReadLine(), vbTab)
                For k = 0 To examLineArray.Count - 1
                    lineWords(k) = examLineArray(k)
                Next
                For m = examLineArray.Count To 6
                    lineWords(m) = ""
                Next
                addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6))
            End If
        Loop
        objReader.Close()
        Me.Text = "PSTUDY - " & filename
    End Sub

    Private Sub setRangedisplaylimits()
        ' Maximum is raised before Value is set so the new value is accepted. Each Value
        ' assignment fires the ValueChanged handlers, which set upperRange and lowerRange.
        numUpDownFrom.Maximum = myItems.Count
        numUpDownTo.Maximum = myItems.Count
        ' With 20 items, To becomes 20 (upperRange 19) and From becomes 1 (lowerRange 0). With no
        ' items, the values and minimums stay as they were.
        If myItems.Count > 0 Then
            numUpDownTo.Value = numUpDownTo.Maximum
            numUpDownFrom.Value = 1
            numUpDownFrom.Minimum = 1
            numUpDownTo.Minimum = 1
        End If
    End Sub

    Private Sub addItemMyList(ByVal newDesc As String, ByVal newExpl As String, ByVal newChro As String, ByVal newGrou As String, ByVal newMul1 As String, ByVal newMul2 As String, ByVal newPicture As String)
        Dim myItem As Item
        myItem.description = newDesc
        myItem.explanation = newExpl
        myItem.chronology = newChro
        myItem.group = newGrou
        myItem.multiplechoice1 = newMul1
        myItem.multiplechoice2 = newMul2
        myItem.picture = newPicture
        myItems.Add(myItem)
    End Sub

    Private Sub NumUpDownFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownFrom.ValueChanged
        ' When validateRange is True, the range fields are left alone and only the start button
        ' state is refreshed.
        If validateRange = False Then
            If numUpDownFrom.Value > numUpDownTo.Value Then
                ' Keeps From no higher than To. Raising To fires its own handler, which updates
                ' upperRange.
                numUpDownTo.Value = numUpDownFrom.Value
            End If
            ' Converts the one-based spinner value to a zero-based index into myItems.
            lowerRange = numUpDownFrom.Value - 1
        End If
        checkBtnStartEnabled()
    End Sub

    Private Sub NumUpDownTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownTo.ValueChanged
        If validateRange = False Then
            If numUpDownTo.Value < numUpDownFrom.Value Then
                numUpDownFrom.Value = numUpDownTo.Value
            End If
            upperRange = numUpDownTo.Value - 1
            ' Before the minimums are raised to 1, From can still be 0; this moves it to 1 once a
            ' real upper bound exists, and its handler then sets lowerRange to 0.
            If upperRange > 0 And numUpDownFrom.Value = 0 Then
                numUpDownFrom.Value = 1
            End If
        End If
        checkBtnStartEnabled()
    End Sub

    Private Sub btnStartExam_Click(sender As Object, e As EventArgs) Handles btnStartExam.Click
        ' The range test requires at least two items: From 3 To 3 gives 2 - 2 = 0 and is refused.
        ' The duration must parse as a number because it seeds the countdown label.
        If upperRange - lowerRange > 0 And txbFirstName.Text <> "" And txbLastName.Text <> "" And txbClass.Text <> "" And fileLoaded = True And IsNumeric(txbMaxDur.Text) Then
            ' A new TimerCount is created for each exam, and its timerToggle event drives
            ' lblCount, which counts the label down.
            exTimer = New TimerCount(1000, lblTimeRemainText)
            AddHandler exTimer.timerToggle, AddressOf lblCount
            exCounter = 0
            correctAnswCount = 0
            myAnswers.Clear()
            lblTimeRemainText.Text = txbMaxDur.Text
            ' Shows the item count for the inclusive range, for example indices 2 to 5 give 4.
            ' txbAnswer_KeyDown lowers it by one per answer.
            lblItemsSelectedText.Text = upperRange - lowerRange + 1
            lblTimeRemain.Visible = True
            lblTimeRemainText.Visible = True
            lblItemsSelected.Visible = True
            lblItemsSelectedText.Visible = True
            Panel1.Visible = True
            Panel2.Visible = True
            exRunning = True
            ' Disabled while the exam runs; checkBtnStartEnabled keeps it disabled as long as
            ' exRunning is True.
            btnStartExam.Enabled = False
            createExamList()
            runExercise()
        Else
            MessageBox.Show("niet alle velden ingevuld", "melding")
        End If
    End Sub

    Private Sub createExamList()
        examList.Clear()
        ' Lists every index from lowerRange to upperRange inclusive, for example 2 to 5 gives 2,
        ' 3, 4, 5.
        For i = 0 To upperRange - lowerRange
            examList.Add(lowerRange + i)
        Next
    End Sub

    Private Sub runExercise()
        ' The guard stops a late Enter or tick from advancing an exam that has already ended.
        If exRunning = True Then
            If exCounter < upperRange - lowerRange + 1 Then
                ' Fetches the next item through examList, so exCounter 0 is the first item of the
                ' selected range, not of the file.
                exItem = myItems.Item(examList(exCounter))
                showNextItem()
            ElseIf exCounter = upperRange - lowerRange + 1 Then
                ' All items have been answered, so the countdown is switched off and results
                ' become available.
                exTimer.timerCountActive = False
                exRunning = False
                btnShowResults.Enabled = True
                clearInputArea()
            End If
        End If
    End Sub

    Public Sub clearInputArea()
        lblGiveWordTxt.Visible = False
        txbGiveWordValue.Visible = False
        txbAnswer.Visible = False
    End Sub

    Private Sub showNextItem()
        ' Description mode shows the explanation and expects the description as the answer;
        ' explanation mode works the other way round. The same pairing is used when grading in
        ' txbAnswer_KeyDown.
        If rbtnDescription.Checked = True Then
            txbGiveWordValue.Text = exItem.explanation
            If exItem.picture <> Nothing Then
                ' The picture column is turned into an image by frmMain.textToImage and shown in
                ' the separate picture window.
                Dim myImage As Image = frmMain.textToImage(exItem.picture)
                exPicture.picImage = myImage
                exPicture.startDisplay()
            End If
        ElseIf rbtnExplanation.Checked = True Then
            txbGiveWordValue.Text = exItem.description
            If exItem.picture <> Nothing Then
                Dim myImage As Image = frmMain.textToImage(exItem.picture)
                exPicture.picImage = myImage
                exPicture.startDisplay()
            End If
        End If
        ' An item's chronology text replaces the instruction; otherwise the saved standard
        ' instruction is put back so an earlier item's text does not linger.
        If exItem.chronology <> "" Then
            lblGiveWordTxt.Text = exItem.chronology
        Else
            lblGiveWordTxt.Text = txtStandardInstruction
        End If
        txbAnswer.Clear()
        lblGiveWordTxt.Visible = True
        txbGiveWordValue.Visible = True
        txbAnswer.Visible = True
        txbAnswer.Enabled = True
        ' Focus moves to the answer box so the student can type right away.
        Me.Select()
        Me.ActiveControl = txbAnswer
    End Sub

    Private Sub txbAnswer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txbAnswer.KeyDown
        Dim answerCorr As Boolean

        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key keeps Enter from reaching the text box.
            e.SuppressKeyPress = True
            If rbtnDescription.Checked = True Then
                exAnswer.expectedAnswer = exItem.description
                ' Both sides are trimmed, so leading or trailing spaces do not make an answer
                ' wrong.
                If Trim(txbAnswer.Text) = Trim(exItem.description) Then
                    answerCorr = True
                    correctAnswCount = correctAnswCount + 1
                Else
                    answerCorr = False
                End If
            ElseIf rbtnExplanation.Checked = True Then
                exAnswer.expectedAnswer = exItem.explanation
                If Trim(txbAnswer.Text) = Trim(exItem.explanation) Then
                    answerCorr = True
                    correctAnswCount = correctAnswCount + 1
                Else
                    answerCorr = False
                End If
            End If
            ' Both modes close the picture window after an answer.
            exPicture.endDisplay()

            ' exAnswer is reused for every item. Because Answer is a Structure, Add stores a boxed
            ' copy, so earlier entries in myAnswers are not changed.
            exAnswer.answerGiven = txbAnswer.Text
            If answerCorr = True Then
                exAnswer.answerEvaluation = "OK"
                exAnswer.answerScore = 1
            Else
                exAnswer.answerEvaluation = "NOT OK"
                exAnswer.answerScore = 0
            End If
            myAnswers.Add(exAnswer)
            ' The label text is converted to a number, decremented and written back, counting the
            ' remaining items down.
            lblItemsSelectedText.Text = lblItemsSelectedText.Text - 1
            exCounter = exCounter + 1
            ' Moves on to the next item, or ends the exam when this was the last one.
            runExercise()
        End If
    End Sub

    Private Sub lblCount(ByVal sender As TimerCount, ByVal LBL As Label)
        ' Timer events may arrive on another thread; the call is sent back to the label's UI
        ' thread through lblCountDelegate.
        If LBL.InvokeRequired Then
            LBL.Invoke(New lblCountDelegate(AddressOf lblCount), New Object() {sender, LBL})
        Else

            ' The label text is compared and decremented as a number. Starting from "3", the ticks
            ' go 3 to 2, then 2 to 1, and the third tick sets 0 and ends the exam.
            If lblTimeRemainText.Text > 1 Then
                lblTimeRemainText.Text = lblTimeRemainText.Text - 1
            Else
                lblTimeRemainText.Text = 0
                exTimer.timerCountActive = False
                exRunning = False
                stopExamExercise()
                ' Items never reached still get result rows, so the report always covers the whole
                ' range.
                completeAnswerList()
            End If
        End If
    End Sub

    Private Sub stopExamExercise()
        clearInputArea()
        exPicture.endDisplay()
        btnShowResults.Enabled = True
    End Sub

    Private Sub completeAnswerList()
        ' Fills only the unanswered tail. With 10 items and exCounter 7, indices 7 to 9 get three
        ' blank entries.
        If exCounter < upperRange - lowerRange + 1 Then
            For i = exCounter To upperRange - lowerRange
                exItem = myItems.Item(examList(i))
                If rbtnDescription.Checked = True Then
                    exAnswer.expectedAnswer = exItem.description
                End If
                If rbtnExplanation.Checked = True Then
                    exAnswer.expectedAnswer = exItem.explanation
                End If
                exAnswer.answerGiven = ""
                ' Unanswered items are labelled "not correct", which differs from the "NOT OK"
                ' used for wrong answers.
                exAnswer.answerEvaluation = "not correct"
                exAnswer.answerScore = 0
                myAnswers.Add(exAnswer)
            Next
        End If
    End Sub

    Public Sub checkBtnStartEnabled()
        If exRunning = False Then
            ' Matches the rule in btnStartExam_Click: at least two items must be selected and no
            ' exam may be running.
            If upperRange - lowerRange >= 1 Then
                btnStartExam.Enabled = True
            ElseIf upperRange - lowerRange < 1 Then
                btnStartExam.Enabled = False
            End If
        ElseIf exRunning = True Then
            btnStartExam.Enabled = False
        End If
    End Sub

    Private Sub btnShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowResults.Click
        DataGridView1.Visible = True
        btnShowResults.Enabled = False
        btnSaveResults.Enabled = True
        lblScore.Visible = True
        ' The percentage uses every selected item, answered or not, as the denominator. Math.Round
        ' rounds halves to even, so 5 of 8 (62.5) shows as 62 % and 7 of 9 (77.8) as 78 %.
        lblScoreText.Text = Math.Round(correctAnswCount / (upperRange - lowerRange + 1) * 100) & " %"
        lblScoreText.Visible = True
        Me.ActiveControl = DataGridView1
        renewGrid()
    End Sub

    Sub renewGrid()
        ' Needs a current cell; frmExamST_Load sets one for this reason. The cell and scroll
        ' position are saved so the view returns to the same place after the rebuild.
        currentRow = DataGridView1.CurrentCell.RowIndex
        currenntColumn = DataGridView1.CurrentCell.ColumnIndex
        renewGridBool = True
        firstRowToDisplay = DataGridView1.FirstDisplayedScrollingRowIndex
        clrDataGrid()
        fillDataGrid()
        DataGridView1.FirstDisplayedScrollingRowIndex = firstRowToDisplay
        renewGridBool = False
        DataGridView1.CurrentCell = DataGridView1(currenntColumn, currentRow)
    End Sub

    Public Sub clrDataGrid()
        ' Always removes the second-to-last row, so exactly one final row remains. For example, 5
        ' rows lose indices 3, 2, 1 and 0.
        While DataGridView1.Rows.Count > 1
            DataGridView1.Rows.RemoveAt(DataGridView1.Rows.Count - 2)
        End While
    End Sub

    Public Sub fillDataGrid()
        ' Grid rows follow myAnswers in order, so row i shows the answer for examList position i.
        For i = 0 To myAnswers.Count - 1
            addAnswerGrid(myAnswers(i), i)
        Next
    End Sub

    Private Sub addAnswerGrid(ByVal newAnswer As Answer, ByVal row As Integer)
        renewGridBool = True
        DataGridView1.Rows.Add()
        ' Column 0 shows a one-based number for each row.
        DataGridView1.Rows(row).Cells(0).Value = row + 1
        DataGridView1.Rows(row).Cells(1).Value = newAnswer.expectedAnswer
        DataGridView1.Rows(row).Cells(2).Value = newAnswer.answerGiven
        DataGridView1.Rows(row).Cells(3).Value = newAnswer.answerEvaluation
        DataGridView1.Rows(row).Cells(4).Value = newAnswer.answerScore
        renewGridBool = False
    End Sub

    Private Sub frmExamST_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If exRunning = True Then
            ' Switches the countdown off so lblCount stops changing this form after it closes.
            exTimer.timerCountActive = False
        End If
    End Sub

    Private Sub btnSaveResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveResults.Click
        ' The report is named after the exam file: C:\exams\set1.txt for first name J... and last
        ' name Doe gives C:\exams\set1_J_Doe.txt. A path without a dot keeps its whole name.
        If fileName <> "" Then
            ' Only the last dot starts the extension, so dots in folder names are kept.
            newFileName = If(fileName.Contains("."), fileName.Substring(0, fileName.LastIndexOf(".")), fileName)
            ' The first character of the first name is taken; starting an exam requires a
            ' non-empty first name.
            newFileName = newFileName & "_" & txbFirstName.Text.Substring(0, 1) & "_" & txbLastName.Text & ".txt"
            If My.Settings.examSaveFilePath <> "" Then
                newFileName = IO.Path.GetFileName(newFileName) ' \ on Windows, / under Mono on Linux
                newFileName = My.Settings.examSaveFilePath & "\" & newFileName
            End If
        End If
        ' This local writer hides the form-level objWriter field of the same name.
        Dim objWriter As System.IO.StreamWriter
        Try
            objWriter = New System.IO.StreamWriter(newFileName)
        Catch ex As Exception
            ' An earlier report of the same student is read-only and stays as it is.
            MsgBox("Unable to save results" & Environment.NewLine & ex.Message)
            Exit Sub
        End Try
        objWriter.WriteLine(lblFirstName.Text & " " & txbFirstName.Text)
        objWriter.WriteLine(lblLastName.Text & " " & txbLastName.Text)
        objWriter.WriteLine(lblClass.Text & " " & txbClass.Text)
        objWriter.WriteLine("File: " & fileName)
        ' The range is written as the zero-based indices, so spinner values 1 to 10 are reported
        ' as 0 to 9.
        objWriter.WriteLine("Tested Range From: " & lowerRange & " To: " & upperRange)
        objWriter.WriteLine("Date: " & DateAndTime.Now)
        ' The score label and its value are written as shown on screen, so btnShowResults_Click
        ' must run first to fill lblScoreText.
        objWriter.WriteLine(lblScore.Text & " " & lblScoreText.Text)
        Dim column As String = "Expected Answer" & ControlChars.Tab & "Answer Given" & ControlChars.Tab & "Answer Evaluation" & ControlChars.Tab & "Answer Score"
        objWriter.WriteLine(column)
        Dim myAnswer As New Answer
        For i = 0 To myAnswers.Count - 1
            myAnswer = myAnswers.Item(i)
            ' Each answer becomes one tab-separated line in the same column order as the header.
            column = myAnswer.expectedAnswer & ControlChars.Tab & myAnswer.answerGiven & ControlChars.Tab & myAnswer.answerEvaluation & ControlChars.Tab & myAnswer.answerScore
            objWriter.WriteLine(column)
        Next
        objWriter.Close()
        ' Marking the report read-only makes a later save to the same name fail in the Try block
        ' above.
        IO.File.SetAttributes(newFileName, IO.File.GetAttributes(newFileName) Or IO.FileAttributes.ReadOnly)
        btnSaveResults.Text = "Results saved"
        btnSaveResults.Enabled = False
    End Sub

    ''' <summary>
    ''' Same signature as lblCount, so Invoke can call it again on the UI thread.
    ''' </summary>
    Private Delegate Sub lblCountDelegate(ByVal sender As TimerCount, ByVal LBL As Label)

End Class
