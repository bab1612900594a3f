' Edits a dictionary of entries kept in myDictItems, an ArrayList of dictItem structures, and
' mirrors that list row for row in DataGridView1. Files are tab-separated text with one entry per
' line: description, explanation, group, then a picture stored as base64 text. Opening a file
' reads its lines into myDictItems, and renewGrid then rebuilds the grid from the list. Edits
' typed into the grid flow back into the list through CellValueChanged, and Save writes the list
' out again. dictRenewGridBool is the shared flag that tells CellValueChanged to ignore cell
' changes made by the code itself, so it is raised around every programmatic cell write.
Imports System.IO
Public Class formDict
    ''' <summary>
    ''' One entry. picture holds the base64 text of the full-size image, or is empty when the entry
    ''' has no picture.
    ''' </summary>
    Structure dictItem
        Dim description, explanation, group, picture As String
    End Structure

    ''' <summary>
    ''' Path that Save writes to. While it is empty, Save and Close do nothing.
    ''' </summary>
    Public dictFileName As String
    ''' <summary>
    ''' Kept as a field so that Close can reach the stream opened by the last read.
    ''' </summary>
    Dim dictFileStream As FileStream
    Dim dictObjReader As StreamReader
    Dim dictObjWriter As StreamWriter
    ''' <summary>
    ''' Taken at load from Column1's width and the row template height. Each thumbnail is scaled to
    ''' fit inside this box.
    ''' </summary>
    Dim dictIconSize As Size 'image size in datagridview
    ''' <summary>
    ''' renewGrid stores the scroll position and current cell here before rebuilding the grid, then
    ''' puts them back afterwards.
    ''' </summary>
    Public dictFirstRowToDisplay, dictCurrentRow, dictCurrentColumn As Integer
    ''' <summary>
    ''' While True, CellValueChanged ignores changes, so values written by the code are not copied
    ''' back into myDictItems.
    ''' </summary>
    Public dictRenewGridBool As Boolean
    Public dictFileLoaded As Boolean
    Public dictCloseFile As Boolean
    ''' <summary>
    ''' Set by readFile and readtextFile when the marker line is found, and reset to False at the
    ''' end of each read.
    ''' </summary>
    Public examfile As Boolean
    ''' <summary>
    ''' Item i is shown in grid row i with the number i + 1. The list must already exist before Open
    ''' is used, because Open calls Clear on it.
    ''' </summary>
    Public myDictItems As ArrayList
    Private sObs As New stringObfuscate
    ''' <summary>
    ''' Several methods declare a local exItem that hides this field.
    ''' </summary>
    Public exItem As formDict.dictItem


    Private Sub formDict_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run first: dictIconSize is needed before any row with a picture is drawn.
        setImagesAndTexts()
        ' Mono's grid starts without a current cell, and renewGrid needs one.
        DataGridView1.CurrentCell = DataGridView1(0, 0)
        Me.CenterToScreen()
        Call setTextLanguage()
        dictRenewGridBool = False
        Me.Text = "PSTUDY DICTIONARY"
    End Sub

    Private Sub setImagesAndTexts()
        ' Example: a 60-wide column and 40-high rows give a 60x40 box, so a 300x200 picture is
        ' scaled by min(60/300, 40/200) = 0.2 to 60x40.
        dictIconSize = New Size(Column1.Width, DataGridView1.RowTemplate.Height)
        ' Save and Close stay disabled until a file has been read or saved under a name.
        SaveToolStripMenuItem.Enabled = False
        CloseToolStripMenuItem.Enabled = False
    End Sub

    Sub setTextLanguage()
        Select Case My.Settings.languageSelection
            Case 1 'english
                DictToolStripMenuItem.Text = sObs.UnObfuscateString("yaotirnicD")
                OpenToolStripMenuItem.Text = sObs.UnObfuscateString("npeO")
                SaveToolStripMenuItem.Text = sObs.UnObfuscateString("eavS")
                SaveAsToolStripMenuItem.Text = sObs.UnObfuscateString("s vSAea")
                CloseToolStripMenuItem.Text = sObs.UnObfuscateString("eoCsl")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("niprsDotice")
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("niaapEotnlx")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("poGur")
                btnCopyWord.Text = sObs.UnObfuscateString("do pCrWyo")
                btnInsLine.Text = sObs.UnObfuscateString("ei rsInLten")
                btnDeleteLine.Text = sObs.UnObfuscateString("ei tlDnLeee")
                btnInsertPicture.Text = "Insert Picture"
                btnDeletePicture.Text = "Delete Picture"
            Case 2 'french
                DictToolStripMenuItem.Text = sObs.UnObfuscateString("einotiranicD")
                OpenToolStripMenuItem.Text = sObs.UnObfuscateString("rruivO")
                SaveToolStripMenuItem.Text = sObs.UnObfuscateString("rdaeuSergva")
                SaveAsToolStripMenuItem.Text = sObs.UnObfuscateString("so ergvauSrdaeuS")
                CloseToolStripMenuItem.Text = sObs.UnObfuscateString("rmeerF")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("ebrN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("niprsDotice")
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("niaipEotclx")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("eurpoG")
                btnCopyWord.Text = sObs.UnObfuscateString("tMrioo epC")
                btnInsLine.Text = sObs.UnObfuscateString("egLrrsIni eén")
                btnDeleteLine.Text = sObs.UnObfuscateString("egLrmrpSni eipu")
                btnInsertPicture.Text = "Ajouter Image"
                btnDeletePicture.Text = "Supprimer Image"
            Case 3 'german
                DictToolStripMenuItem.Text = sObs.UnObfuscateString("hurtöcberW")
                OpenToolStripMenuItem.Text = sObs.UnObfuscateString("nnfefÖ")
                SaveToolStripMenuItem.Text = sObs.UnObfuscateString("neceSrhip")
                SaveAsToolStripMenuItem.Text = sObs.UnObfuscateString("rtUneceSen rhip")
                CloseToolStripMenuItem.Text = sObs.UnObfuscateString("nselcbesihsA")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("guircenbehsB")
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("guäkEnrlr")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("eprpuG")
                btnCopyWord.Text = sObs.UnObfuscateString("nrio rWeepKto")
                btnInsLine.Text = sObs.UnObfuscateString("ngfi leeünEeiZ")
                btnDeleteLine.Text = sObs.UnObfuscateString("nhsLeiZecö le")
                btnInsertPicture.Text = "Bild hinzufügen"
                btnDeletePicture.Text = "Bild entfernen"
            Case 4 'dutch
                DictToolStripMenuItem.Text = sObs.UnObfuscateString("kondoWebero")
                OpenToolStripMenuItem.Text = sObs.UnObfuscateString("npeO")
                SaveToolStripMenuItem.Text = sObs.UnObfuscateString("nasOalp")
                SaveAsToolStripMenuItem.Text = sObs.UnObfuscateString("sAnasOl alp")
                CloseToolStripMenuItem.Text = sObs.UnObfuscateString("ntuSeil")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("gijrcmnvihsO")
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("giakenrlrV")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("poGer")
                btnCopyWord.Text = sObs.UnObfuscateString("nrio roeëpKdoW")
                btnInsLine.Text = sObs.UnObfuscateString("ngonsu eeeevesTlgR")
                btnDeleteLine.Text = sObs.UnObfuscateString("nrdirVlgReejwe ee")
                btnInsertPicture.Text = "Foto toevoegen"
                btnDeletePicture.Text = "Foto verwijderen"
            Case 5 'spanish
                DictToolStripMenuItem.Text = sObs.UnObfuscateString("ornicDiaoci")
                OpenToolStripMenuItem.Text = sObs.UnObfuscateString("rrAib")
                SaveToolStripMenuItem.Text = sObs.UnObfuscateString("rdaGaru")
                SaveAsToolStripMenuItem.Text = sObs.UnObfuscateString("oo arumCrdaG")
                CloseToolStripMenuItem.Text = sObs.UnObfuscateString("rrearC")
                DataGridView1.Columns(0).HeaderText = sObs.UnObfuscateString("rN")
                DataGridView1.Columns(1).HeaderText = sObs.UnObfuscateString("niprsDócice")
                DataGridView1.Columns(2).HeaderText = sObs.UnObfuscateString("niaipEócclx")
                DataGridView1.Columns(3).HeaderText = sObs.UnObfuscateString("euGpr")
                btnCopyWord.Text = sObs.UnObfuscateString("ablPrioraa apC")
                btnInsLine.Text = sObs.UnObfuscateString("anLersIeí ten")
                btnDeleteLine.Text = sObs.UnObfuscateString("anLrnmleí aiiE")
                btnInsertPicture.Text = "Añadir imagen"
                btnDeletePicture.Text = "Eliminar la imagen"
        End Select
    End Sub


    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        ' OpenDictFile returns an empty string when no file was chosen, and in that case the
        ' current list is kept as it is.
        dictFileName = OpenDictFile()
        If dictFileName <> "" Then
            frmDownl.Show() 'keep application refreshed during loading of a file
            Try
                ' The list and grid are cleared before reading. If readFile throws partway
                ' through, the list keeps the entries read so far, but the grid stays empty
                ' because renewGrid is skipped.
                myDictItems.Clear()
                clrDataGrid()
                readFile(dictFileName)
                renewGrid()
                ' connected is set to True on both the success path and the error path.
                frmDownl.connected = True
            Catch ex As Exception
                MsgBox("an error has occurred" & System.Environment.NewLine & ex.ToString)
                frmDownl.connected = True 'stop waiting
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as Open, but without the frmDownl window and without exception handling. The
    ''' fields are read exactly as they appear in the file.
    ''' </summary>
    Private Sub OpenTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenTextFileToolStripMenuItem.Click
        dictFileName = OpenDictFile()
        If dictFileName <> "" Then
            myDictItems.Clear()
            clrDataGrid()
            readtextFile(dictFileName)
            renewGrid()
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when the dialog is cancelled, because FileName then stays empty.
    ''' </summary>
    Function OpenDictFile() As String ' opens a file from a dicitonary
        Dim openfilename As String = ""
        Dim openFileObject = New OpenFileDialog()
        openFileObject.Filter = "Text Files (*.txt)|*.txt"
        openFileObject.FilterIndex = 2
        openFileObject.InitialDirectory = "c:\"
        openFileObject.ShowDialog()
        If openFileObject.FileName <> "" Then
            openfilename = openFileObject.FileName
        Else 'filename was empty
        End If
        Return openfilename
    End Function

    ''' <summary>
    ''' The first line is read on its own so it can be checked for the exam marker. If it is not the
    ''' marker, it is parsed the same way as every later line.
    ''' </summary>
    Sub readFile(filename As String)
        dictFileStream = New FileStream(filename, FileMode.Open, FileAccess.ReadWrite)
        dictObjReader = New StreamReader(dictFileStream)

        ' Holds indices 0 to 4. A line with more than five tab-separated fields overflows this
        ' array and throws. A fifth field is accepted but ignored.
        Dim lineWords(4) As String
        ' Peek returns -1 at the end of the stream. An empty file therefore adds no entries, but
        ' it is still closed and still enables the menus.
        If dictObjReader.Peek() <> -1 Then 'the file contains text
            Dim lineArray() As String = Split(dictObjReader.ReadLine, vbTab) 'split the line in to words
            'check if it is an exam file
            If lineArray(0) = "PSTUDYEXAMFILE" Then
                MsgBox("THIS IS AN EXAMINATION FILE AND CAN NOT BE OPENED")
                examfile = True
                Me.dictFileName = "" ' so Save leaves the refused file as it was
            Else

                ' Copies as many fields as the line has. The next loop blanks the rest up to index
                ' 3. Example: "a<TAB>b" gives lineWords = a, b, "", "". Because slots 0 to 3 are
                ' always rewritten, nothing from the previous line survives in them.
                For i = 0 To lineArray.Count - 1
                    lineWords(i) = lineArray(i)
                Next
                For i = lineArray.Count To 3
                    lineWords(i) = ""
                Next
                Call addDictItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), lineWords(3))
            End If

        End If
        ' For a refused exam file, no further lines are read and the title is left unchanged.
        If Not examfile Then
            Do While dictObjReader.Peek() <> -1
                Dim lineArray() As String = Split(dictObjReader.ReadLine, vbTab) 'split the line in to words
                For i = 0 To lineArray.Count - 1 'can not be assigned directly, exception out of bounds
                    lineWords(i) = lineArray(i)
                Next
                For i = lineArray.Count To 3 'fill the remaining
                    lineWords(i) = ""
                Next
                Call addDictItemMyList(sObs.UnObfuscateString(lineWords(0)), sObs.UnObfuscateString(lineWords(1)), sObs.UnObfuscateString(lineWords(2)), lineWords(3))
            Loop
            Me.Text = "PSTUDY - " & filename
        End If
        ' A refused exam file is closed too, so that the exam windows can open it.
        dictObjReader.Close() ' Close the file.
        ' Cleared so that the next read starts without the refusal state.
        examfile = False
        CloseToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        ' Does nothing when no file name is set. This includes after an exam file was refused,
        ' because readFile clears the name in that case.
        If dictFileName <> "" Then
            Call writeFile(dictFileName)
            ' Rebuilds the grid from the list after writing, keeping the current cell and scroll
            ' position.
            Call renewGrid()
        End If
    End Sub

    Sub writeFile(dictFilename As String)
        Dim item As New dictItem
        ' This StreamWriter constructor overwrites any existing file at that path.
        dictObjWriter = New StreamWriter(dictFilename)
        For i As Integer = 0 To myDictItems.Count - 1
            item = CType(myDictItems(i), formDict.dictItem)
            If item.description <> "" Then
            Else
                item.description = ""
            End If
            If item.explanation <> "" Then
            Else
                item.explanation = ""
            End If
            If item.group <> "" Then
            Else
                item.group = ""
            End If
            If item.picture <> "" Then
            Else
                item.picture = ""
            End If
            Dim line As String = sObs.ObfuscateString(item.description) & vbTab & sObs.ObfuscateString(item.explanation) & vbTab & sObs.ObfuscateString(item.group) & vbTab & item.picture
            dictObjWriter.WriteLine(line)
        Next
        dictObjWriter.Close()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        ' saveFile falls back to the current dictFileName when no name is returned. So a cancelled
        ' dialog with a file already open writes that same file again.
        dictFileName = saveFile()
        If dictFileName <> "" Then
            Call writeFile(dictFileName)
            Call renewGrid()
            Me.Text = "PSTUDY - " & dictFileName
            SaveToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            CloseToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts with the current file name filled in.
    ''' </summary>
    Private Function saveFile() As String
        Dim newFilename As String = ""

        'Create a new SaveFileDialog
        Dim saveFileObject As New SaveFileDialog()

        'Set filter options
        saveFileObject.Filter = "Text Files (*.txt)|*.txt"

        saveFileObject.FilterIndex = 1

        'Set intial directory
        saveFileObject.InitialDirectory = "c:\"

        'Create a filename
        saveFileObject.FileName = dictFileName

        'show the filename in the dialog
        saveFileObject.ShowDialog()
        'check whether file name is filled in
        If saveFileObject.FileName <> "" Then
            newFilename = saveFileObject.FileName
        Else 'savefile name was empty
        End If
        ' An empty result is replaced by the existing name. The result is therefore empty only if
        ' dictFileName was also empty.
        If newFilename = "" Then
            newFilename = dictFileName
        End If
        Return newFilename
    End Function

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        ' Nothing happens unless a file name is set. Save As stays enabled, so the cleared list
        ' can still be written under a new name.
        If dictFileName <> "" Then
            myDictItems.Clear()
            Call clrDataGrid()
            Me.Text = "PSTUDY"
            SaveToolStripMenuItem.Enabled = False
            CloseToolStripMenuItem.Enabled = False
            ' Closing the reader after each read has already closed this stream. The Try also
            ' absorbs the exception thrown when no stream was ever created.
            Try
                dictFileStream.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Appends to the end of the list. Callers that need a different position move the entries
    ''' afterwards.
    ''' </summary>
    Private Sub addDictItemMyList(newDesc As String, newExpl As String, newGrou As String, newPicture As String)
        Dim newDictItem As New dictItem
        newDictItem.description = newDesc
        newDictItem.explanation = newExpl
        newDictItem.group = newGrou
        newDictItem.picture = newPicture
        myDictItems.Add(newDictItem)
    End Sub

    ''' <summary>
    ''' Replaces the whole structure at row. A dictItem taken out of the ArrayList is an unboxed
    ''' copy, so changing that copy would not change the list.
    ''' </summary>
    Private Sub changeItemMyList(newDes As String, newExp As String, newGr As String, newPicture As String, row As Integer)
        Dim newDictItem As New dictItem
        newDictItem.description = newDes
        newDictItem.explanation = newExp
        newDictItem.group = newGr
        newDictItem.picture = newPicture
        myDictItems.Item(row) = newDictItem
    End Sub


    ''' <summary>
    ''' Needs DataGridView1 to have a current cell, which is why the load handler sets one. The
    ''' saved row and column must still exist after the rebuild for the last line to succeed.
    ''' </summary>
    Public Sub renewGrid()
        dictCurrentRow = DataGridView1.CurrentCell.RowIndex 'current row
        dictCurrentColumn = DataGridView1.CurrentCell.ColumnIndex 'current column
        ' Raised for the whole rebuild so that filling cells does not write back into myDictItems.
        dictRenewGridBool = True
        dictFirstRowToDisplay = DataGridView1.FirstDisplayedScrollingRowIndex
        Call clrDataGrid()
        Call fillDataGrid()
        DataGridView1.FirstDisplayedScrollingRowIndex = dictFirstRowToDisplay
        dictRenewGridBool = False 'make row and cell selected the same as before
        DataGridView1.CurrentCell = DataGridView1.Item(dictCurrentColumn, dictCurrentRow)
    End Sub

    ''' <summary>
    ''' Removes every row except the last one, which is the grid's new-row line. It always removes
    ''' the second-to-last row. Example: 4 rows (3 entries plus the new-row line) removes index 2,
    ''' then 1, then 0.
    ''' </summary>
    Sub clrDataGrid()
        While DataGridView1.Rows.Count > 1
            DataGridView1.Rows.RemoveAt(DataGridView1.Rows.Count - 2)
        End While
    End Sub

    ''' <summary>
    ''' Expects the grid to be empty apart from the new-row line, so that Rows.Add puts entry i at
    ''' row i.
    ''' </summary>
    Sub fillDataGrid() ' fill all in
        Dim item As New dictItem
        For i As Integer = 0 To myDictItems.Count - 1
            addItemGrid(CType(myDictItems(i), formDict.dictItem), i)
        Next
    End Sub

    Private Sub addItemGrid(ByVal newItem As formDict.dictItem, ByVal row As Integer)
        ' Set by this method and cleared at its end. Callers such as renewGrid raise the flag
        ' again when they need it to stay up.
        dictRenewGridBool = True 'prevent event (cell value change)
        DataGridView1.Rows.Add()
        ' Column 0 shows a 1-based number. Example: list index 0 appears as 1.
        DataGridView1.Rows(row).Cells(0).Value = row + 1
        DataGridView1.Rows(row).Cells(1).Value = newItem.description
        DataGridView1.Rows(row).Cells(2).Value = newItem.explanation
        DataGridView1.Rows(row).Cells(3).Value = newItem.group
        ' In Visual Basic an empty string compares equal to Nothing, so entries with an empty
        ' picture get no thumbnail.
        If newItem.picture <> Nothing Then
            DataGridView1.Rows(row).Cells(4).Value = ResizeImage(textToImage(newItem.picture), dictIconSize)
        End If
        dictRenewGridBool = False
    End Sub

    ''' <summary>
    ''' Decodes the base64 text back into bytes and builds an image from them. Text that is not
    ''' valid base64 throws a FormatException.
    ''' </summary>
    Shared Function textToImage(ByVal base64Code As String) As Image 'convert a text picture into an image
        Dim bytes As Byte() = Convert.FromBase64String(base64Code)
        ' The stream is left open because an image loaded with Image.FromStream needs its stream
        ' for the image's whole lifetime.
        Dim stream As New MemoryStream(bytes, 0, bytes.Length)
        Dim bitmapPicture As Image = Image.FromStream(stream, True)
        Return bitmapPicture
    End Function
    Private Sub CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Changes made while the code itself is filling the grid are skipped here.
        If Not dictRenewGridBool Then 'the grid is not re-arranged
            Dim exItem As New dictItem
            dictCurrentRow = DataGridView1.CurrentCell.RowIndex
            If DataGridView1.Rows.Count > 1 Then 'an item is in it
                ' Typing into the new-row line makes the grid add another new-row line. With 3
                ' entries the count then becomes 5, which is more than 3 + 1, so the typed row is
                ' appended as a new entry with no picture.
                If DataGridView1.Rows.Count > (myDictItems.Count + 1) Then 'a new item is entered
                    Call addDictItemMyList(CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1).Value), CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(2).Value), CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value), "") 'defaults
                Else
                    'change the item in my list
                    exItem = CType(myDictItems(dictCurrentRow), formDict.dictItem)
                    ' For an existing row, all three text cells are copied back and the entry's
                    ' stored picture is kept. The row is taken from CurrentCell, not from the
                    ' event arguments.
                    Call changeItemMyList(CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1).Value), CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(2).Value), CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value), exItem.picture, DataGridView1.CurrentCell.RowIndex) 'defaults
                End If
                ' Mono raises CellValueChanged even for an unchanged value, so the flag stops this
                ' assignment from calling this handler again.
                dictRenewGridBool = True
                DataGridView1.Rows(dictCurrentRow).Cells(0).Value = dictCurrentRow + 1
                dictRenewGridBool = False
            End If
        End If
    End Sub

    Private Sub btnDeleteLine_Click(sender As Object, e As EventArgs) Handles btnDeleteLine.Click
        ' With no rows selected, the current row is used as the range.
        Dim MultipleRows As Integer = DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Dim lowerRow As Integer
        Dim upperRow As Integer
        If MultipleRows > 0 Then
            lowerRow = DataGridView1.SelectedRows(0).Index 'original
            upperRow = DataGridView1.SelectedRows(0).Index 'original
        Else
            lowerRow = DataGridView1.CurrentRow.Index
            upperRow = DataGridView1.CurrentRow.Index
        End If
        ' Finds the lowest and highest selected index. Everything between them is removed,
        ' including rows in between that were not selected. Example: rows 2 and 4 selected removes
        ' 4, 3 and 2.
        For i As Integer = 1 To MultipleRows - 1
            If DataGridView1.SelectedRows(i).Index < lowerRow Then
                'find lowest row
                lowerRow = DataGridView1.SelectedRows(i).Index
            ElseIf DataGridView1.SelectedRows(i).Index > upperRow Then
                upperRow = DataGridView1.SelectedRows(i).Index
            End If
        Next
        ' The new-row line holds no item and cannot be removed.
        If DataGridView1.Rows(upperRow).IsNewRow Then upperRow = upperRow - 1
        ' Removes from the highest index downwards so that lower indices stay valid. Grid and list
        ' are removed in step, so each grid row keeps matching its list entry.
        For i As Integer = 0 To upperRow - lowerRow
            DataGridView1.Rows.RemoveAt(upperRow - i)
            myDictItems.RemoveAt(upperRow - i)
        Next i
        ' Rebuilds the grid so the row numbers in column 0 are renumbered from 1.
        Call renewGrid()
    End Sub

    Private Sub btnInsLine_Click(sender As Object, e As EventArgs) Handles btnInsLine.Click
        Dim MultipleRows As Integer = DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Dim lowerRow As Integer
        Dim upperRow As Integer
        If MultipleRows > 0 Then
            lowerRow = DataGridView1.SelectedRows(0).Index 'original
            upperRow = DataGridView1.SelectedRows(0).Index 'original
        Else
            lowerRow = DataGridView1.CurrentRow.Index
            upperRow = DataGridView1.CurrentRow.Index
        End If
        For i As Integer = 1 To MultipleRows - 1
            If DataGridView1.SelectedRows(i).Index < lowerRow Then
                'find lowest row
                lowerRow = DataGridView1.SelectedRows(i).Index
            ElseIf DataGridView1.SelectedRows(i).Index > upperRow Then
                upperRow = DataGridView1.SelectedRows(i).Index
            End If
        Next
        ' Appends one blank entry for each row in the range from lowerRow to upperRow.
        For i As Integer = 1 To upperRow - lowerRow + 1
            addDictItemMyList("", "", "", "")
        Next i
        ' Moves entries down by the size of the range, starting from the end, and blanks each
        ' source slot. Example: A B C D with row 1 selected first gets one blank appended, then
        ' moves D, C and B down by one, giving A, blank, B, C, D. The blanks therefore appear in
        ' front of the selected rows.
        For i As Integer = 0 To myDictItems.Count - 1 - upperRow - 1
            myDictItems.Item(myDictItems.Count - 1 - i) = myDictItems.Item(myDictItems.Count - 1 - i - (upperRow - lowerRow + 1))
            changeItemMyList("", "", "", "", myDictItems.Count() - 1 - i - (upperRow - lowerRow + 1))
        Next i
        Call renewGrid()
    End Sub

    ''' <summary>
    ''' Insertion sort on description. Each entry i is placed in front of the first earlier entry
    ''' whose description is larger, and the entries between move up by one. Because the comparison
    ''' is strict, entries with equal descriptions keep their order.
    ''' </summary>
    Private Sub SortOnDescription()
        Dim exItem As New dictItem
        Dim item1 As New dictItem
        Dim item2 As New dictItem
        item2 = Nothing
        item1 = Nothing
        For i As Integer = 1 To myDictItems.Count - 1
            item2 = CType(myDictItems(i), formDict.dictItem)
            Dim insertIsDone As Boolean = False
            Dim j As Integer = 0
            Do While Not (insertIsDone Or j = i)
                item1 = CType(myDictItems(j), formDict.dictItem)
                ' The comparison follows the project's Option Compare setting.
                If item2.description < item1.description Then
                    For k As Integer = 1 To i - j
                        myDictItems(i - k + 1) = myDictItems(i - k)
                    Next k
                    myDictItems(j) = item2
                    insertIsDone = True
                Else
                    j = j + 1
                End If
            Loop
        Next i
    End Sub

    Private Sub btnInsertPicture_Click(sender As Object, e As EventArgs) Handles btnInsertPicture.Click
        dictCurrentRow = DataGridView1.CurrentCell.RowIndex
        Dim exItem As New dictItem
        Dim pic, pic2 As Image
        ' A cell value of Nothing compares equal to "", so rows with no description are refused as
        ' well.
        If DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1).Value <> "" Then 'it is not empty
            Dim fileToInsert As New OpenFileDialog()
            fileToInsert.Filter = "Images(*.jpg;*.png;*.gif;*.bmp)|*.jpg;*.png;*.gif;*.bmp"
            If fileToInsert.ShowDialog() = DialogResult.OK Then
                Dim imageLocation As String = fileToInsert.FileName
                Try
                    ' The full-size image is converted to base64 and stored in the list, while the
                    ' grid cell only gets the resized copy.
                    pic2 = Image.FromFile(imageLocation)
                    pic = ResizeImage(pic2, dictIconSize)
                    dictRenewGridBool = True 'prevent an event
                    DataGridView1.Rows(dictCurrentRow).Cells(4).Value = pic
                    'convert to image small picture
                    'convert image to text
                    exItem = CType(myDictItems(dictCurrentRow), formDict.dictItem)
                    exItem.picture = CStr(imageToText(pic2, imageLocation))
                    ' Image.FromFile keeps the file locked until the image is disposed. The
                    ' thumbnail is a separate bitmap, so it is not affected.
                    pic2.Dispose() ' releases the image file
                    myDictItems(dictCurrentRow) = exItem
                Catch ex As Exception
                    MessageBox.Show(ex.Message & " error")
                End Try
            End If
        Else
            MsgBox("you need to add the description before you can add a picture")
        End If
        ' The flag is reset on every path, including after an error or a cancelled dialog.
        dictRenewGridBool = False
    End Sub

    ''' <summary>
    ''' With preserveAspectRatio, the smaller of the two scale ratios is used, so the result fits
    ''' inside size. Example: 400x100 into 60x40 gives min(0.15, 0.4) = 0.15, so 60x15. Without it,
    ''' the image is stretched to size exactly.
    ''' </summary>
    Public Shared Function ResizeImage _
    (ByVal image As Image, ByVal size As Size, _
         Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = _
                CSng(size.Width) / CSng(originalWidth)
            Dim percentHeight As Single = _
                CSng(size.Height) / CSng(originalHeight)
            Dim percent As Single = If(percentHeight < percentWidth, _
                percentHeight, percentWidth)
            newWidth = CInt(originalWidth * percent)
            newHeight = CInt(originalHeight * percent)
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        ' Always returns a new bitmap. The source image is not changed or disposed.
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = _
            Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = _
                Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, _
                newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Picks the save format from the file extension, ignoring case. Any other extension falls back
    ''' to JPEG. Declared without a return type, so the caller converts the result with CStr.
    ''' </summary>
    Private Function imageToText(image As Image, imageLocation As String)
        Dim imageformat As System.Drawing.Imaging.ImageFormat = Drawing.Imaging.ImageFormat.Jpeg
        Dim findPictureIconCode As String = String.Empty
        If imageLocation.ToLower.EndsWith(".jpg") Then
            imageformat = Drawing.Imaging.ImageFormat.Jpeg
            findPictureIconCode = "data:image/jpeg;base64,"
        ElseIf imageLocation.ToLower.EndsWith(".png") Then
            imageformat = Drawing.Imaging.ImageFormat.Png
            findPictureIconCode = "data:image/png;base64,"
        ElseIf imageLocation.ToLower.EndsWith(".gif") Then
            imageformat = Drawing.Imaging.ImageFormat.Gif
            findPictureIconCode = "data:image/gif;base64,"
        ElseIf imageLocation.ToLower.EndsWith(".bmp") Then
            imageformat = Drawing.Imaging.ImageFormat.Bmp
            findPictureIconCode = "data:image/bmp;base64,"
        End If
        Return ImageToBase64(image, imageformat)
    End Function

    ''' <summary>
    ''' Writes the image into memory in the given format and encodes the bytes as base64.
    ''' textToImage turns this text back into an image.
    ''' </summary>
    Public Function ImageToBase64(ByVal image As Image, ByVal format As System.Drawing.Imaging.ImageFormat) As String
        Using ms As MemoryStream = New MemoryStream()
            image.Save(ms, format)
            Dim imageBytes() As Byte = ms.ToArray()
            Dim base64String As String = Convert.ToBase64String(imageBytes)
            Return base64String
        End Using
    End Function

    Private Sub btnDeletePicture_Click(sender As Object, e As EventArgs) Handles btnDeletePicture.Click
        dictCurrentRow = DataGridView1.CurrentCell.RowIndex
        ' The grid's new-row line has no item yet.
        If dictCurrentRow < myDictItems.Count Then
            Dim exItem As dictItem = CType(myDictItems(dictCurrentRow), formDict.dictItem)
            exItem.picture = ""
            myDictItems(dictCurrentRow) = exItem
            ' Clearing the thumbnail cell must not trigger CellValueChanged, which would rebuild
            ' the entry from the grid.
            dictRenewGridBool = True 'prevent an event
            DataGridView1.Rows(dictCurrentRow).Cells(4).Value = Nothing
            dictRenewGridBool = False
        End If
    End Sub

    ''' <summary>
    ''' Writes only when the dialog returns OK. dictFileName and the window title are left
    ''' unchanged.
    ''' </summary>
    Private Sub SaveAsExamFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsExamFileToolStripMenuItem.Click
        Dim saveFileObject As New SaveFileDialog()
        saveFileObject.Filter = "Text Files (*.txt)|*.txt"
        If saveFileObject.ShowDialog() = DialogResult.OK Then writeExamFile(saveFileObject.FileName)
    End Sub

    Private Sub ToolStripButtonExpand_Click_1(sender As Object, e As EventArgs) Handles ToolStripButtonExpand.Click
        'enlarge
        If DataGridView1.Height < 897 And DataGridView1.Width < 1879 Then
            ' The buttons are moved down by the same 100 so they stay below the grid.
            btnCopyWord.Location = New Point(btnCopyWord.Location.X, btnCopyWord.Location.Y + 100)
            btnInsLine.Location = New Point(btnInsLine.Location.X, btnInsLine.Location.Y + 100)
            btnDeleteLine.Location = New Point(btnDeleteLine.Location.X, btnDeleteLine.Location.Y + 100)
            btnDeletePicture.Location = New Point(btnDeletePicture.Location.X, btnDeletePicture.Location.Y + 100)
            btnInsertPicture.Location = New Point(btnInsertPicture.Location.X, btnInsertPicture.Location.Y + 100)
            DataGridView1.Height += 100
            DataGridView1.Width += 200
            DataGridView1.Columns.Item(2).Width += 60
            DataGridView1.Columns.Item(1).Width += 60
            DataGridView1.Columns.Item(4).Width += 40
            DataGridView1.Columns.Item(3).Width += 40
        End If
    End Sub

    Private Sub ToolStripButtonShrink_Click(sender As Object, e As EventArgs) Handles ToolStripButtonShrink.Click
        'inverse
        If DataGridView1.Height > 497 And DataGridView1.Width > 1079 Then
            btnCopyWord.Location = New Point(btnCopyWord.Location.X, btnCopyWord.Location.Y - 100)
            btnInsLine.Location = New Point(btnInsLine.Location.X, btnInsLine.Location.Y - 100)
            btnDeleteLine.Location = New Point(btnDeleteLine.Location.X, btnDeleteLine.Location.Y - 100)
            btnDeletePicture.Location = New Point(btnDeletePicture.Location.X, btnDeletePicture.Location.Y - 100)
            btnInsertPicture.Location = New Point(btnInsertPicture.Location.X, btnInsertPicture.Location.Y - 100)
            DataGridView1.Height -= 100
            DataGridView1.Width -= 200
            DataGridView1.Columns.Item(2).Width -= 60
            DataGridView1.Columns.Item(1).Width -= 60
            DataGridView1.Columns.Item(4).Width -= 40
            DataGridView1.Columns.Item(3).Width -= 40
        End If
    End Sub


    ''' <summary>
    ''' The marker line first, so readFile and readtextFile refuse the result, then the fields at the
    ''' places the exams read them: description, explanation, chronology, group, multiplechoice1,
    ''' multiplechoice2, picture, empty where the dictionary has nothing.
    ''' </summary>
    Sub writeExamFile(filename As String)
        Dim item As New dictItem
        ' Overwrites any existing file at that path.
        dictObjWriter = New StreamWriter(filename)
        ' After the marker is written, the same variable is reused to build each entry line.
        Dim ExamFileDesc As String = "PSTUDYEXAMFILE" ' constant Word
        dictObjWriter.WriteLine(ExamFileDesc)
        For i As Integer = 0 To myDictItems.Count - 1
            item = CType(myDictItems(i), formDict.dictItem)
            If item.description <> "" Then
            Else
                item.description = ""
            End If
            If item.explanation <> "" Then
            Else
                item.explanation = ""
            End If
            If item.group <> "" Then
            Else
                item.group = ""
            End If
            If item.picture <> "" Then
            Else
                item.picture = ""
            End If
            ExamFileDesc = sObs.ObfuscateString(item.description) & vbTab & sObs.ObfuscateString(item.explanation) & vbTab & vbTab & sObs.ObfuscateString(item.group) & vbTab & vbTab & vbTab & item.picture
            dictObjWriter.WriteLine(ExamFileDesc)
        Next
        dictObjWriter.Close()
    End Sub

    ''' <summary>
    ''' Same steps as readFile, except that every field is taken exactly as it appears in the file.
    ''' </summary>
    Sub readtextFile(dictFileName As String) 'open an old normal file
        dictFileStream = New FileStream(dictFileName, FileMode.Open, FileAccess.ReadWrite)
        dictObjReader = New StreamReader(dictFileStream)

        Dim lineWords(4) As String
        If dictObjReader.Peek() <> -1 Then 'the file contains text
            Dim lineArray() As String = Split(dictObjReader.ReadLine, vbTab) 'split the line in to words
            'check if it is an exam file
            If lineArray(0) = "PSTUDYEXAMFILE" Then
                MsgBox("THIS IS AN EXAMINATION FILE AND CAN NOT BE OPENED")
                examfile = True
                Me.dictFileName = "" ' so Save leaves the refused file as it was
            Else

                For i = 0 To lineArray.Count - 1
                    lineWords(i) = lineArray(i)
                Next
                For i = lineArray.Count To 3
                    lineWords(i) = ""
                Next
                ' No sObs call here, so a file written by writeFile would be read back with its
                ' fields in their stored form.
                Call addDictItemMyList(lineWords(0), lineWords(1), lineWords(2), lineWords(3))
            End If

        End If
        If Not examfile Then
            Do While dictObjReader.Peek() <> -1
                Dim lineArray() As String = Split(dictObjReader.ReadLine, vbTab) 'split the line in to words
                For i = 0 To lineArray.Count - 1 'can not be assigned directly, exception out of bounds
                    lineWords(i) = lineArray(i)
                Next
                For i = lineArray.Count To 3 'fill the remaining
                    lineWords(i) = ""
                Next
                Call addDictItemMyList(lineWords(0), lineWords(1), lineWords(2), lineWords(3))
            Loop
            Me.Text = "PSTUDY - " & dictFileName
        End If
        dictObjReader.Close() ' Close the file.
        examfile = False
        CloseToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True

    End Sub

    Private Sub btnCopyWord_Click(sender As Object, e As EventArgs) Handles btnCopyWord.Click
        Dim exItem As New dictItem
        dictCurrentRow = DataGridView1.CurrentCell.RowIndex
        'add to main list
        If dictCurrentRow < myDictItems.Count Then
            exItem = CType(myDictItems(dictCurrentRow), formDict.dictItem)
            ' Description, explanation and group are taken from the grid cells, and the picture
            ' from the list. Every other argument is passed as an empty string.
            frmMain.addDictItem(CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1).Value), CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(2).Value), "", CStr(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value), "", "", exItem.picture, "")
            frmMain.renewGrid()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButtonExpand.Click

    End Sub
End Class
