' Runs a timed multiple-choice exam: it loads items from a tab-separated file, lets the user pick
' a 1-based item range, shows each item's correct description shuffled among its alternatives,
' scores each answer and writes a results file. readFile fills myItems with Item values.
' setRangedisplaylimits and the two NumericUpDown handlers turn the chosen range into zero-based
' lowerRange and upperRange, which createExamList expands into examList. runExercise and
' btnConfrimSelection_Click then advance exCounter through examList, adding one Answer to
' myAnswers per item. The exam ends when exCounter reaches the item count or when lblCount counts
' the remaining time down to zero, and both paths call saveResults; btnShowResults_Click later
' shows myAnswers in the grid through renewGrid.
Imports System.IO
Imports System.ComponentModel
Public Class frmExamMC

    Public fileName As String = ""
    ''' <summary>
    ''' Set by readFile when the first line of the file is the marker line. Both branches of its
    ''' read loop parse lines the same way.
    ''' </summary>
    Dim examfile As Boolean = False
    Public newFileName As String = ""
    Dim fileStream As FileStream
    Dim objReader As StreamReader
    Dim objWriter As StreamWriter

    ''' <summary>
    ''' lowerRange and upperRange are zero-based indexes into myItems, one less than the values
    ''' shown in numUpDownFrom and numUpDownTo. Every item count in this form is upperRange -
    ''' lowerRange + 1.
    ''' </summary>
    Public lowerRange As Integer = 0
    Public upperRange As Integer = 0
    ''' <summary>
    ''' Position in examList of the item being shown, and the number of answers confirmed so far. It
    ''' is reset to 0 when an exam starts.
    ''' </summary>
    Public exCounter As Integer = 0
    Public correctAnswCount As Integer = 0
    Public firstRowToDisplay As Integer = 1
    Public currentRow As Integer = 0
    Public currenntColumn As Integer = 0
    Public resultssaved As Boolean = False
    Public validateRange As Boolean = False
    Public renewGridBool As Boolean = True
    Public fileLoaded As Boolean = False
    ''' <summary>
    ''' Holds boxed Item values, in file order, from the last loaded file.
    ''' </summary>
    Public myItems As New ArrayList
    ''' <summary>
    ''' A new instance is created on each exam start. Its timerToggle event drives lblCount, and
    ''' clearing timerCountActive is how this form stops it.
    ''' </summary>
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
    Dim sObs As New stringObfuscate


    ''' <summary>
    ''' One exam question. description is the correct answer, and multiplechoice1 to multiplechoice4
    ''' are optional alternatives. picture is kept as raw text from the file and is turned into an
    ''' image only when the item is shown.
    ''' </summary>
    Structure Item
        Public description As String
        Public explanation As String
        Public multiplechoice1 As String
        Public multiplechoice2 As String
        Public multiplechoice3 As String
        Public multiplechoice4 As String
        Public picture As String
        Public instruction As String
    End Structure


    ''' <summary>
    ''' One result row. answerScore is a String, so the 1 or 0 assigned to it is stored as "1" or
    ''' "0" and written to the file as text.
    ''' </summary>
    Structure Answer
        Public expectedAnswer As String
        Public answerGiven As String
        Public answerEvaluation As String
        Public answerScore As String

    End Structure

    ''' <summary>
    ''' Ordered myItems indexes for the running exam, for example 2, 3, 4, 5, 6 for the range 3 to
    ''' 7.
    ''' </summary>
    Public examList As New ArrayList
    Public myAnswers As New ArrayList
    Public randomGen As New Random
    ''' <summary>
    ''' Shared working copies. exItem is the item on screen, and exAnswer is filled and added to
    ''' myAnswers. Because both are structures, adding exAnswer to an ArrayList boxes a copy, so
    ''' reusing it for the next answer does not change rows already added.
    ''' </summary>
    Public exItem As Item
    Public exAnswer As Answer
    ''' <summary>
    ''' One picture window is reused for the form's whole life. It is opened in showNextItem and
    ''' closed by endDisplay when an answer is confirmed, when time runs out and when the form is
    ''' disposed.
    ''' </summary>
    Dim exPicture As New frmPicture


    ''' <summary>
    ''' Picks button, label and grid-header texts from My.Settings.languageSelection; each case sets
    ''' the same buttons, labels and grid headers, and any other value leaves the designer texts in
    ''' place. Every text goes through sObs first.
    ''' </summary>
    Private Sub setTextLanguage()
        Select Case My.Settings.languageSelection
            Case 1
                Me.btnLoadExamFile.Text = sObs.UnObfuscateString("ei aEdolFmx aL")
                Me.btnStartExam.Text = sObs.UnObfuscateString("mx rtaEtaS")
                Me.btnShowResults.Text = sObs.UnObfuscateString("slsRwhtue oS")
                Me.btnSaveResults.Text = sObs.UnObfuscateString("tue vSlsRea")

                Me.btnConfrimSelection.Text = sObs.UnObfuscateString("niclSminCotee rfo")
                Me.lblFirstName.Text = sObs.UnObfuscateString("ea simNtrF")
                Me.lblLastName.Text = sObs.UnObfuscateString("ea sLmNta")
                Me.lblClass.Text = sObs.UnObfuscateString("saCsl")
                Me.lblMaxDur.Text = sObs.UnObfuscateString("niau xMotrD.a")
                Me.lblMinutes.Text = sObs.UnObfuscateString("sncSdoe")
                Me.lblFromText.Text = sObs.UnObfuscateString(":oFmr")
                Me.lblToText.Text = sObs.UnObfuscateString(":To")
                Me.lblSelectedRange.Text = sObs.UnObfuscateString("enRteega clS")
                Me.lblTimeRemain.Text = sObs.UnObfuscateString("giimReinnae mT")
                Me.lblItemsSelected.Text = sObs.UnObfuscateString("giimRseInnae mt")
                Me.lblScore.Text = sObs.UnObfuscateString("tuelsR")
                Me.DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                Me.DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("rwn ecpEesAdtex")
                Me.DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("rwn eiesAnvG")
                Me.DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvotuaE")
                Me.DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("tuelsR")
                Me.lblGiveWordTxt.Text = sObs.UnObfuscateString("niaapegiolfetrfniprsdeteiotnlx nwlo h o otice h vG")
                Me.txbGiveWordValue.Text = sObs.UnObfuscateString("niaapEotnlx")
            Case 2
                Me.btnLoadExamFile.Text = sObs.UnObfuscateString("nmx' ecFzgaCiaEdrhi erh")
                Me.btnStartExam.Text = sObs.UnObfuscateString("nmx ermDiaErraé")
                Me.btnShowResults.Text = sObs.UnObfuscateString("ttué ecfAalsRrhif")
                Me.btnSaveResults.Text = sObs.UnObfuscateString("ttué ergvaalsRrdaeuS")

                Me.btnConfrimSelection.Text = sObs.UnObfuscateString("niclSrminCoteé erfo")
                Me.lblFirstName.Text = sObs.UnObfuscateString("mnroéP")
                Me.lblLastName.Text = sObs.UnObfuscateString("mNo")
                Me.lblClass.Text = sObs.UnObfuscateString("eslsaC")
                Me.lblMaxDur.Text = sObs.UnObfuscateString(".a éuxMerD")
                Me.lblMinutes.Text = sObs.UnObfuscateString("sdoeencS")
                Me.lblFromText.Text = sObs.UnObfuscateString(":De")
                Me.lblToText.Text = sObs.UnObfuscateString(":À")
                Me.lblSelectedRange.Text = sObs.UnObfuscateString("eaPznoteégl eniclS")
                Me.lblTimeRemain.Text = sObs.UnObfuscateString("tasRsmTnte pe")
                Me.lblItemsSelected.Text = sObs.UnObfuscateString("snte teéÉtasrsnml")
                Me.lblScore.Text = sObs.UnObfuscateString("ttuéalsR")
                Me.DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("ebrN")
                Me.DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("edet soéuntAenpR")
                Me.DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("eno soéénDenpR")
                Me.DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvotuaÉ")
                Me.DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("ttuéalsR")
                Me.lblGiveWordTxt.Text = sObs.UnObfuscateString("envu otclx' upniprsda enDtaisniaipelro otice lzno")
                Me.txbGiveWordValue.Text = sObs.UnObfuscateString("niaipEotclx")
            Case 3
                Me.btnLoadExamFile.Text = sObs.UnObfuscateString("nnf nfr eaefÖguüPitD")
                Me.btnStartExam.Text = sObs.UnObfuscateString("ngan nfrenfAguüP")
                Me.btnShowResults.Text = sObs.UnObfuscateString("sner geibgEeiZ")
                Me.btnSaveResults.Text = sObs.UnObfuscateString("neceSsnerrhip ibgE")

                Me.btnConfrimSelection.Text = sObs.UnObfuscateString("ngtte hwueiäsBlasA")
                Me.lblFirstName.Text = sObs.UnObfuscateString("earVmno")
                Me.lblLastName.Text = sObs.UnObfuscateString("eamN")
                Me.lblClass.Text = sObs.UnObfuscateString("rminsaKemzesl")
                Me.lblMaxDur.Text = sObs.UnObfuscateString("ruD.aea xM")
                Me.lblMinutes.Text = sObs.UnObfuscateString("ndueenkS")
                Me.lblFromText.Text = sObs.UnObfuscateString(":onV")
                Me.lblToText.Text = sObs.UnObfuscateString(":isB")
                Me.lblSelectedRange.Text = sObs.UnObfuscateString("nläsAhirBehwu cee")
                Me.lblTimeRemain.Text = sObs.UnObfuscateString("te deilrViZenbebe")
                Me.lblItemsSelected.Text = sObs.UnObfuscateString("nniio eibeotsPngrÜ")
                Me.lblScore.Text = sObs.UnObfuscateString("sneribgE")
                Me.DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                Me.DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("totAeerwErwn ttar")
                Me.DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("totAnbgGrwn eee")
                Me.DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("gurwuntesA")
                Me.DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("sneribgE")
                Me.lblGiveWordTxt.Text = sObs.UnObfuscateString("guäkEndeile e nbehsBedeSnbGnrlr entegbrdguirce i i ee")
                Me.txbGiveWordValue.Text = sObs.UnObfuscateString("guäkEnrlr")
            Case 4
                Me.btnLoadExamFile.Text = sObs.UnObfuscateString("ei eaEdalFnmx aL")
                Me.btnStartExam.Text = sObs.UnObfuscateString("nmx rteaEtaS")
                Me.btnShowResults.Text = sObs.UnObfuscateString("talsRnoatue oT")
                Me.btnSaveResults.Text = sObs.UnObfuscateString("talsRraeatue awB")
                Me.btnConfrimSelection.Text = sObs.UnObfuscateString("etee isvBiclSgtee")
                Me.lblFirstName.Text = sObs.UnObfuscateString("maroanoV")
                Me.lblLastName.Text = sObs.UnObfuscateString("maaN")
                Me.lblClass.Text = sObs.UnObfuscateString("slaK")
                Me.lblMaxDur.Text = sObs.UnObfuscateString("ru xMuD.a")
                Me.lblMinutes.Text = sObs.UnObfuscateString("ndoeencS")
                Me.lblFromText.Text = sObs.UnObfuscateString(":anV")
                Me.lblToText.Text = sObs.UnObfuscateString(":otT")
                Me.lblSelectedRange.Text = sObs.UnObfuscateString("nrtee irBeeclSkee")
                Me.lblTimeRemain.Text = sObs.UnObfuscateString("di deesRjtenrte")
                Me.lblItemsSelected.Text = sObs.UnObfuscateString("seienrtemt deesR")
                Me.lblScore.Text = sObs.UnObfuscateString("talsRatue")
                Me.DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                Me.DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("down harVrotAtcwe")
                Me.DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("down eeerotAnvgG")
                Me.DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("gieroBnldoe")
                Me.DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("talsRatue")
                Me.lblGiveWordTxt.Text = sObs.UnObfuscateString("giake datrdoro nvihsbe eGnrlrvenasen ovgijrce dfe")
                Me.txbGiveWordValue.Text = sObs.UnObfuscateString("giakenrlrV")
            Case 5
                Me.btnLoadExamFile.Text = sObs.UnObfuscateString("nmx vhr gaeaEoicAarC")
                Me.btnStartExam.Text = sObs.UnObfuscateString("nmx acneaEriiI")
                Me.btnShowResults.Text = sObs.UnObfuscateString("oalsRrrsMdtue ato")
                Me.btnSaveResults.Text = sObs.UnObfuscateString("oalsRrvadtue alS")
                Me.btnConfrimSelection.Text = sObs.UnObfuscateString("niclSrminCócee arfo")
                Me.lblFirstName.Text = sObs.UnObfuscateString("ai debolpe rmN")
                Me.lblLastName.Text = sObs.UnObfuscateString("emNbo")
                Me.lblClass.Text = sObs.UnObfuscateString("eaCsl")
                Me.lblMaxDur.Text = sObs.UnObfuscateString(".á ócrDxMniau")
                Me.lblMinutes.Text = sObs.UnObfuscateString("ongSdue")
                Me.lblFromText.Text = sObs.UnObfuscateString(":deesD")
                Me.lblToText.Text = sObs.UnObfuscateString(":A")
                Me.lblSelectedRange.Text = sObs.UnObfuscateString("niclSrniclSócee aocee")
                Me.lblTimeRemain.Text = sObs.UnObfuscateString("ente peTtasRomi")
                Me.lblItemsSelected.Text = sObs.UnObfuscateString("")
                Me.lblScore.Text = sObs.UnObfuscateString("oalsRdtue")
                Me.DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                Me.DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("aaes tepedrpEasusR")
                Me.DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("aa tepedDasusR")
                Me.DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("nialvócuaE")
                Me.DataGridView1.Columns(4).HeaderText = sObs.UnObfuscateString("oalsRdtue")
                Me.lblGiveWordTxt.Text = sObs.UnObfuscateString("niaacdenigsa dniprsda cuotIócrle teui le ócice lazdrn")
                Me.txbGiveWordValue.Text = sObs.UnObfuscateString("niaacDócrle")

        End Select


        ' Kept so that showNextItem can restore this instruction for items whose own instruction
        ' field is empty, after an earlier item has replaced the label text.
        txtStandardInstruction = Me.lblGiveWordTxt.Text

    End Sub


    Private Sub btnLoadExamFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadExamFile.Click

        ' OpenFile returns "" when no file was chosen. A second file replaces the items of the first.
        fileName = OpenFile()
        If fileName = "" Then
            Exit Sub
        End If
        Try
            txbFilename.Text = fileName
            myItems.Clear()
            readFile(fileName)

            Me.Text = "PSTUDY - " & fileName
            fileLoaded = True
            numUpDownFrom.Enabled = True
            numUpDownTo.Enabled = True
            setRangedisplaylimits()
        Catch ex As Exception
            ' readFile leaves objReader open when it throws partway through, so it is closed here.
            ' A reader from an earlier load may also still be referenced, and closing it again is
            ' harmless.
            If objReader IsNot Nothing Then objReader.Close()
            MsgBox("an error has occurred" & Environment.NewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Returns the chosen path, or "" after showing a message when the dialog closes without a file
    ''' name. The dialog's result is not checked, so Cancel is detected only through the empty
    ''' FileName.
    ''' </summary>
    Function OpenFile() As String
        Dim fileName As String = ""
        Dim OFD As OpenFileDialog = New OpenFileDialog()
        OFD.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects "All Files (*.*)".
        OFD.FilterIndex = 2
        OFD.InitialDirectory = "c:\"

        OFD.ShowDialog()

        If Not OFD.FileName = "" Then
            fileName = OFD.FileName
        Else
            MsgBox("You did not select a file!")
        End If

        Return fileName

    End Function


    ''' <summary>
    ''' Each line holds up to eight tab-separated fields: description, explanation, four choices,
    ''' picture and instruction. Missing trailing fields become "", and more than eight overflow
    ''' lineWords and throw. Every field except the picture goes through sObs before it is stored.
    ''' </summary>
    Sub readFile(ByVal filename As String)
        ' The file is only read, so a read-only file loads too. A failure throws to
        ' btnLoadExamFile_Click, which shows the error.
        fileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
        objReader = New StreamReader(fileStream)

        ' Reused for every line. The second loop on each line sets the unused trailing slots back
        ' to "", so no field carries over from a longer line before it.
        Dim lineWords(7) As String
        Dim firstLineArray() As String
        Dim lineArray() As String
        Dim examLineArray() As String

        ' The first line is read separately because it may be the marker line. In that case it is
        ' skipped as a header; otherwise it is parsed as an item like the rest.
        If objReader.Peek() <> -1 Then
            firstLineArray = Split(objReader.ReadLine, vbTab)
            If firstLineArray(0) = "PSTUDYEXAMFILE" Then
                examfile = True
            Else
                For index As Integer = 0 To firstLineArray.Count - 1
                    lineWords(index) = firstLineArray(index)
                Next

                ' For example, a line with 3 fields fills slots 0 to 2 from the file and sets
                ' slots 3 to 7 to "". That leaves the item with no alternatives, no picture and no
                ' instruction.
                For index As Integer = firstLineArray.Count To 7
                    lineWords(index) = ""
                Next
                addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6), sObs.UnObfuscateString(lineWords(7)))
            End If
        End If

        ' Peek returns -1 at end of stream, so an empty file adds no items and leaves myItems
        ' empty.
        Do While objReader.Peek <> -1

            If Not examfile Then
                lineArray = Split(objReader.ReadLine, vbTab)
                For index As Integer = 0 To lineArray.Count - 1
                    lineWords(index) = lineArray(index)
                Next

                For index As Integer = lineArray.Count To 7
                    lineWords(index) = ""
                Next
                addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6), sObs.UnObfuscateString(lineWords(7)))
            Else
                If examfile Then
                    examLineArray = Split(objReader.ReadLine, vbTab)
                    For index As Integer = 0 To examLineArray.Count - 1
                        lineWords(index) = examLineArray(index)
                    Next

                    For index As Integer = examLineArray.Count To 7
                        lineWords(index) = ""
                    Next
                    addItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), sObs.UnObfuscateString(lineWords(3)), sObs.UnObfuscateString(lineWords(4)), sObs.UnObfuscateString(lineWords(5)), lineWords(6), sObs.UnObfuscateString(lineWords(7)))

                End If
            End If

        Loop
        ' Also releases fileStream, since the reader owns it.
        objReader.Close()
        Me.Text = "PSTUDY - " & filename

    End Sub


    ''' <summary>
    ''' Maximum is set before Value because a NumericUpDown rejects a Value above its Maximum.
    ''' Setting the values raises the ValueChanged handlers, which recompute lowerRange and
    ''' upperRange. With no items, both maxima become 0 and the ranges keep their earlier values.
    ''' </summary>
    Private Sub setRangedisplaylimits()
        numUpDownFrom.Maximum = myItems.Count
        numUpDownTo.Maximum = myItems.Count
        If myItems.Count > 0 Then
            ' With 10 items, To becomes 10 and From becomes 1, giving lowerRange 0 and upperRange
            ' 9, which selects the whole file.
            numUpDownTo.Value = numUpDownTo.Maximum
            numUpDownFrom.Value = 1
            numUpDownFrom.Minimum = 1
            numUpDownTo.Minimum = 1
        End If

    End Sub

    ''' <summary>
    ''' Wraps the eight parsed fields into an Item and appends it to myItems, which keeps the file's
    ''' line order.
    ''' </summary>
    Private Sub addItemMyList(ByVal newDesc As String, ByVal newExpl As String, ByVal newMul1 As String, ByVal newMul2 As String, ByVal newMul3 As String, ByVal newMul4 As String, ByVal newPic As String, ByVal newIns As String)
        Dim newItem As Item
        newItem.description = newDesc
        newItem.explanation = newExpl
        newItem.multiplechoice1 = newMul1
        newItem.multiplechoice2 = newMul2
        newItem.multiplechoice3 = newMul3
        newItem.multiplechoice4 = newMul4
        newItem.picture = newPic
        newItem.instruction = newIns
        myItems.Add(newItem)
    End Sub


    ''' <summary>
    ''' Keeps From at or below To by raising To when needed, and stores the zero-based lower bound.
    ''' When validateRange is True, only the start button state is refreshed.
    ''' </summary>
    Private Sub NumUpDownFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownFrom.ValueChanged
        If Not validateRange Then
            If numUpDownFrom.Value > numUpDownTo.Value Then
                numUpDownTo.Value = numUpDownFrom.Value
            End If
            ' For example, From = 3 gives lowerRange = 2.
            lowerRange = numUpDownFrom.Value - 1
        End If

        checkBtnStartEnabled()

    End Sub


    ''' <summary>
    ''' Mirrors the From handler by lowering From when it passes To. Setting a control's Value here
    ''' raises that control's own handler, which updates its bound.
    ''' </summary>
    Private Sub NumUpDownTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownTo.ValueChanged
        If Not validateRange Then
            If numUpDownTo.Value < numUpDownFrom.Value Then
                numUpDownFrom.Value = numUpDownTo.Value
            End If
            upperRange = numUpDownTo.Value - 1
            ' From can still be 0 before setRangedisplaylimits raises its Minimum. This moves From
            ' to 1 once more than one item is selectable.
            If upperRange > 0 And numUpDownFrom.Value = 0 Then
                numUpDownFrom.Value = 1
            End If
        End If

        checkBtnStartEnabled()

    End Sub


    ''' <summary>
    ''' Runs only when the range has at least two items, all three name fields are filled, a file is
    ''' loaded and the duration is numeric. Otherwise it shows a message and changes nothing.
    ''' </summary>
    Private Sub btnStartExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartExam.Click
        ' upperRange - lowerRange > 0 requires two or more items. With From = To the difference is
        ' 0, and the start is refused, matching checkBtnStartEnabled.
        If upperRange - lowerRange > 0 And txbFirstName.Text <> "" And txbLastName.Text <> "" And txbClass.Text <> "" And fileLoaded And IsNumeric(txbMaxDur.Text) Then
            exTimer = New TimerCount(1000, lblTimeRemainText)
            AddHandler exTimer.timerToggle, AddressOf lblCount
            exCounter = 0
            correctAnswCount = 0
            myAnswers.Clear()
            resultssaved = False
            ' lblTimeRemainText.Text holds the remaining count as text. lblCount converts it to a
            ' number on each tick.
            lblTimeRemainText.Text = txbMaxDur.Text
            ' Item count for the exam. For the range 3 to 7 this is 6 - 2 + 1 = 5, and
            ' btnConfrimSelection_Click counts it down by one per answer.
            lblItemsSelectedText.Text = upperRange - lowerRange + 1
            lblTimeRemain.Visible = True
            lblTimeRemainText.Visible = True
            lblItemsSelected.Visible = True
            lblItemsSelectedText.Visible = True
            Panel1.Visible = True
            Panel2.Visible = True
            btnConfrimSelection.Visible = True
            exRunning = True
            btnStartExam.Enabled = False
            ' examList must exist before runExercise, which reads examList(exCounter).
            createExamList()
            runExercise()
        Else
            MessageBox.Show("niet alle velden ingevuld", "melding")
        End If

    End Sub


    ''' <summary>
    ''' Lists the selected indexes in ascending order. Items are not shuffled, only their choices
    ''' are.
    ''' </summary>
    Private Sub createExamList()
        examList.Clear()

        ' The loop bounds are inclusive, so lowerRange 2 and upperRange 6 add the five indexes 2
        ' to 6.
        For i As Integer = 0 To (upperRange - lowerRange)
            examList.Add(lowerRange + i)
        Next
    End Sub


    ''' <summary>
    ''' Shows the item at exCounter, or ends the exam once every item has been answered. The input
    ''' area is cleared first, so nothing stays visible after the last item. It does nothing after
    ''' lblCount has set exRunning to False.
    ''' </summary>
    Private Sub runExercise()
        clearInputArea()

        If exRunning Then
            If exCounter < (upperRange - lowerRange + 1) Then
                exItem = myItems(examList(exCounter))

                showNextItem()

            ElseIf exCounter = (upperRange - lowerRange + 1) Then
                ' All items answered: stops the countdown, so lblCount will not pad or save a
                ' second time, and enables the results button.
                exTimer.timerCountActive = False
                exRunning = False
                btnShowResults.Enabled = True
                Try
                    saveResults()
                Catch ex As Exception
                    MsgBox("Unable to save Results")
                End Try
            End If
        End If

    End Sub


    ''' <summary>
    ''' Hides every answer control. showNextItem shows only as many choice rows as the item has
    ''' choices.
    ''' </summary>
    Public Sub clearInputArea()
        Me.lblGiveWordTxt.Visible = False
        Me.txbGiveWordValue.Visible = False
        Me.ckbDescr1.Visible = False
        Me.ckbDescr2.Visible = False
        Me.ckbDescr3.Visible = False
        Me.ckbDescr4.Visible = False
        Me.ckbDescr5.Visible = False
        Me.txbMC1.Visible = False
        Me.txbMC2.Visible = False
        Me.txbMC3.Visible = False
        Me.txbMC4.Visible = False
        Me.txbMC5.Visible = False
        Me.btnConfrimSelection.Visible = False
    End Sub


    ''' <summary>
    ''' Builds the list of choices, with the description in slot 0 and non-empty alternatives after
    ''' it. It shuffles them into shuffledChoices and shows one check box and text box per choice.
    ''' It also sets the instruction label and opens the picture window when the item has a picture.
    ''' </summary>
    Private Sub showNextItem()
        txbGiveWordValue.Text = exItem.explanation
        lblGiveWordTxt.Visible = True
        txbGiveWordValue.Visible = True

        'Put all the descriptions one after another in the array but do not include the empty values
        Dim choices(4) As String
        Dim count As Integer = 0
        choices(count) = exItem.description
        count = count + 1


        ' A choice equal to "" or a single space is left out, so an item may offer fewer than five
        ' options. count ends between 1 and 5, and choices(0) is always the correct description.
        If exItem.multiplechoice1 <> " " And exItem.multiplechoice1 <> "" Then
            choices(count) = exItem.multiplechoice1
            count = count + 1
        End If

        If exItem.multiplechoice2 <> " " And exItem.multiplechoice2 <> "" Then
            choices(count) = exItem.multiplechoice2
            count = count + 1
        End If

        If exItem.multiplechoice3 <> " " And exItem.multiplechoice3 <> "" Then
            choices(count) = exItem.multiplechoice3
            count = count + 1
        End If

        If exItem.multiplechoice4 <> " " And exItem.multiplechoice4 <> "" Then
            choices(count) = exItem.multiplechoice4
            count = count + 1
        End If


        Dim shuffledChoices(4) As String 'This array will be shuffled descriptions
        Dim randomPosition As Integer
        Dim newPosFound As Boolean

        ' Each choice is placed in a random free slot among the first count positions. Unfilled
        ' slots are Nothing, which VB compares equal to "", so a slot counts as free until a
        ' choice is written there. For count = 3, only slots 0 to 2 are used and slots 3 and 4
        ' stay Nothing.
        For i As Integer = 0 To count - 1
            newPosFound = False
            Do While newPosFound = False
                randomPosition = randomGen.Next(0, count)
                If shuffledChoices(randomPosition) = "" Then
                    shuffledChoices(randomPosition) = choices(i)
                    newPosFound = True
                End If
            Loop

        Next


        ' An empty instruction falls back to the text saved by setTextLanguage, so one item's
        ' custom instruction does not stay on screen for the next item.
        If exItem.instruction <> "" Then
            lblGiveWordTxt.Text = exItem.instruction
        Else
            lblGiveWordTxt.Text = txtStandardInstruction
        End If

        ' VB compares Nothing equal to "", so an empty picture field skips the picture window.
        If exItem.picture <> Nothing Then
            Dim imageforitem As Image = frmMain.textToImage(exItem.picture)
            exPicture.picImage = imageforitem
            exPicture.startDisplay()
        End If

        ' The choices fill the first count slots with no gaps. The nested checks show rows 2 to 5
        ' only up to the first empty slot, so a three-choice item shows rows 1 to 3.
        txbMC1.Text = shuffledChoices(0)
        txbMC1.Visible = True
        ckbDescr1.Visible = True

        If shuffledChoices(1) <> "" Then
            txbMC2.Text = shuffledChoices(1)
            txbMC2.Visible = True
            ckbDescr2.Visible = True

            If shuffledChoices(2) <> "" Then
                txbMC3.Text = shuffledChoices(2)
                txbMC3.Visible = True
                ckbDescr3.Visible = True

                If shuffledChoices(3) <> "" Then
                    txbMC4.Text = shuffledChoices(3)
                    txbMC4.Visible = True
                    ckbDescr4.Visible = True

                    If shuffledChoices(4) <> "" Then
                        txbMC5.Text = shuffledChoices(4)
                        txbMC5.Visible = True
                        ckbDescr5.Visible = True

                    End If

                End If

            End If
        End If

        ' Clears the previous item's ticks so that they do not count toward this item.
        ckbDescr1.Checked = False
        ckbDescr2.Checked = False
        ckbDescr3.Checked = False
        ckbDescr4.Checked = False
        ckbDescr5.Checked = False

        ' Gives the confirm button focus so Enter confirms the current selection.
        btnConfrimSelection.Visible = True
        Me.Select()
        Me.ActiveControl = btnConfrimSelection

    End Sub


    ''' <summary>
    ''' Accepts the answer only when exactly one box is ticked. With none or several, the click does
    ''' nothing and the same item stays shown. The chosen text is compared with the item's
    ''' description.
    ''' </summary>
    Private Sub btnConfrimSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfrimSelection.Click
        Dim counter As Integer = 0
        Dim givenAnswer As String = ""
        Dim answerCorrect As Boolean
        If ckbDescr1.Checked = True Then
            counter = counter + 1
            givenAnswer = txbMC1.Text
        End If
        If ckbDescr2.Checked = True Then
            counter = counter + 1
            givenAnswer = txbMC2.Text
        End If
        If ckbDescr3.Checked = True Then
            counter = counter + 1
            givenAnswer = txbMC3.Text
        End If

        If ckbDescr4.Checked = True Then
            counter = counter + 1
            givenAnswer = txbMC4.Text
        End If
        If ckbDescr5.Checked = True Then
            counter = counter + 1
            givenAnswer = txbMC5.Text
        End If


        ' For example, ticking boxes 2 and 4 gives counter = 2, and nothing is recorded.
        If counter = 1 Then
            ' The comparison is by text, so an alternative whose text equals the description is
            ' also scored correct.
            If givenAnswer = exItem.description Then
                answerCorrect = True
                correctAnswCount = correctAnswCount + 1
            Else
                answerCorrect = False
            End If

            Me.exPicture.endDisplay()
            Me.exAnswer.expectedAnswer = exItem.description
            Me.exAnswer.answerGiven = givenAnswer

            If answerCorrect Then
                Me.exAnswer.answerEvaluation = "correct"
                Me.exAnswer.answerScore = 1
            Else
                Me.exAnswer.answerEvaluation = "not correct"
                Me.exAnswer.answerScore = 0
            End If
            ' Answers are stored in the same order as examList, so myAnswers(i) belongs to
            ' examList(i).
            myAnswers.Add(Me.exAnswer)
            ' VB converts the label text to a number, subtracts one and stores the result back as
            ' text.
            lblItemsSelectedText.Text -= 1
            exCounter = exCounter + 1
            ' Goes on to the next item, or to the end of the exam when this was the last one.
            runExercise()
        End If

    End Sub


    ''' <summary>
    ''' Handler for the timer's timerToggle event. When it runs off the UI thread, it calls itself
    ''' again on the label's thread through Invoke. Each call takes one off the remaining count.
    ''' When the count is 1 or less, it sets it to 0, stops the timer, pads the missing answers and
    ''' saves.
    ''' </summary>
    Private Sub lblCount(ByVal sender As TimerCount, ByVal LBL As System.Windows.Forms.Label)
        If LBL.InvokeRequired Then
            LBL.Invoke(New lblCountDelegate(AddressOf lblCount), New Object() {sender, LBL})
        Else
            ' With a start value of 3, the ticks show 2, then 1, and the third tick ends the exam.
            ' A start value of 0 or 1 ends it on the first tick.
            If lblTimeRemainText.Text > 1 Then
                lblTimeRemainText.Text -= 1
            Else
                lblTimeRemainText.Text = 0
                exTimer.timerCountActive = False
                exRunning = False
                ' Padding must come before stopExamExercise, which saves myAnswers. That way the
                ' file has a row for every item in the range.
                completeAnswerList()
                stopExamExercise()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Ends an exam that ran out of time: hides the inputs, closes any picture window, enables the
    ''' results button and saves the results.
    ''' </summary>
    Private Sub stopExamExercise()

        clearInputArea()
        exPicture.endDisplay()
        btnShowResults.Enabled = True
        Try
            saveResults()
        Catch ex As Exception
            MsgBox("Unable to save Results")
        End Try
    End Sub


    ''' <summary>
    ''' Adds a blank, "not correct", score 0 answer for every item from exCounter to the end of the
    ''' range. After this, myAnswers has exactly one row per item. For example, with 5 items and 2
    ''' answered, rows 3 to 5 are added. This overwrites exItem and exAnswer.
    ''' </summary>
    Private Sub completeAnswerList()
        If exCounter < (upperRange - lowerRange + 1) Then
            For index As Integer = exCounter To (upperRange - lowerRange)
                exItem = myItems(examList(index))

                exAnswer.expectedAnswer = exItem.description
                exAnswer.answerGiven = ""
                exAnswer.answerEvaluation = "not correct"
                exAnswer.answerScore = 0
                myAnswers.Add(exAnswer)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Matches lblCount's signature so that Invoke can call it on the UI thread.
    ''' </summary>
    Private Delegate Sub lblCountDelegate(ByVal sender As TimerCount, ByVal LBL As System.Windows.Forms.Label)


    ''' <summary>
    ''' The start button is enabled only when no exam is running and the range spans at least two
    ''' items, which is the same condition btnStartExam_Click checks.
    ''' </summary>
    Public Sub checkBtnStartEnabled()

        If Not exRunning Then
            If (upperRange - lowerRange) >= 1 Then
                btnStartExam.Enabled = True
            ElseIf (upperRange - lowerRange) < 1 Then
                btnStartExam.Enabled = False
            End If
        ElseIf exRunning Then
            btnStartExam.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Shows the percentage and the answer grid. The button disables itself until the next exam
    ''' ends.
    ''' </summary>
    Private Sub btnShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowResults.Click
        DataGridView1.Visible = True
        btnShowResults.Enabled = False

        lblScore.Visible = True
        ' Math.Round uses banker's rounding. For example, 3 correct out of 7 is 42.857, which
        ' shows as 43 %, while 1 out of 8 is 12.5, which shows as 12 %.
        lblScoreText.Text = (Math.Round(correctAnswCount / (upperRange - lowerRange + 1) * 100)) & " %"
        lblScoreText.Visible = True

        Me.ActiveControl = Me.DataGridView1
        renewGrid()
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from myAnswers while keeping the selected cell and the scroll position.
    ''' renewGridBool is True while rows are being rebuilt.
    ''' </summary>
    Public Sub renewGrid()

        ' Reads CurrentCell, so the grid must already have a current cell. frmExamMC_Load sets one
        ' for this.
        currentRow = DataGridView1.CurrentCell.RowIndex
        currenntColumn = DataGridView1.CurrentCell.ColumnIndex

        renewGridBool = True
        firstRowToDisplay = DataGridView1.FirstDisplayedScrollingRowIndex
        clrDataGrid()
        fillDataGrid()
        DataGridView1.FirstDisplayedScrollingRowIndex = firstRowToDisplay
        renewGridBool = False

        ' The saved cell position is reused as it was. Rows from the refill land at the same
        ' indexes as before.
        DataGridView1.CurrentCell = DataGridView1(currenntColumn, currentRow)
    End Sub


    ''' <summary>
    ''' Each pass removes the second-to-last row, so the loop stops with one row left, the grid's
    ''' last row.
    ''' </summary>
    Public Sub clrDataGrid()

        While DataGridView1.Rows.Count > 1
            DataGridView1.Rows.RemoveAt(DataGridView1.Rows.Count - 2)
        End While

    End Sub


    ''' <summary>
    ''' Adds one grid row per stored answer, in answer order.
    ''' </summary>
    Public Sub fillDataGrid()
        For index As Integer = 0 To myAnswers.Count - 1
            addAnswerGrid(myAnswers(index), index)
        Next

    End Sub


    ''' <summary>
    ''' Adds a row and writes the answer into row index row. The first column shows row + 1, so
    ''' numbering starts at 1.
    ''' </summary>
    Private Sub addAnswerGrid(ByVal newAnswer As Answer, ByVal row As Integer)
        renewGridBool = True
        DataGridView1.Rows.Add()
        DataGridView1.Rows(row).Cells(0).Value = row + 1
        DataGridView1.Rows(row).Cells(1).Value = newAnswer.expectedAnswer
        DataGridView1.Rows(row).Cells(2).Value = newAnswer.answerGiven
        DataGridView1.Rows(row).Cells(3).Value = newAnswer.answerEvaluation
        DataGridView1.Rows(row).Cells(4).Value = newAnswer.answerScore

        renewGridBool = False
    End Sub


    ''' <summary>
    ''' Closes the picture window together with this form, so it is not left open on its own.
    ''' </summary>
    Private Sub frmExamMC_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        exPicture.endDisplay()
    End Sub


    ''' <summary>
    ''' Starting state: no exam and no file loaded. Results, range selectors, answer controls and
    ''' timer labels are hidden or disabled until the matching step happens.
    ''' </summary>
    Private Sub frmExamMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Visible = False
        ' Mono's grid starts without a current cell, and renewGrid needs one.
        DataGridView1.CurrentCell = DataGridView1(0, 0)
        lblTimeRemain.Visible = False
        lblTimeRemainText.Visible = False
        lblItemsSelected.Visible = False
        lblItemsSelectedText.Visible = False
        Panel1.Visible = False
        Panel2.Visible = False
        ckbDescr1.Visible = False
        ckbDescr2.Visible = False
        ckbDescr3.Visible = False
        renewGridBool = False
        btnStartExam.Enabled = False
        btnShowResults.Enabled = False
        btnSaveResults.Enabled = False
        btnConfrimSelection.Visible = False
        lblScore.Visible = False
        lblScoreText.Visible = False
        numUpDownFrom.Enabled = False
        numUpDownTo.Enabled = False
        txbGiveWordValue.Visible = False

        ckbDescr1.Visible = False
        ckbDescr2.Visible = False
        ckbDescr3.Visible = False
        ckbDescr4.Visible = False
        ckbDescr5.Visible = False
        txbMC1.Visible = False
        txbMC2.Visible = False
        txbMC3.Visible = False
        txbMC4.Visible = False
        txbMC5.Visible = False
        btnSaveResults.Visible = False

        Me.CenterToScreen()

    End Sub


    ''' <summary>
    ''' Closing during an exam clears timerCountActive, the same way the end-of-exam paths stop the
    ''' countdown.
    ''' </summary>
    Private Sub frmExamMC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If exRunning Then
            exTimer.timerCountActive = False
        End If
    End Sub


    ''' <summary>
    ''' Writes a results file and marks it read-only. It first tries the exam file's folder, or
    ''' My.Settings.examSaveFilePath when that is set. If any step of that attempt throws, it writes
    ''' the same file name into the root of C:.
    ''' </summary>
    Private Sub saveResults()
        'First save the results in the directory of the datafile
        Try
            Dim answerline As String
            ' Without a "." in fileName, the whole name is kept.
            If fileName <> "" Then
                newFileName = If(fileName.Contains("."), fileName.Substring(0, fileName.LastIndexOf(".")), fileName)
                ' For "D:\exams\quiz.txt", first-name initial K and last name Ray, this gives
                ' "D:\exams\quiz_K_Ray.txt". The start checks ensure the first name is not empty,
                ' so Substring(0, 1) has a character to take.
                newFileName = newFileName & "_" & txbFirstName.Text.Substring(0, 1) & "_" & txbLastName.Text & ".txt"
                ' With a save path set, only the file name is kept and is placed in that folder,
                ' for example "<setting>\quiz_K_Ray.txt".
                If My.Settings.examSaveFilePath <> "" Then
                    newFileName = IO.Path.GetFileName(newFileName) ' \ on Windows, / under Mono on Linux
                    newFileName = My.Settings.examSaveFilePath & "\" & newFileName
                End If
            End If
            'Else continue with the file as is

            lblScoreText.Text = (Math.Round(correctAnswCount / (upperRange - lowerRange + 1) * 100)) & " %"
            ' StreamWriter creates the file or overwrites an existing one. The score label is
            ' recomputed just before this, so the file has the score even if the results were
            ' never shown.
            Dim answerfile As New StreamWriter(newFileName)


            answerfile.WriteLine(lblFirstName.Text & " " & txbFirstName.Text)
            answerfile.WriteLine(lblLastName.Text & " " & txbLastName.Text)
            answerfile.WriteLine(lblClass.Text & " " & txbClass.Text)
            answerfile.WriteLine("File: " & fileName)
            ' These are the zero-based bounds. A range chosen as 3 to 7 is written as "From: 2 To:
            ' 6".
            answerfile.WriteLine("Tested Range From: " & lowerRange & " To: " & upperRange)
            answerfile.WriteLine("Date: " & Date.Now())
            answerfile.WriteLine(lblScore.Text & " " & lblScoreText.Text)

            answerline = ("Expected Answer" & vbTab & "Answer Given" & vbTab & "Answer Evaluation" & vbTab & "Answer Score")
            answerfile.WriteLine(answerline)

            For index As Integer = 0 To myAnswers.Count - 1
                Dim answerItem As Answer = myAnswers(index)
                answerline = (answerItem.expectedAnswer & vbTab & answerItem.answerGiven & vbTab & answerItem.answerEvaluation & vbTab & answerItem.answerScore)
                answerfile.WriteLine(answerline)
            Next

            answerfile.Close()

            ' The read-only attribute is added to whatever attributes the file already has.
            File.SetAttributes(newFileName, File.GetAttributes(newFileName) Or FileAttributes.ReadOnly)
            ' Set only after every step above succeeded. btnStartExam_Click resets it for each exam.
            resultssaved = True

        Catch ex As Exception
            ' A failure at any step, including the read-only step after the file was written,
            ' leaves resultssaved False and sends control to the C: fallback below.
            MsgBox("Unable to save results in the destination folder - your results will be saved on you local C: disc")
        End Try

        'If the results are not save in the datafile directory save the results in a local directory

        If Not resultssaved Then
            ' The fallback writes the same file name into the root of C:.
            Try
                ' Rebuilds the name from fileName, because newFileName may already hold the folder
                ' path from the first attempt.
                If fileName <> "" Then
                    newFileName = If(fileName.Contains("."), fileName.Substring(0, fileName.LastIndexOf(".")), fileName)
                    newFileName = newFileName & "_" & txbFirstName.Text.Substring(0, 1) & "_" & txbLastName.Text & ".txt"
                    newFileName = IO.Path.GetFileName(newFileName) ' \ on Windows, / under Mono on Linux
                    newFileName = "C:\" & newFileName
                End If
                'Else continue with the file as is

                Dim answerline As String
                Dim answerfile As New StreamWriter(newFileName)

                answerfile.WriteLine(lblFirstName.Text & " " & txbFirstName.Text)
                answerfile.WriteLine(lblLastName.Text & " " & txbLastName.Text)
                answerfile.WriteLine(lblClass.Text & " " & txbClass.Text)
                answerfile.WriteLine("File: " & fileName)
                answerfile.WriteLine("Tested Range From: " & lowerRange & " To: " & upperRange)
                answerfile.WriteLine("Date: " & Date.Now())
                answerfile.WriteLine(lblScore.Text & " " & lblScoreText.Text)

                answerline = ("Expected Answer" & vbTab & "Answer Given" & vbTab & "Answer Evaluation" & vbTab & "Answer Score")
                answerfile.WriteLine(answerline)

                For index As Integer = 0 To myAnswers.Count - 1
                    Dim answerItem As Answer = myAnswers(index)
                    answerline = (answerItem.expectedAnswer & vbTab & answerItem.answerGiven & vbTab & answerItem.answerEvaluation & vbTab & answerItem.answerScore)
                    answerfile.WriteLine(answerline)

                Next

                answerfile.Close()

                ' The fallback writes the same header, column line and answer rows as the first
                ' attempt. It does not set resultssaved.
                File.SetAttributes(newFileName, File.GetAttributes(newFileName) Or FileAttributes.ReadOnly)

            Catch ex As Exception
                ' If the fallback fails too, the answers stay only in memory, in myAnswers and the
                ' grid.
                MsgBox("Unable to save results - contact your adminisrator")

            End Try

        End If

    End Sub


End Class
