Public Class DictionaryTests
    Inherits UiTest

    ''' <summary>
    ''' Going through the main menu lets frmMain hand formDict a list when it has none, before any
    ''' file is read.
    ''' </summary>
    Private Function OpenDictionary(fileName As String, Optional plainText As Boolean = False) As Global.PStudy.formDict
        Forms.frmMain.DictionaryToolStripMenuItem.PerformClick()
        Dim dictionary = Forms.formDict
        FileAnswers.Enqueue(fileName)
        Dim entry = If(plainText, dictionary.OpenTextFileToolStripMenuItem, dictionary.OpenToolStripMenuItem)
        entry.PerformClick()
        Return dictionary
    End Function

    <Fact>
    Sub OpensShowsPicturesSavesAndCopiesWords()
        Dim folder As String = TempFolder()
        ' Each row gives description, explanation, group and picture; the second row has no
        ' picture.
        Dim made As String = StudyFile(folder, "dict.txt", 3, {"house", "maison", "home", Picture()}, {"tree", "arbre", "nature", ""})
        Dim dictionary = OpenDictionary(made)
        Assert.Equal(2, dictionary.myDictItems.Count)
        ' Cells 1 to 3 hold the three words and cell 4 the picture image.
        Assert.Equal({"house", "maison", "home"}, {dictionary.DataGridView1.Rows(0).Cells(1).Value, dictionary.DataGridView1.Rows(0).Cells(2).Value, dictionary.DataGridView1.Rows(0).Cells(3).Value})
        Assert.IsAssignableFrom(Of Image)(dictionary.DataGridView1.Rows(0).Cells(4).Value)

        dictionary.DataGridView1.CurrentCell = dictionary.DataGridView1.Rows(1).Cells(2)
        dictionary.DataGridView1.CurrentCell.Value = "un arbre"
        Dim savedAs As String = Path.Combine(folder, "saved.txt")
        FileAnswers.Enqueue(savedAs)
        dictionary.SaveAsToolStripMenuItem.PerformClick()
        Assert.Equal(File.ReadAllLines(made)(0), File.ReadAllLines(savedAs)(0))
        Assert.Equal(File.ReadAllLines(StudyFile(folder, "edited.txt", 3, {"tree", "un arbre", "nature", ""})), File.ReadAllLines(savedAs).Skip(1))

        Dim main = Forms.frmMain
        ' The copy takes the current cell's row, "tree", and appends it at the end of the main
        ' window's myItems.
        dictionary.btnCopyWord.PerformClick()
        Dim copied = CType(main.myItems(main.myItems.Count - 1), Global.PStudy.frmMain.Item)
        Assert.Equal({"tree", "un arbre", "nature"}, {copied.description, copied.explanation, copied.group})
    End Sub

    <Fact>
    Sub PicturesAndLinesAreInsertedAndDeletedPerRow()
        Dim folder As String = TempFolder()
        Dim dictionary = OpenDictionary(StudyFile(folder, "dict.txt", 3, {"house", "maison", "home", ""}))
        Dim png As String = Path.Combine(folder, "house.png")
        File.WriteAllBytes(png, Convert.FromBase64String(Picture()))
        FileAnswers.Enqueue(png)
        dictionary.btnInsertPicture.PerformClick()
        Assert.IsAssignableFrom(Of Image)(dictionary.DataGridView1.Rows(0).Cells(4).Value)
        Assert.NotEqual("", CType(dictionary.myDictItems(0), Global.PStudy.formDict.dictItem).picture)

        dictionary.btnDeletePicture.PerformClick()
        Assert.Null(dictionary.DataGridView1.Rows(0).Cells(4).Value)
        ' Deleting the picture clears both the grid cell and the stored text to "".
        Assert.Equal("", CType(dictionary.myDictItems(0), Global.PStudy.formDict.dictItem).picture)

        ' Deleting on the grid's blank new-row line removes nothing, so one item remains.
        dictionary.DataGridView1.CurrentCell = dictionary.DataGridView1.Rows(1).Cells(1) ' the new-row line
        dictionary.btnDeleteLine.PerformClick()
        Assert.Equal(1, dictionary.myDictItems.Count)
        dictionary.DataGridView1.CurrentCell = dictionary.DataGridView1.Rows(0).Cells(1)
        dictionary.btnDeleteLine.PerformClick()
        Assert.Equal(0, dictionary.myDictItems.Count)
    End Sub

    <Fact>
    Sub ExamFileIsRefusedAndLeftAloneByTheDictionaryAndLoadedByTheExam()
        Dim folder As String = TempFolder()
        Dim png As String = Picture()
        Dim dictionary = OpenDictionary(StudyFile(folder, "dict.txt", 3, {"house", "maison", "home", png}, {"tree", "arbre", "nature", ""}))
        Dim examFile As String = Path.Combine(folder, "exam.txt")
        FileAnswers.Enqueue(examFile)
        ' The exam file is read back byte for byte below to prove the dictionary never rewrites
        ' it.
        dictionary.SaveAsExamFileToolStripMenuItem.PerformClick()
        Dim written As Byte() = File.ReadAllBytes(examFile)

        dictionary.CloseToolStripMenuItem.PerformClick()
        For Each entry In {dictionary.OpenToolStripMenuItem, dictionary.OpenTextFileToolStripMenuItem}
            FileAnswers.Enqueue(examFile)
            entry.PerformClick()
            ' Both open entries refuse the exam file, leave the list empty and let a following
            ' Save leave the file unchanged.
            Assert.Contains("THIS IS AN EXAMINATION FILE AND CAN NOT BE OPENED", Messages)
            Assert.Equal(0, dictionary.myDictItems.Count)
            dictionary.SaveToolStripMenuItem.PerformClick()
            Assert.Equal(written, File.ReadAllBytes(examFile))
        Next
        Using exam As New Global.PStudy.frmExamST
            exam.readFile(examFile)
            Dim house = CType(exam.myItems(0), Global.PStudy.frmExamST.Item)
            ' The exam window reads the file into its own Item layout: chronology and both choices
            ' come back empty, while group and the picture text are kept.
            Assert.Equal({"house", "maison", "", "home", "", "", png}, {house.description, house.explanation, house.chronology, house.group, house.multiplechoice1, house.multiplechoice2, house.picture})
            Assert.Equal("nature", CType(exam.myItems(1), Global.PStudy.frmExamST.Item).group)
        End Using
    End Sub

    <Fact>
    Sub OldPlainTextFileOpensAndIsSavedObfuscated()
        Dim folder As String = TempFolder()
        Dim plain As String = Path.Combine(folder, "old.txt")
        ' Lines have fewer fields than a full row; the second line has no group.
        File.WriteAllLines(plain, {"house" & vbTab & "maison" & vbTab & "home", "tree" & vbTab & "arbre"})
        Dim dictionary = OpenDictionary(plain, plainText:=True)
        Assert.Equal({"house", "tree"}, dictionary.DataGridView1.Rows.Cast(Of DataGridViewRow).Take(2).Select(Function(row) row.Cells(1).Value))
        dictionary.SaveToolStripMenuItem.PerformClick()
        Assert.Equal(File.ReadAllLines(StudyFile(folder, "expected.txt", 3, {"house", "maison", "home", ""}, {"tree", "arbre", "", ""})), File.ReadAllLines(plain))
    End Sub
End Class
