''' <summary>
''' Drives the community window against an FTP server that serves the folder named by
''' PSTUDY_FTP_ROOT. One test browses into a new folder, sets a favourite, goes back, uploads the
''' main window's current file twice and downloads a study file into the main window. The other
''' points the server address at an unreachable port and counts the messages shown for one upload
''' and two downloads.
''' </summary>
Public Class CommunityTests
    Inherits UiTest

    ''' <summary>The folder that the stand-in FTP server serves; tests/run sets it.</summary>
    Private ReadOnly served As String = Environment.GetEnvironmentVariable("PSTUDY_FTP_ROOT")

    <Fact>
    Sub BrowsesDownloadsIntoTheMainWindowAndUploads()
        ' A new GUID in "N" form gives each run its own folder, so the root listing and later
        ' asserts only see this test's files.
        Dim remote As String = Path.Combine(served, "set" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(remote, "docs"))
        StudyFile(Path.Combine(remote, "docs"), "words.txt", 6, {"abcde", "abcd"})
        Dim local As String = TempFolder()
        Forms.frmMain.fileName = StudyFile(local, "mine.txt", 6, {"x", "y"})
        Dim com = Forms.frmCom
        com.Show()
        Assert.Contains(Path.GetFileName(remote), com.listFTPFiles.Items.Cast(Of String))

        com.listFTPFiles.SelectedItem = Path.GetFileName(remote)
        com.btnOpenFolder.PerformClick()
        com.listFTPFiles.SelectedItem = "docs"
        com.btnOpenFolder.PerformClick()
        ' The last space-separated word of the label is the current server directory, which ends
        ' in "/".
        Assert.Equal("/" & Path.GetFileName(remote) & "/docs/", com.lblDirectory.Text.Split(" "c).Last())
        com.btnSetFavourite.PerformClick()
        com.btnBack.PerformClick()
        Assert.Equal({"docs"}, com.listFTPFiles.Items.Cast(Of String))
        com.btnHomeDirectory.PerformClick()
        com.btnFavourite.PerformClick()
        ' Files are listed with five leading spaces and folders without them, so this exact list
        ' shows the favourite led back into docs.
        Assert.Equal({"     words.txt"}, com.listFTPFiles.Items.Cast(Of String))

        com.btnUploadCurrentFile.PerformClick()
        Assert.True(File.Exists(Path.Combine(remote, "docs", "mine.txt")))
        ' A second upload under the same name is refused with a message and does not overwrite.
        com.btnUploadCurrentFile.PerformClick()
        Assert.Contains("Filename is already existing - you can not overwrite an existing file", Messages)

        com.listFTPFiles.SelectedItem = "     words.txt"
        Dim downloaded As String = Path.Combine(local, "words.txt")
        FileAnswers.Enqueue(downloaded)
        com.btnDownAndOpen.PerformClick()
        Assert.Equal(downloaded, Forms.frmMain.fileName)
        ' Cell 0 holds the 1-based row number and cell 1 the description, as frmMain.renewGrid
        ' fills them.
        Assert.Equal("abcde", Forms.frmMain.DataGridView1.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Sub UnreachableServerIsReportedWhenUploadingAndDownloading()
        ' Port 1 on loopback refuses connections, so every transfer fails.
        Settings("serverAddress") = "127.0.0.1:1"
        Dim mine As String = StudyFile(TempFolder(), "mine.txt", 6, {"x", "y"})
        Forms.frmMain.fileName = mine
        Dim com = Forms.frmCom
        com.Show()
        Dim shown As Integer = Messages.Count
        com.btnUploadCurrentFile.PerformClick()
        Assert.Equal(shown + 1, Messages.Count)
        ' With no server there is no listing, so a file entry is added by hand in the five-space
        ' form.
        com.listFTPFiles.Items.Add("     words.txt")
        com.listFTPFiles.SelectedItem = "     words.txt"
        For Each download In {com.btnDownLoad, com.btnDownAndOpen}
            FileAnswers.Enqueue(Path.Combine(TempFolder(), "words.txt"))
            download.PerformClick()
        Next
        ' The upload shows 1 message and each of the 2 downloads shows 2, so 1 + 2 × 2 = 5.
        Assert.Equal(shown + 5, Messages.Count) ' each download is confirmed, then its failure shown
        Assert.Equal(mine, Forms.frmMain.fileName)
    End Sub
End Class
