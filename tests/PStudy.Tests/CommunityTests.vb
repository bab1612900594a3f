Public Class CommunityTests
    Inherits UiTest

    ''' <summary>The folder that the stand-in FTP server serves; tests/run sets it.</summary>
    Private ReadOnly served As String = Environment.GetEnvironmentVariable("PSTUDY_FTP_ROOT")

    <Fact>
    Sub BrowsesDownloadsIntoTheMainWindowAndUploads()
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
        Assert.Equal("/" & Path.GetFileName(remote) & "/docs/", com.lblDirectory.Text.Split(" "c).Last())
        com.btnSetFavourite.PerformClick()
        com.btnBack.PerformClick()
        Assert.Equal({"docs"}, com.listFTPFiles.Items.Cast(Of String))
        com.btnHomeDirectory.PerformClick()
        com.btnFavourite.PerformClick()
        Assert.Equal({"     words.txt"}, com.listFTPFiles.Items.Cast(Of String))

        com.btnUploadCurrentFile.PerformClick()
        Assert.True(File.Exists(Path.Combine(remote, "docs", "mine.txt")))
        com.btnUploadCurrentFile.PerformClick()
        Assert.Contains("Filename is already existing - you can not overwrite an existing file", Messages)

        com.listFTPFiles.SelectedItem = "     words.txt"
        Dim downloaded As String = Path.Combine(local, "words.txt")
        FileAnswers.Enqueue(downloaded)
        com.btnDownAndOpen.PerformClick()
        Assert.Equal(downloaded, Forms.frmMain.fileName)
        Assert.Equal("abcde", Forms.frmMain.DataGridView1.Rows(0).Cells(1).Value)
    End Sub
End Class
