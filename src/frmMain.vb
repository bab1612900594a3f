Imports System.IO
''' <summary>
''' The main window: holds the study list that the exercise works on and opens the other windows.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' One line of a study file, in file column order. picture holds base64 text, or "" for none.
    ''' </summary>
    Structure Item
        Dim description As String
        Dim explanation As String
        Dim chronology As String
        Dim group As String
        Dim multiplechoice1 As String
        Dim multiplechoice2 As String
        Dim picture As String
        Dim instruction As String
    End Structure

    Public fileName As String = ""
    Public myItems As New ArrayList
    Public lowerRange As Integer = 0
    Public upperRange As Integer = 0
    Dim iconSize As New Size(130, 22) 'image size in the grid
    Private sObs As New stringObfuscate

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If ofd.ShowDialog() = DialogResult.OK Then
            fileName = ofd.FileName
            readFile(fileName)
            renewGrid()
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Text Files (*.txt)|*.txt"
        sfd.FileName = fileName
        If sfd.ShowDialog() = DialogResult.OK Then
            fileName = sfd.FileName
            writeFile(fileName)
            Me.Text = "PSTUDY - " & fileName
        End If
    End Sub

    ''' <summary>
    ''' Replaces myItems with the lines of filename: up to eight tab-separated fields in Item order,
    ''' every one but the picture obfuscated. Missing trailing fields become "".
    ''' </summary>
    Public Sub readFile(filename As String)
        myItems.Clear()
        For Each line As String In File.ReadAllLines(filename)
            Dim lineArray() As String = Split(line, vbTab)
            Dim fields(7) As String
            For i As Integer = 0 To 7
                If i < lineArray.Length Then fields(i) = lineArray(i) Else fields(i) = ""
            Next
            addDictItem(sObs.UnObfuscateString(fields(0)), sObs.UnObfuscateString(fields(1)), sObs.UnObfuscateString(fields(2)), sObs.UnObfuscateString(fields(3)), sObs.UnObfuscateString(fields(4)), sObs.UnObfuscateString(fields(5)), fields(6), sObs.UnObfuscateString(fields(7)))
        Next
        Me.Text = "PSTUDY - " & filename
    End Sub

    ''' <summary>
    ''' Writes myItems in the layout readFile reads; a field left Nothing is written as "".
    ''' </summary>
    Sub writeFile(filename As String)
        Dim objWriter As New StreamWriter(filename)
        Dim obfuscate = Function(field As String) sObs.ObfuscateString(If(field, ""))
        For Each item As Item In myItems
            objWriter.WriteLine(obfuscate(item.description) & vbTab & obfuscate(item.explanation) & vbTab & obfuscate(item.chronology) & vbTab & obfuscate(item.group) & vbTab &
                obfuscate(item.multiplechoice1) & vbTab & obfuscate(item.multiplechoice2) & vbTab & item.picture & vbTab & obfuscate(item.instruction))
        Next
        objWriter.Close()
    End Sub

    Public Sub addDictItem(newDesc As String, newExpl As String, newChro As String, newGrou As String, newMul1 As String, newMul2 As String, newPicture As String, newInstr As String)
        Dim newItem As Item
        newItem.description = newDesc
        newItem.explanation = newExpl
        newItem.chronology = newChro
        newItem.group = newGrou
        newItem.multiplechoice1 = newMul1
        newItem.multiplechoice2 = newMul2
        newItem.picture = newPicture
        newItem.instruction = newInstr
        myItems.Add(newItem)
    End Sub

    ''' <summary>
    ''' Shows myItems in the grid and sets the range selectors to the whole list.
    ''' </summary>
    Public Sub renewGrid()
        DataGridView1.Rows.Clear()
        For i As Integer = 0 To myItems.Count - 1
            Dim item As Item = CType(myItems(i), Item)
            Dim picture As Image = Nothing
            If item.picture <> "" Then picture = formDict.ResizeImage(textToImage(item.picture), iconSize)
            DataGridView1.Rows.Add(i + 1, item.description, item.explanation, item.group, picture)
        Next
        numUpDownFrom.Maximum = myItems.Count
        numUpDownTo.Maximum = myItems.Count
        If myItems.Count > 0 Then
            numUpDownFrom.Minimum = 1
            numUpDownTo.Minimum = 1
            numUpDownFrom.Value = 1
            numUpDownTo.Value = myItems.Count
        End If
    End Sub

    Public Function textToImage(ByVal base64Code As String) As Image
        Return formDict.textToImage(base64Code)
    End Function

    ''' <summary>
    ''' The selectors count from 1 and the range fields from 0, both ends included: From 3 To 7 gives
    ''' lowerRange 2 and upperRange 6. From never passes To.
    ''' </summary>
    Private Sub numUpDown_ValueChanged(sender As Object, e As EventArgs) Handles numUpDownFrom.ValueChanged, numUpDownTo.ValueChanged
        If sender Is numUpDownFrom AndAlso numUpDownFrom.Value > numUpDownTo.Value Then numUpDownTo.Value = numUpDownFrom.Value
        If sender Is numUpDownTo AndAlso numUpDownTo.Value < numUpDownFrom.Value Then numUpDownFrom.Value = numUpDownTo.Value
        lowerRange = numUpDownFrom.Value - 1
        upperRange = numUpDownTo.Value - 1
    End Sub

    Private Sub DictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DictionaryToolStripMenuItem.Click
        ' formDict works on the list it is handed; a new dictionary window gets a new list.
        If formDict.myDictItems Is Nothing Then formDict.myDictItems = New ArrayList
        formDict.Show()
    End Sub

    Private Sub CommunityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CommunityToolStripMenuItem.Click
        frmCom.Show()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        frmSettings.Show()
    End Sub

    Private Sub ExerciseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExerciseToolStripMenuItem.Click
        frmExerciseST.Show()
    End Sub

    Private Sub ExamToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExamToolStripMenuItem.Click
        frmExamST.Show()
    End Sub

    Private Sub ExamMCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExamMCToolStripMenuItem.Click
        frmExamMC.Show()
    End Sub

    ''' <summary>
    ''' The windows read the setting when they load: 1 English, 2 French, 3 German, 4 Dutch, 5 Spanish.
    ''' </summary>
    Private Sub LanguageItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click, FrenchToolStripMenuItem.Click, GermanToolStripMenuItem.Click, DutchToolStripMenuItem.Click, SpanishToolStripMenuItem.Click
        My.Settings.languageSelection = LanguageToolStripMenuItem.DropDownItems.IndexOf(sender) + 1
    End Sub
End Class
