Public Class DictionaryTests
    Inherits UiTest

    Private Function OpenDictionary(fileName As String) As Global.PStudy.formDict
        Forms.frmMain.DictionaryToolStripMenuItem.PerformClick()
        Dim dictionary = Forms.formDict
        FileAnswers.Enqueue(fileName)
        dictionary.OpenToolStripMenuItem.PerformClick()
        Return dictionary
    End Function

    <Fact>
    Sub OpensShowsPicturesSavesAndCopiesWords()
        Dim folder As String = TempFolder()
        Dim made As String = StudyFile(folder, "dict.txt", 3, {"house", "maison", "home", Picture()}, {"tree", "arbre", "nature", ""})
        Dim dictionary = OpenDictionary(made)
        Assert.Equal(2, dictionary.myDictItems.Count)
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
        dictionary.btnCopyWord.PerformClick()
        Dim copied = CType(main.myItems(main.myItems.Count - 1), Global.PStudy.frmMain.Item)
        Assert.Equal({"tree", "un arbre", "nature"}, {copied.description, copied.explanation, copied.group})
    End Sub

    <Fact>
    Sub PicturesAreInsertedAndDeletedPerRow()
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
        Assert.Equal("", CType(dictionary.myDictItems(0), Global.PStudy.formDict.dictItem).picture)
    End Sub

    <Fact>
    Sub ExamFileIsRefusedByTheDictionaryAndLoadedByTheExam()
        Dim folder As String = TempFolder()
        Dim dictionary = OpenDictionary(StudyFile(folder, "dict.txt", 3, {"house", "maison", "home", ""}))
        Dim examFile As String = Path.Combine(folder, "exam.txt")
        FileAnswers.Enqueue(examFile)
        dictionary.SaveAsExamFileToolStripMenuItem.PerformClick()

        dictionary.CloseToolStripMenuItem.PerformClick()
        FileAnswers.Enqueue(examFile)
        dictionary.OpenToolStripMenuItem.PerformClick()
        Assert.Contains("THIS IS AN EXAMINATION FILE AND CAN NOT BE OPENED", Messages)
        Assert.Equal(0, dictionary.myDictItems.Count)
        Using exam As New Global.PStudy.frmExamST
            exam.readFile(examFile)
            Assert.Equal("house", CType(exam.myItems.Cast(Of Object).Single(), Global.PStudy.frmExamST.Item).description)
        End Using
    End Sub
End Class
