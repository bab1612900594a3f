''' <summary>
''' Checks the main window: opening a study file into its grid and item list, and the from and to
''' range controls. It also checks saving and reading back, each menu entry opening its window, and
''' the language choice applied to windows opened afterwards.
''' </summary>
Public Class MainWindowTests
    Inherits UiTest

    <Fact>
    Sub OpenedStudyFileIsListedRangedAndSavedBack()
        Dim folder As String = TempFolder()
        ' Fields as the program writes them: "abcde" is stored as "ecadb", "abcd" as "dbca".
        Dim made As String = Path.Combine(folder, "made.txt")
        ' Line one has an empty third field, line two a single field, and line three a picture at
        ' index 6 followed by one more field.
        File.WriteAllLines(made, {"ecadb" & vbTab & "dbca" & vbTab & vbTab & "dbca", "dbca", "ecadb" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & Picture() & vbTab & "dbca"})
        Dim main = Forms.frmMain
        main.Show()
        FileAnswers.Enqueue(made)
        main.OpenToolStripMenuItem.PerformClick()

        Assert.Equal(3, main.DataGridView1.Rows.Count)
        Assert.Equal({"abcde", "abcd", "abcd"}, {main.DataGridView1.Rows(0).Cells(1).Value, main.DataGridView1.Rows(0).Cells(2).Value, main.DataGridView1.Rows(0).Cells(3).Value})
        Assert.Equal("abcd", main.DataGridView1.Rows(1).Cells(1).Value)
        ' The picture field becomes an image in grid column 4.
        Assert.IsAssignableFrom(Of Image)(main.DataGridView1.Rows(2).Cells(4).Value)
        ' The field after the picture is kept as the item's instruction.
        Assert.Equal("abcd", CType(main.myItems(2), Global.PStudy.frmMain.Item).instruction)
        ' Ranges are zero-based: three items give 0 to 2.
        Assert.Equal({0, 2}, {main.lowerRange, main.upperRange})
        main.numUpDownFrom.Value = 2
        ' From 2 gives lower index 1.
        Assert.Equal({1, 2}, {main.lowerRange, main.upperRange})
        main.numUpDownTo.Value = 1
        ' Setting To below From pulls the lower bound down too: To 1 gives 0 to 0.
        Assert.Equal({0, 0}, {main.lowerRange, main.upperRange})

        ' The items are captured before saving; reading the saved file back must give equal items.
        Dim listed As Object() = main.myItems.ToArray()
        Dim saved As String = Path.Combine(folder, "saved.txt")
        FileAnswers.Enqueue(saved)
        main.SaveToolStripMenuItem.PerformClick()
        main.readFile(saved)
        Assert.Equal(listed, main.myItems.ToArray())
    End Sub

    <Fact>
    Sub MenuOpensEachWindow()
        Dim main = Forms.frmMain
        main.Show()
        Dim windows As New Dictionary(Of ToolStripMenuItem, Func(Of Form)) From {
            {main.DictionaryToolStripMenuItem, Function() Forms.formDict}, {main.CommunityToolStripMenuItem, Function() Forms.frmCom},
            {main.SettingsToolStripMenuItem, Function() Forms.frmSettings}, {main.ExerciseToolStripMenuItem, Function() Forms.frmExerciseST},
            {main.ExamToolStripMenuItem, Function() Forms.frmExamST}, {main.ExamMCToolStripMenuItem, Function() Forms.frmExamMC}}
        For Each entry In windows
            entry.Key.PerformClick()
            ' The menu item's name is the failure message, telling which entry failed.
            Assert.True(entry.Value.Invoke().Visible, entry.Key.Name)
        Next
        ' Opening the dictionary also fills its item list.
        Assert.NotNull(Forms.formDict.myDictItems)
    End Sub

    <Fact>
    Sub ChosenLanguageChangesTheWindowsOpenedAfterwards()
        Dim main = Forms.frmMain
        main.EnglishToolStripMenuItem.PerformClick()
        Forms.frmCom.Show()
        Dim english As String = Forms.frmCom.btnBack.Text
        Forms.frmCom.Close()
        main.FrenchToolStripMenuItem.PerformClick()
        ' French is stored as language 2.
        Assert.Equal(2, Settings.languageSelection)
        Forms.frmCom.Show()
        Assert.NotEqual(english, Forms.frmCom.btnBack.Text)
        ' English is chosen again so later tests see English texts.
        main.EnglishToolStripMenuItem.PerformClick()
    End Sub
End Class
