' Stand-in for PStudy's licence server (TCP port 64555), for testing only.
' It ALWAYS REFUSES: every request gets "<kind>|not registered|" and nothing else,
' so no trial password, licence or login is ever granted.
'
' Usage: LicenceServer.exe [address] [port]   (default 127.0.0.1 64555)
' Each request line is printed to standard output; status messages go to standard error.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module LicenceServer
    Const TimeoutMs As Integer = 30000

    Function Main(args As String()) As Integer
        Dim address As IPAddress = IPAddress.Loopback
        Dim port As Integer = 64555
        If args.Length > 2 OrElse
           (args.Length >= 1 AndAlso Not IPAddress.TryParse(args(0), address)) OrElse
           (args.Length = 2 AndAlso Not (Integer.TryParse(args(1), port) AndAlso port > 0 AndAlso port < 65536)) Then
            Console.Error.WriteLine("usage: LicenceServer.exe [address] [port]   (default 127.0.0.1 64555)")
            Return 2
        End If

        Dim listener As New TcpListener(address, port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on " & address.ToString() & ":" & port.ToString() & ": " & ex.Message)
            Return 1
        End Try
        Console.Error.WriteLine("licence server stand-in (always refuses) listening on " & address.ToString() & ":" & port.ToString())
        While True
            Dim worker As New Thread(AddressOf Serve)
            worker.IsBackground = True
            worker.Start(listener.AcceptTcpClient())
        End While
        Return 0 ' not reached: the server runs until it is stopped
    End Function

    Private Sub Serve(state As Object)
        Dim client = DirectCast(state, TcpClient)
        Try
            client.ReceiveTimeout = TimeoutMs
            client.SendTimeout = TimeoutMs
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, New UTF8Encoding(False))
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Return ' closed without sending a line

            Console.Out.WriteLine(line)
            Console.Out.Flush()

            Dim kind As String = line.Split("|"c)(0)
            Dim answer As Byte() = New UTF8Encoding(False).GetBytes(kind & "|not registered|" & vbCrLf)
            stream.Write(answer, 0, answer.Length)
            stream.Flush()

            ' Keep the connection open until the client closes it (or the timeout),
            ' so the client can read the answer before the socket goes away.
            Dim buffer(1023) As Byte
            While stream.Read(buffer, 0, buffer.Length) > 0
            End While
        Catch ex As IOException
            ' timeout or connection reset: nothing more to do
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Finally
            client.Close()
        End Try
    End Sub
End Module
