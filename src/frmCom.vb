' Browses folders on an FTP server, downloads a selected file (optionally opening it in frmMain),
' and uploads the file currently open in frmMain. One FTPclient instance holds the current remote
' directory as a path ending in '/'. Every navigation handler changes that path, then calls
' Refreshlist to reload the list box and updateDirectoryLabel to show it. List entries containing
' a dot count as files and are indented with spaces, while others count as folders, so handlers
' trim entries before using them as remote names and enable buttons by that same dot test.
Imports FtpClientVB
Imports FtpClientVB.Utilities
Imports FtpClientVB.Utilities.FTP
Public Class frmCom
    ''' <summary>
    ''' Shared connection state: host, username and the current remote directory, which the
    ''' navigation handlers build up as a path ending in '/'.
    ''' </summary>
    Dim FTPDownloader As New FTPclient
    ''' <summary>
    ''' True when frmMain had a file name when this form loaded; only then can the upload button
    ''' become enabled.
    ''' </summary>
    Dim fileOpen As Boolean = False
    ''' <summary>
    ''' Reused by saveFile, and btnDownAndOpen_Click reads its FileName again after the download.
    ''' </summary>
    Dim saveFileDialog1 As New SaveFileDialog
    Dim sObs As New stringObfuscate
    ''' <summary>
    ''' Sent as the FTP username; taken from settings when one is stored there, otherwise from the
    ''' first network adapter that has an address.
    ''' </summary>
    Dim myMacAddress As String

    ''' <summary>
    ''' Order matters here: Hostname, Username and the root CurrentDirectory must all be set before
    ''' Refreshlist lists the server. The transfer buttons start disabled until a list entry is
    ''' selected.
    ''' </summary>
    Private Sub frmCom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmDownl.Show()
        If My.Settings.myMacAddress <> "" Then
            myMacAddress = My.Settings.myMacAddress
        Else
            myMacAddress = getMacAddress()
        End If

        Try

            ' The stored serverAddress value is prefixed with the ftp scheme to form the host URL.
            FTPDownloader.Hostname = "ftp://" & My.Settings.serverAddress
            btnOpenFolder.Enabled = False
            btnDownLoad.Enabled = False
            btnDownAndOpen.Enabled = False
            lblMyFavouriteDirectory.Text = My.Settings.lblFavourite

            frmDownl.connected = True

        Catch ex As Exception

            frmDownl.connected = True
            MsgBox("Unable to connect to fileserver")
        Finally

        End Try

        Me.CenterToScreen()
        ' The title shows the open file's name, and fileOpen records whether there is a file to
        ' upload.
        If frmMain.fileName <> "" Then
            Me.Text = "PSTUDY COMMUNITY" + " - " + frmMain.fileName
            fileOpen = True
        Else
            Me.Text = "PSTUDY COMMUNITY"
        End If

        lblDirectory.Text = ""
        FTPDownloader.Username = myMacAddress
        FTPDownloader.CurrentDirectory = "/"

        Refreshlist()
        updateDirectoryLabel()

        setTextLanguage()
    End Sub


    ''' <summary>
    ''' Returns Nothing when no adapter reports an address, and the caller then uses that as the
    ''' username.
    ''' </summary>
    Public Function getMacAddress()
        Dim nics() As System.Net.NetworkInformation.NetworkInterface
        nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        ' This takes the first adapter that has an address (under Mono on Linux the loopback
        ' interface comes first and has none) and gives its address as hex digits without separators.
        Return nics.Select(Function(nic) nic.GetPhysicalAddress.ToString).FirstOrDefault(Function(mac) mac <> "")
    End Function

    ''' <summary>
    ''' Replaces button and label captions only when languageSelection is 1 to 5; for any other
    ''' value the designer captions stay. Each caption text is converted by sObs before it is
    ''' assigned.
    ''' </summary>
    Private Sub setTextLanguage()
        Select Case My.Settings.languageSelection
            Case 1
                btnBack.Text = sObs.UnObfuscateString("kacB")
                btnDownAndOpen.Text = sObs.UnObfuscateString("ei eclsnp n alwDlfdtee eOdadono")
                btnDownLoad.Text = sObs.UnObfuscateString("ei eclsdonolfdtee alwD")
                btnFavourite.Text = sObs.UnObfuscateString("eiuvFy Totroa mo G")
                btnHomeDirectory.Text = sObs.UnObfuscateString("eomH")
                btnOpenFolder.Text = sObs.UnObfuscateString("npeO")
                btnSetFavourite.Text = sObs.UnObfuscateString("yocrdeiuvFtSrtei troa e")
                btnUploadCurrentFile.Text = sObs.UnObfuscateString("ei nru alUlFtercdop")
                lblFavouriteDirectory.Text = sObs.UnObfuscateString(":rtei troa MyocrDeiuvFy")
            Case 2
                btnBack.Text = sObs.UnObfuscateString("roeutR")
                btnDownAndOpen.Text = sObs.UnObfuscateString("ricfrru ergaclTehi ivOt erhéé")
                btnDownLoad.Text = sObs.UnObfuscateString("ricfrgaclTehi erhéé")
                btnFavourite.Text = sObs.UnObfuscateString("srvfsmàrlAioa e  el")
                btnHomeDirectory.Text = sObs.UnObfuscateString("eomH")
                btnOpenFolder.Text = sObs.UnObfuscateString("rruivO")
                btnSetFavourite.Text = sObs.UnObfuscateString("ioa rorpRrnfDrvFeiteé iié")
                btnUploadCurrentFile.Text = sObs.UnObfuscateString("luc ehi eujetaricFrtoA")
                lblFavouriteDirectory.Text = sObs.UnObfuscateString(":rvFeiteé oioa rorpRnM")
            Case 3
                btnBack.Text = sObs.UnObfuscateString("küucrZ")
                btnDownAndOpen.Text = sObs.UnObfuscateString("itDnnf n alwDea efÖdudono")
                btnDownLoad.Text = sObs.UnObfuscateString("itDdonoea alwD")
                btnFavourite.Text = sObs.UnObfuscateString("trvFne zeeioa imu hG")
                btnHomeDirectory.Text = sObs.UnObfuscateString("eomH")
                btnOpenFolder.Text = sObs.UnObfuscateString("nnfefÖ")
                btnSetFavourite.Text = sObs.UnObfuscateString("trvFne ehWioa imnlä")
                btnUploadCurrentFile.Text = sObs.UnObfuscateString("ngfzi ea letaeüunHitDeluk")
                lblFavouriteDirectory.Text = sObs.UnObfuscateString(":ioa iMtrvFne")
            Case 4
                btnBack.Text = sObs.UnObfuscateString("grTue")
                btnDownAndOpen.Text = sObs.UnObfuscateString("dasbnnp endLnte eeOn ea")
                btnDownLoad.Text = sObs.UnObfuscateString("dasbndLnte ea")
                btnFavourite.Text = sObs.UnObfuscateString("rero jmra Gukovni aNa")
                btnHomeDirectory.Text = sObs.UnObfuscateString("eomH")
                btnOpenFolder.Text = sObs.UnObfuscateString("nnpeeO")
                btnSetFavourite.Text = sObs.UnObfuscateString("rero jmsiukoVni eK")
                btnUploadCurrentFile.Text = sObs.UnObfuscateString("ngoeTdasbgdueevo nte iiH")
                lblFavouriteDirectory.Text = sObs.UnObfuscateString(":ukoVnirero jM")
            Case 5
                btnBack.Text = sObs.UnObfuscateString("srAát")
                btnDownAndOpen.Text = sObs.UnObfuscateString("oicarrAyrgasDvhr ib  arce")
                btnDownLoad.Text = sObs.UnObfuscateString("oicargasDvhr arce")
                btnFavourite.Text = sObs.UnObfuscateString("strvfsmaroioa i  I")
                btnHomeDirectory.Text = sObs.UnObfuscateString("eomH")
                btnOpenFolder.Text = sObs.UnObfuscateString("rrAib")
                btnSetFavourite.Text = sObs.UnObfuscateString("oioa meoceetrvfi niclS")
                btnUploadCurrentFile.Text = sObs.UnObfuscateString("luc vhr aegataoicargrA")
                lblFavouriteDirectory.Text = sObs.UnObfuscateString(":trvFioioa M")
        End Select
    End Sub

    ''' <summary>
    ''' Returns to the server root and reloads both the list and the directory label.
    ''' </summary>
    Private Sub btnHomeDirectory_Click(sender As Object, e As EventArgs) Handles btnHomeDirectory.Click

        FTPDownloader.CurrentDirectory = "/"

        Refreshlist()

        updateDirectoryLabel()
    End Sub

    ''' <summary>
    ''' Fills listFTPFiles from a listing of the current remote directory. Names with a dot are
    ''' shown indented by five spaces as files, and names without a dot are shown flush as folders.
    ''' The other handlers depend on this layout.
    ''' </summary>
    Private Sub Refreshlist()
        Dim filename As String = ""
        Dim isDirectory As Boolean = False

        listFTPFiles.Items.Clear()

        Try
            ' A listing failure is reported in a message box and leaves the list empty.
            For Each foundFile As FTP.FTPfileInfo In FTPDownloader.ListDirectoryDetail("", False)
                If foundFile.Filename.Contains(".") Then
                    filename = "     " + foundFile.Filename
                Else
                    filename = foundFile.Filename
                    isDirectory = True
                End If
                listFTPFiles.Items.Add(filename)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Upload is offered only when a file is open and the listing held no folder entries. For
        ' example, a directory holding 'a.txt' and 'b.txt' enables it, but one that also holds
        ' 'docs' disables it.
        If Not isDirectory And fileOpen Then
            btnUploadCurrentFile.Enabled = True
        Else
            btnUploadCurrentFile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, gets a local path from saveFile, then downloads the trimmed entry
    ''' name from the current remote directory. An empty path means the user cancelled, so nothing
    ''' is downloaded.
    ''' </summary>
    Private Sub btnDownLoad_Click(sender As Object, e As EventArgs) Handles btnDownLoad.Click
        Dim fileSavedName As String = ""
        If MessageBox.Show("Are you sure you want to download " & Trim(listFTPFiles.SelectedItem), "confirm", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            fileSavedName = saveFile()
            If fileSavedName <> "" Then
                Try
                    FTPDownloader.Download(Trim(listFTPFiles.SelectedItem), fileSavedName, True)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen local path, trimmed, or "" when the dialog is cancelled or no name is
    ''' given; callers treat "" as a cancel. The dialog is prefilled with the trimmed remote name,
    ''' so '     vocab.txt' becomes 'vocab.txt'.
    ''' </summary>
    Private Function saveFile() As String

        Dim fileSavedPath As String = ""
        saveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.InitialDirectory = "c:\"
        saveFileDialog1.FileName = Trim(listFTPFiles.SelectedItem)

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            If saveFileDialog1.FileName <> "" Then
                'Auf den Pfad setzen der vom Benutzer ausgewählt wurde.
                fileSavedPath = Trim(saveFileDialog1.FileName)

            Else
                MsgBox("You did not specify the filename!")
            End If
        Else
            saveFileDialog1.FileName = ""
        End If

        Return fileSavedPath
    End Function

    ''' <summary>
    ''' Applies the same dot test Refreshlist used: a file entry enables the two download buttons, a
    ''' folder entry enables Open, and no selection disables all three.
    ''' </summary>
    Private Sub listFTPFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listFTPFiles.SelectedIndexChanged
        Dim selectedItem As String = listFTPFiles.SelectedItem

        ' SelectedItem is Nothing when nothing is selected, and VB string comparison treats
        ' Nothing as "", so that case also lands in the Else branch.
        If selectedItem <> "" Then

            If selectedItem.Contains(".") Then
                btnOpenFolder.Enabled = False
                btnDownLoad.Enabled = True
                btnDownAndOpen.Enabled = True
            Else
                btnOpenFolder.Enabled = True
                btnDownLoad.Enabled = False
                btnDownAndOpen.Enabled = False
            End If
        Else
            btnOpenFolder.Enabled = False
            btnDownLoad.Enabled = False
            btnDownAndOpen.Enabled = False
        End If
    End Sub

    Private Sub btnOpenFolder_Click(sender As Object, e As EventArgs) Handles btnOpenFolder.Click
        ' Folder entries are not indented, so no trim is needed. For example, '/' plus 'docs'
        ' gives '/docs/', the trailing-slash form that btnBack_Click relies on to strip one level.
        FTPDownloader.CurrentDirectory += listFTPFiles.SelectedItem + "/"
        frmDownl.Show()

        Refreshlist()
        frmDownl.connected = True

        ' When the reloaded list has no selection, the transfer buttons stay off until an entry is
        ' picked.
        If listFTPFiles.Text = "" Then
            btnOpenFolder.Enabled = False
            btnDownLoad.Enabled = False
            btnDownAndOpen.Enabled = False
        End If

        updateDirectoryLabel()
    End Sub

    Private Sub updateDirectoryLabel()
        lblDirectory.Text = "Current Directory: " + FTPDownloader.CurrentDirectory
    End Sub

    ''' <summary>
    ''' Follows the same steps as btnDownLoad_Click, then on success passes the local file to
    ''' frmMain by setting fileName, reading the path and renewing its grid, and finally closes this
    ''' window.
    ''' </summary>
    Private Sub btnDownAndOpen_Click(sender As Object, e As EventArgs) Handles btnDownAndOpen.Click
        Dim fileSavedName As String = ""

        If MessageBox.Show("Are you sure you want to download " & Trim(listFTPFiles.SelectedItem), "confirm", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            fileSavedName = saveFile()
            If fileSavedName <> "" Then
                Try
                    FTPDownloader.Download(Trim(listFTPFiles.SelectedItem), fileSavedName, True)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' Leaving early on a failed download keeps frmMain from being handed a file
                    ' that was never written.
                    Exit Sub
                End Try
                frmMain.fileName = fileSavedName
                frmMain.readFile(Trim(saveFileDialog1.FileName))
                frmMain.renewGrid()
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a folder entry the same way btnOpenFolder_Click does; double-clicking a file entry
    ''' only refreshes the directory label.
    ''' </summary>
    Private Sub listFTPFiles_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles listFTPFiles.MouseDoubleClick
        Dim selectedItem As String = listFTPFiles.SelectedItem

        If selectedItem <> "" Then

            If selectedItem.Contains(".") Then
                'Do nothing
            Else
                FTPDownloader.CurrentDirectory += listFTPFiles.SelectedItem + "/"
                frmDownl.Show()

                Refreshlist()
                frmDownl.connected = True

                If listFTPFiles.Text = "" Then
                    'Do nothing
                End If

                ' The new listing has no selection yet, so all three transfer buttons are
                ' disabled.
                btnOpenFolder.Enabled = False
                btnDownLoad.Enabled = False
                btnDownAndOpen.Enabled = False
            End If
            updateDirectoryLabel()
        End If
    End Sub

    Private Sub lblDirectory_Click(sender As Object, e As EventArgs) Handles lblDirectory.Click

    End Sub

    ''' <summary>
    ''' Strips the last path segment by cutting at the last slash twice and then adding a slash
    ''' back. For example, '/docs/sub/' becomes '/docs/sub', then '/docs', then '/docs/', while
    ''' '/docs/' becomes '/docs', then "", then '/'. At the root the length is 1, so nothing
    ''' changes.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Dim CurrentDirectory As String = FTPDownloader.CurrentDirectory
        If CurrentDirectory.Length > 1 Then
            CurrentDirectory = CurrentDirectory.Substring(0, CurrentDirectory.LastIndexOf("/"))
            CurrentDirectory = CurrentDirectory.Substring(0, CurrentDirectory.LastIndexOf("/"))
            FTPDownloader.CurrentDirectory = CurrentDirectory + "/"
            Refreshlist()
        End If


        If listFTPFiles.Text = "" Then
            btnOpenFolder.Enabled = False
            btnDownLoad.Enabled = False
            btnDownAndOpen.Enabled = False
        End If

        updateDirectoryLabel()
    End Sub

    ''' <summary>
    ''' Refuses the upload when the current remote directory already lists an entry with the open
    ''' file's name. Any listing error aborts before anything is uploaded.
    ''' </summary>
    Private Sub btnUploadCurrentFile_Click(sender As Object, e As EventArgs) Handles btnUploadCurrentFile.Click
        Dim isExisting As Boolean = False

        Try
            For Each foundFile As FTP.FTPfileInfo In FTPDownloader.ListDirectoryDetail("", False)
                ' The local file's name is compared, so "C:\data\vocab.txt" matches a server entry
                ' "vocab.txt" and no other.
                If IO.Path.GetFileName(frmMain.fileName) = foundFile.Filename Then
                    isExisting = True
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        If isExisting Then
            MsgBox("Filename is already existing - you can not overwrite an existing file")
        Else

            Try
                ' The local path comes from frmMain.fileName and the second argument is passed as
                ' "". The list is reloaded afterwards whether the upload succeeded or failed.
                FTPDownloader.Upload(frmMain.fileName, "")

            Catch ex As Exception
                MsgBox("Unable to load file")
            Finally
            End Try

            Refreshlist()
        End If
    End Sub

    ''' <summary>
    ''' Stores the current remote directory as the favourite in settings and shows it in the label;
    ''' the root is never stored.
    ''' </summary>
    Private Sub btnSetFavourite_Click(sender As Object, e As EventArgs) Handles btnSetFavourite.Click

        If FTPDownloader.CurrentDirectory <> "/" Then
            My.Settings.lblFavourite = FTPDownloader.CurrentDirectory
            My.Settings.lblFavourite = FTPDownloader.CurrentDirectory
            lblMyFavouriteDirectory.Text = FTPDownloader.CurrentDirectory

        End If

    End Sub

    Private Sub btnFavourite_Click(sender As Object, e As EventArgs) Handles btnFavourite.Click
        ' A favourite set through btnSetFavourite_Click ends in '/' because navigation built it
        ' that way, which keeps btnBack_Click's trimming valid from there.
        FTPDownloader.CurrentDirectory = My.Settings.lblFavourite
        frmDownl.Show()

        Refreshlist()
        frmDownl.connected = True
        updateDirectoryLabel()

    End Sub

End Class
