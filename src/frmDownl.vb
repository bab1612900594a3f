' Shows a dash sliding along the form's top edge until isconnected becomes True, then closes the
' form. Load starts a thread that starts a 500 ms timer and waits on the flag; each tick moves the
' dash. Once the flag is set, the thread stops the timer and closes the form through the UI
' thread.
Imports System.Threading

Public Class frmDownl

    Private myTimer As System.Timers.Timer
    Private TimerThread As Thread
    Dim g As Graphics
    Dim interval As Integer
    Dim counter As Integer

    Public isconnected As Boolean

    Public Property connected As Boolean
        Get
            Return isconnected
        End Get

        Set(value As Boolean)
            isconnected = value

        End Set
    End Property

    Private Sub frmDownl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isconnected = False

        g = Me.CreateGraphics()
        interval = 500 '0.5 sn timer

        myTimer = New System.Timers.Timer
        AddHandler Me.myTimer.Elapsed, AddressOf ontimeEvent
        myTimer.Interval = interval
        TimerThread = New Thread(AddressOf timerRunning)
      
        TimerThread.Start()

    End Sub

    Private Sub timerRunning()
        myTimer.Start()

        ' The volatile read lets this thread see a True written by another thread.
        While (Volatile.Read(isconnected) = False)
        End While
        myTimer.Stop()
        myTimer.Dispose()
        closeDialog()
        Thread.CurrentThread.Abort()
    End Sub

    Private Sub ontimeEvent()
        If isconnected = False Then


            ' The counter covers slots 0 to 29; for example, counter 3 draws the dash from x=32 to
            ' x=40.
            If counter < 30 Then
                g.Clear(Color.White)
                g.DrawLine(Pens.Black, 2 + counter * 10, 2, 10 + counter * 10, 2)
                counter = counter + 1
            Else
                counter = 0
                g.Clear(Color.White)
                g.DrawLine(Pens.Black, 2 + counter * 10, 2, 10 + counter * 10, 2)
                counter = counter + 1

            End If

        End If
    End Sub
    Private Delegate Sub closeDialogDelegate()

    Private Sub closeDialog()

        ' The call arrives from the background thread, so it is re-run on the form's thread
        ' through Invoke.
        If Me.InvokeRequired Then

            Dim d As New closeDialogDelegate(AddressOf closeDialog)

            Me.Invoke(d)
        Else

            Me.Close()
        End If
    End Sub
End Class
