''' <summary>
''' Runs the exercise window over three items that the main window reads first, answering through
''' the Enter key. OpenExercise reads the study file into the main window and refreshes its grid
''' before showing the exercise, which then asks those items. The tests cover counting, corrections,
''' repeating mistakes and random order in explanation mode. They also cover an answer taken from a
''' standard-input line when speech is switched on.
''' </summary>
Public Class ExerciseTests
    Inherits UiTest

    Private Function OpenExercise() As Global.PStudy.frmExerciseST
        Dim main = Forms.frmMain
        main.readFile(StudyFile(TempFolder(), "study.txt", 6, {"one", "un"}, {"two", "deux"}, {"three", "trois"}))
        main.renewGrid()
        Forms.frmExerciseST.Show()
        Return Forms.frmExerciseST
    End Function

    Private Sub Answer(exercise As Global.PStudy.frmExerciseST, text As String)
        exercise.txbAnswer.Text = text
        PressEnter(exercise.txbAnswer)
    End Sub

    <Fact>
    Sub RunCountsAnswersShowsCorrectionsAndRepeatsMistakes()
        Dim exercise = OpenExercise()
        exercise.btnStart.PerformClick()
        ' By default the second field is shown and the first is expected.
        Assert.Equal("un", exercise.txbGiveWordValue.Text)
        Answer(exercise, " one ")
        Assert.Equal("", exercise.txbAnswer.Text) ' Enter leaves nothing in the next item's box
        ' A wrong answer shows the expected one and keeps the prompt in place.
        Answer(exercise, "tow")
        Assert.True(exercise.txtBoxExpected.Visible)
        Assert.Equal("two", exercise.txtBoxExpected.Text)
        Assert.Equal("deux", exercise.txbGiveWordValue.Text) ' the correction stays until Enter
        ' This Enter only clears the correction and moves on. It counts as no answer, since the
        ' totals below are 2 right and 1 wrong.
        PressEnter(exercise.txbAnswer)
        Answer(exercise, "three")
        Assert.Equal({2, 1}, {exercise.correctAnswValue, exercise.wrongAnswValue})
        ' After the last item the run ends and the answer box is hidden.
        Assert.True(exercise.mainExEnd)
        Assert.False(exercise.txbAnswer.Visible)

        exercise.btnRepeatMistakes.PerformClick()
        ' Only the one wrong item is asked again.
        Assert.Equal("deux", exercise.txbGiveWordValue.Text)
        Answer(exercise, "two")
        ' Answering it right empties the list of mistakes.
        Assert.Equal(0, exercise.wrongAnswList.Count)
        Assert.True(exercise.repeatMistakesEnd)

        exercise.btnReset.PerformClick()
        Assert.False(exercise.exRunning)
        Assert.True(exercise.btnStart.Enabled)
    End Sub

    <Fact>
    Sub RandomOrderInExplanationModeAsksEachItemOnce()
        Dim exercise = OpenExercise()
        exercise.RandomToolStripMenuItem.PerformClick()
        exercise.ExplanationToolStripMenuItem.PerformClick()
        exercise.btnStart.PerformClick()
        Dim asked As New List(Of String)
        Dim translations As New Dictionary(Of String, String) From {{"one", "un"}, {"two", "deux"}, {"three", "trois"}}
        ' The answer box is hidden when the run ends, which stops the loop whatever order the
        ' items come in.
        While exercise.txbAnswer.Visible
            asked.Add(exercise.txbGiveWordValue.Text)
            Answer(exercise, translations(exercise.txbGiveWordValue.Text))
        End While
        ' Sorted, so each word must appear exactly once whatever the random order.
        Assert.Equal({"one", "three", "two"}, asked.OrderBy(Function(word) word))
        Assert.Equal(3, exercise.correctAnswValue)
    End Sub

    <Fact>
    Sub SpokenLineNamingTheDescriptionBecomesTheAnswer()
        ' One line is supplied as standard input before the window opens; its upper-case text ends
        ' up in the box as the lower-case answer "one".
        Console.SetIn(New StringReader("ONE" & vbLf))
        Dim exercise = OpenExercise()
        exercise.ToolStripBtnSpeech.PerformClick()
        exercise.btnStart.PerformClick()
        ' The answer arrives while the message loop runs, so the test waits for it.
        Assert.True(WaitFor(Function() exercise.txbAnswer.Text = "one"))
        PressEnter(exercise.txbAnswer)
        Assert.Equal(1, exercise.correctAnswValue)
    End Sub
End Class
