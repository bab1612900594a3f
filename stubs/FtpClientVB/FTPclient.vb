' Stand-in for the FtpClientVB library used by frmCom: only the members frmCom calls,
' doing the work on the framework's FtpWebRequest.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Utilities.FTP

    Public Class FTPclient
        ' Like "ftp://127.0.0.1".
        Public Property Hostname As String = ""
        ' Sent with an empty password. FtpWebRequest itself sends an empty name as
        ' USER anonymous / PASS anonymous@.
        Public Property Username As String = ""
        ' Like "/" or "/docs/sub/": always ends in "/".
        Public Property CurrentDirectory As String = "/"

        Public Sub New()
        End Sub

        ' doDateTimeStamp is accepted for the callers' sake and not used.
        Public Function ListDirectoryDetail(directory As String, doDateTimeStamp As Boolean) As List(Of FTPfileInfo)
            If directory = "" Then directory = CurrentDirectory
            Dim result As New List(Of FTPfileInfo)
            Dim request As FtpWebRequest = GetRequest(directory, WebRequestMethods.Ftp.ListDirectoryDetails)
            Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
                Dim line As String = reader.ReadLine()
                Do While line IsNot Nothing
                    ' Unix "ls -l" line: the name is everything after the 8th field.
                    Dim m As Match = Regex.Match(line, "^(\S+\s+){8}(.+)$")
                    If m.Success AndAlso m.Groups(2).Value <> "." AndAlso m.Groups(2).Value <> ".." Then
                        result.Add(New FTPfileInfo(m.Groups(2).Value))
                    End If
                    line = reader.ReadLine()
                Loop
            End Using
            Return result
        End Function

        Public Sub Download(sourceFilename As String, localFilename As String, PermitOverwrite As Boolean)
            If Not PermitOverwrite AndAlso File.Exists(localFilename) Then
                Throw New ApplicationException("Target file already exists: " & localFilename)
            End If
            Dim request As FtpWebRequest = GetRequest(CurrentDirectory & sourceFilename, WebRequestMethods.Ftp.DownloadFile)
            Using response As WebResponse = request.GetResponse(), source As Stream = response.GetResponseStream(), target As New FileStream(localFilename, FileMode.Create)
                source.CopyTo(target)
            End Using
        End Sub

        Public Sub Upload(localFilename As String, targetFilename As String)
            If targetFilename = "" Then targetFilename = Path.GetFileName(localFilename)
            Dim request As FtpWebRequest = GetRequest(CurrentDirectory & targetFilename, WebRequestMethods.Ftp.UploadFile)
            Using source As New FileStream(localFilename, FileMode.Open, FileAccess.Read), target As Stream = request.GetRequestStream()
                source.CopyTo(target)
            End Using
            request.GetResponse().Close()
        End Sub

        ' path is absolute on the server, like "/docs/sub/" or "/docs/a.txt".
        Private Function GetRequest(path As String, method As String) As FtpWebRequest
            Dim request As FtpWebRequest = CType(WebRequest.Create(Hostname & path), FtpWebRequest)
            request.Method = method
            request.Credentials = New NetworkCredential(Username, "")
            Return request
        End Function
    End Class

    Public Class FTPfileInfo
        Public ReadOnly Property Filename As String

        Public Sub New(filename As String)
            Me.Filename = filename
        End Sub
    End Class

End Namespace
