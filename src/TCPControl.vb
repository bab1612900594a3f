Imports System.Net.Sockets
Imports System.IO
Public Class TCPControl
    Public client As System.Net.Sockets.TcpClient
    Public dataWriter As System.IO.StreamWriter
    Public dataReader As System.IO.StreamReader
    Dim CommThread As System.Threading.Thread
    Public Event messageReceived(sender As TCPControl, Data As String) 'Declare an Event for Data received 
    Public txtRead As String
    Public IsListening As Boolean = True
    Public connectionActive1 As Boolean = False
    ''' <summary>
    ''' Connects right away and throws if the host cannot be reached.
    ''' </summary>
    Public Sub New(host As String, Port As Integer)
        client = New TcpClient(host, Port)
        dataWriter = New StreamWriter(client.GetStream()) 'Sets the Stream to listen to the port
        ' ReadLine blocks, so reading runs on its own thread and messageReceived handlers run
        ' there, not on the form's thread.
        CommThread = New System.Threading.Thread(AddressOf Listening) 'Starts a thread for listening to the port 
        CommThread.Start()
    End Sub
    Private Sub Listening()
        dataReader = New StreamReader(client.GetStream())
        While IsListening
            Try
                If client.Connected Then
                    ' ReadLine returns Nothing once the peer closes the stream, and that Nothing
                    ' is still passed to handlers.
                    RaiseEvent messageReceived(Me, dataReader.ReadLine) 'Raises a Data Received Event for message read from Port to be handled by the Form
                ElseIf client.Connected = False Then
                    IsListening = False
                End If
            Catch ex As Exception
            End Try
            System.Threading.Thread.Sleep(100) 'Delay for processing other events
        End While
        client.Close()
        dataReader.Close()
        dataWriter.Close()
        System.Threading.Thread.CurrentThread.Abort() 'Close the thread
    End Sub
    Public Sub send(data As String)
        ' The receiver splits messages on line breaks, so data that contains its own line breaks
        ' arrives as several messages.
        dataWriter.Write(data & vbCrLf) 'Send the data appending a Newline character (Port listens to a string terminated by newline
        dataWriter.Flush()              'Flush the Bufer to send the data immediately
    End Sub

End Class
