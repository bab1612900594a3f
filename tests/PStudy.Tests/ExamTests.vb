''' <summary>
''' Drives the typed and multiple-choice exam windows through their buttons and the Enter key. The
''' shared answerer fills each file dialog from FileAnswers and closes each message box. Each test
''' writes a study file into a fresh temp folder and queues its path. It then loads the file, signs
''' in through SignInAndStart and answers. Afterwards it checks the score label, the results grid,
''' the answer list or the saved report. A picture in field index 6 opens one picture window, whose
''' visibility is checked as items change and when time runs out. Tests that set the shared
''' examSaveFilePath put it back to empty.
''' </summary>
Public Class ExamTests
    Inherits UiTest

    ''' <summary>
    ''' Works for both exam windows because controls are looked up by name through all child
    ''' controls. Single throws if a name matches no control or several. The time limit is passed as
    ''' text so tests can also give an empty or non-numeric value.
    ''' </summary>
    Private Sub SignInAndStart(exam As Form, seconds As String)
        Dim field = Function(name As String) exam.Controls.Find(name, True).Single()
        field("txbFirstName").Text = "Jan"
        field("txbLastName").Text = "Peeters"
        field("txbClass").Text = "5A"
        field("txbMaxDur").Text = seconds
        CType(field("btnStartExam"), Button).PerformClick()
    End Sub

    <Fact>
    Sub TypedExamShowsPicturesScoresAndSavesAReadOnlyReport()
        Dim folder As String = TempFolder()
        ' Only the first item carries a picture, at index 6, so StudyFile writes it unchanged.
        Dim examFile As String = StudyFile(folder, "exam.txt", 6, {"one", "un", "", "", "", "", Picture()}, {"two", "deux"}, {"three", "trois"})
        ' Puts a header line in front of the items; the count of 3 below shows the loader does not
        ' take it as an item.
        File.WriteAllText(examFile, "PSTUDYEXAMFILE" & vbLf & File.ReadAllText(examFile))
        Dim exam = Forms.frmExamST
        exam.Show()
        ' The load button opens a file dialog, which the answerer fills with this path.
        FileAnswers.Enqueue(examFile)
        exam.btnLoadExamFile.PerformClick()
        Assert.Equal(3, exam.myItems.Count)
        exam.btnStartExam.PerformClick()
        ' Starting before the sign-in fields are filled only shows a message.
        Assert.Contains("niet alle velden ingevuld", Messages)
        SignInAndStart(exam, "60")
        ' The first item has a picture, so exactly one picture window is open and shown.
        Dim window = Application.OpenForms.OfType(Of Global.PStudy.frmPicture).Single()
        Assert.True(window.Visible)
        ' In this mode the second field is shown and the first is expected; the OK verdict for
        ' this item shows the surrounding spaces are ignored.
        exam.txbAnswer.Text = " one "
        PressEnter(exam.txbAnswer)
        ' Item two has no picture, so moving to it hides the window.
        Assert.False(window.Visible)
        Assert.Equal("", exam.txbAnswer.Text) ' Enter leaves nothing in the next item's box
        ' Typing the shown side instead of the expected one is scored NOT OK.
        exam.txbAnswer.Text = "deux"
        PressEnter(exam.txbAnswer)
        exam.txbAnswer.Text = "three"
        PressEnter(exam.txbAnswer)
        ' The label reads 0 once the third answer is taken.
        Assert.Equal("0", exam.lblItemsSelectedText.Text)

        exam.btnShowResults.PerformClick()
        ' Two of three correct: 2 / 3 * 100 is 66.67, rounded to 67 and shown as "67 %".
        Assert.Equal(Math.Round(2 / 3 * 100) & " %", exam.lblScoreText.Text)
        ' Column index 3 of the grid holds each item's verdict, in file order.
        Assert.Equal({"OK", "NOT OK", "OK"}, exam.DataGridView1.Rows.Cast(Of DataGridViewRow).Take(3).Select(Function(row) row.Cells(3).Value))
        exam.btnSaveResults.PerformClick()
        ' With examSaveFilePath empty, the report lands beside the exam file. Its name is built
        ' from the exam file name, the first letter of the first name and the last name.
        Dim report As String = Path.Combine(folder, "exam_J_Peeters.txt")
        Assert.True(File.GetAttributes(report).HasFlag(FileAttributes.ReadOnly))
        ' Index 8 holds the first item, so index 9 is the second: expected answer, given answer,
        ' verdict and points.
        Assert.Equal("two" & vbTab & "deux" & vbTab & "NOT OK" & vbTab & "0", File.ReadAllLines(report)(9))
    End Sub

    <Fact>
    Sub TypedExamInExplanationModeHidesPicturesAndFillsInTheUnansweredItemsWhenTimeRunsOut()
        Dim exam = Forms.frmExamST
        exam.Show()
        ' Items one and three carry pictures; item two has none.
        FileAnswers.Enqueue(StudyFile(TempFolder(), "study.txt", 6, {"one", "un", "", "", "", "", Picture()}, {"two", "deux"}, {"three", "trois", "", "", "", "", Picture()}))
        exam.btnLoadExamFile.PerformClick()
        ' Explanation mode swaps the sides: the first field is shown and the second expected, as
        ' the expected answers checked below confirm.
        exam.rbtnExplanation.Checked = True
        ' Two seconds lets the countdown expire well inside WaitFor's ten-second default.
        SignInAndStart(exam, "2")
        Dim window = Application.OpenForms.OfType(Of Global.PStudy.frmPicture).Single()
        exam.txbAnswer.Text = "un"
        PressEnter(exam.txbAnswer)
        Assert.False(window.Visible)
        exam.txbAnswer.Text = "deux"
        PressEnter(exam.txbAnswer)
        ' Item three has a picture again, so the window comes back.
        Assert.True(window.Visible)
        ' The third item is left unanswered, so the test waits until the countdown ends the exam
        ' and enables the results.
        Assert.True(WaitFor(Function() exam.btnShowResults.Enabled))
        ' Time running out hides the picture of the item that was showing.
        Assert.False(window.Visible)
        Assert.Equal({"un", "deux", "trois"}, exam.myAnswers.Cast(Of Global.PStudy.frmExamST.Answer).Select(Function(answer) answer.expectedAnswer))
        ' The unanswered item gets its expected answer and is marked "not correct". The answer
        ' list uses "OK" and "not correct" rather than the grid's wording.
        Assert.Equal({"OK", "OK", "not correct"}, exam.myAnswers.Cast(Of Global.PStudy.frmExamST.Answer).Select(Function(answer) answer.answerEvaluation))
    End Sub

    <Fact>
    Sub TypedExamTakenAgainInTheSameWindowCountsOnlyTheNewFileAndAnswers()
        Dim folder As String = TempFolder()
        Dim exam = Forms.frmExamST
        exam.Show()
        ' First run: three items, all answered correctly.
        FileAnswers.Enqueue(StudyFile(folder, "first.txt", 6, {"one", "un"}, {"two", "deux"}, {"three", "trois"}))
        exam.btnLoadExamFile.PerformClick()
        SignInAndStart(exam, "60")
        For Each answer As String In {"one", "two", "three"}
            exam.txbAnswer.Text = answer
            PressEnter(exam.txbAnswer)
        Next
        FileAnswers.Enqueue(StudyFile(folder, "second.txt", 6, {"cat", "chat"}, {"dog", "chien"}))
        ' Loading a second file in the same window replaces the three items with two.
        exam.btnLoadExamFile.PerformClick()
        Assert.Equal(2, exam.myItems.Count)
        SignInAndStart(exam, "")
        Assert.False(exam.exRunning) ' no countdown without a number of seconds
        ' A numeric time limit starts the exam on the second file.
        SignInAndStart(exam, "60")
        exam.txbAnswer.Text = "cat"
        PressEnter(exam.txbAnswer)
        exam.txbAnswer.Text = "cow"
        ' "cow" is wrong, so 1 of 2 gives 50 %.
        PressEnter(exam.txbAnswer)
        exam.btnShowResults.PerformClick()
        Assert.Equal("50 %", exam.lblScoreText.Text)
        ' Only the second run's items remain in the answer list; the first run's three answers are
        ' gone.
        Assert.Equal({"cat", "dog"}, exam.myAnswers.Cast(Of Global.PStudy.frmExamST.Answer).Select(Function(answer) answer.expectedAnswer))
    End Sub

    <Fact>
    Sub MultipleChoiceTakesOneTickAndSavesItsReportInTheExamFolder()
        Dim folder As String = TempFolder()
        ' A separate report folder is set, so the report goes there and not beside the exam file.
        Settings.examSaveFilePath = TempFolder()
        Dim exam = Forms.frmExamMC
        exam.Show()
        ' The second field is the question and the others become choices; the empty and blank
        ' fields give no choice.
        FileAnswers.Enqueue(StudyFile(folder, "mc.txt", 6, {"one", "un", "uno", "eins", "", " "}, {"two", "deux", "dos"}))
        exam.btnLoadExamFile.PerformClick()
        SignInAndStart(exam, "60")
        Dim choices = {exam.txbMC1, exam.txbMC2, exam.txbMC3, exam.txbMC4, exam.txbMC5}
        Dim boxes = {exam.ckbDescr1, exam.ckbDescr2, exam.ckbDescr3, exam.ckbDescr4, exam.ckbDescr5}
        ' The texts are compared sorted, so the test relies on no order of the boxes; the two
        ' unused boxes stay hidden.
        Assert.Equal({"eins", "one", "uno"}, choices.Where(Function(choice) choice.Visible).Select(Function(choice) choice.Text).OrderBy(Function(text) text))
        boxes(0).Checked = True
        boxes(1).Checked = True
        exam.btnConfrimSelection.PerformClick()
        ' Confirming with two boxes ticked is not accepted: the counter stays at 0.
        Assert.Equal(0, exam.exCounter)
        ' Ticks the box of "one", then unticks the first and last other visible boxes. With three
        ' choices, that leaves only "one" ticked.
        boxes(Array.FindIndex(choices, Function(choice) choice.Text = "one")).Checked = True
        boxes(Array.FindIndex(choices, Function(choice) choice.Text <> "one" And choice.Visible)).Checked = False
        boxes(Array.FindLastIndex(choices, Function(choice) choice.Text <> "one" And choice.Visible)).Checked = False
        exam.btnConfrimSelection.PerformClick()
        ' "dos" is not the expected "two" for the second item.
        boxes(Array.FindIndex(choices, Function(choice) choice.Text = "dos")).Checked = True
        ' Confirming the last item saves the report without the save button, as the file read next
        ' shows.
        exam.btnConfrimSelection.PerformClick()

        Dim report As String = Path.Combine(Settings.examSaveFilePath, "mc_J_Peeters.txt")
        Assert.True(File.GetAttributes(report).HasFlag(FileAttributes.ReadOnly))
        ' A multiple-choice record holds expected answer, chosen answer, verdict and points.
        Assert.Contains("two" & vbTab & "dos" & vbTab & "not correct" & vbTab & "0", File.ReadAllLines(report))
        exam.btnShowResults.PerformClick()
        ' One of two correct gives 50 %.
        Assert.Equal("50 %", exam.lblScoreText.Text)
        Settings.examSaveFilePath = ""
    End Sub

    <Fact>
    Sub MultipleChoiceTakenAgainCountsOnlyTheNewExamAndFallsBackWhenItsFolderIsGone()
        Dim folder As String = TempFolder()
        Dim started As String = Environment.CurrentDirectory
        ' Moving the working folder to a temp folder keeps the fallback report out of the real
        ' one.
        Environment.CurrentDirectory = TempFolder()
        Directory.CreateDirectory("C:") ' Mono takes the fallback folder C:\ as the folder C: in the current one
        Try
            Settings.examSaveFilePath = TempFolder()
            Dim exam = Forms.frmExamMC
            exam.Show()
            ' Ticks the box showing the given text and confirms it, one item per call.
            Dim pick = Sub(answer As String)
                           Dim choices = {exam.txbMC1, exam.txbMC2, exam.txbMC3, exam.txbMC4, exam.txbMC5}
                           Dim boxes = {exam.ckbDescr1, exam.ckbDescr2, exam.ckbDescr3, exam.ckbDescr4, exam.ckbDescr5}
                           boxes(Array.FindIndex(choices, Function(choice) choice.Text = answer)).Checked = True
                           exam.btnConfrimSelection.PerformClick()
                       End Sub
            FileAnswers.Enqueue(StudyFile(folder, "mc.txt", 6, {"one", "un", "uno"}, {"two", "deux", "dos"}))
            exam.btnLoadExamFile.PerformClick()
            SignInAndStart(exam, "60")
            ' Completes the first exam, which has two items.
            pick("one")
            pick("two")
            FileAnswers.Enqueue(StudyFile(folder, "mc2.txt", 6, {"three", "trois", "tres"}, {"four", "quatre", "cuatro"}, {"five", "cinq", "cinco"}))
            exam.btnLoadExamFile.PerformClick()
            ' The second file's three items replace the first file's two.
            Assert.Equal(3, exam.myItems.Count)
            ' A time limit that is not a number starts no countdown.
            SignInAndStart(exam, "soon")
            Assert.False(exam.exRunning)
            ' A folder that does not exist makes the save fail, so the program reports it and
            ' falls back.
            Settings.examSaveFilePath = Path.Combine(folder, "gone")
            SignInAndStart(exam, "60")
            ' Three and five are right, cuatro is wrong: 2 of 3.
            pick("three")
            pick("cuatro")
            pick("five")
            Assert.Contains("Unable to save results in the destination folder - your results will be saved on you local C: disc", Messages)
            Dim fallback As String() = File.ReadAllLines("C:\mc2_J_Peeters.txt")
            ' Only the second exam's three records follow the heading, so the first exam's answers
            ' are not carried over.
            Assert.Equal({"three" & vbTab & "three" & vbTab & "correct" & vbTab & "1", "four" & vbTab & "cuatro" & vbTab & "not correct" & vbTab & "0", "five" & vbTab & "five" & vbTab & "correct" & vbTab & "1"}, fallback.Skip(8))
            ' 2 / 3 * 100 is 66.67, rounded to 67.
            Assert.EndsWith(" 67 %", fallback(6))
        Finally
            ' Restoring the working folder and the setting keeps later tests from writing into
            ' this test's folders.
            Environment.CurrentDirectory = started
            Settings.examSaveFilePath = ""
        End Try
    End Sub

    <Fact>
    Sub MultipleChoiceHidesThePictureWhenTimeRunsOut()
        Dim exam = Forms.frmExamMC
        exam.Show()
        FileAnswers.Enqueue(StudyFile(TempFolder(), "mc.txt", 6, {"one", "un", "uno", "", "", "", Picture()}, {"two", "deux", "dos"}))
        exam.btnLoadExamFile.PerformClick()
        ' A one-second limit lets the countdown expire while WaitFor pumps messages.
        SignInAndStart(exam, "1")
        Dim window = Application.OpenForms.OfType(Of Global.PStudy.frmPicture).Single()
        ' The first item's picture shows before time runs out.
        Assert.True(window.Visible)
        Assert.True(WaitFor(Function() exam.btnShowResults.Enabled))
        ' When the countdown ends, the picture window is hidden.
        Assert.False(window.Visible)
    End Sub
End Class
