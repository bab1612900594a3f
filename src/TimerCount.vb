' Raises timerToggle with the constructor's label on every Elapsed tick of a System.Timers.Timer.
' A dedicated thread starts the timer and spins until timerCountActive is set False, then stops
' and disposes it.
Imports System.Windows.Forms 'imports para label

Public Class TimerCount
Public Event timerToggle(ByVal sender As TimerCount, ByVal LBL As Label)
Public mylbl As Label
Private myTimer As Timers.Timer
Private TimerThread As Threading.Thread
Private Counter As Integer = 0
Public timerCountActive As Boolean = True
Public timerCountThreadActive As Boolean = True
Public Sub New(ByVal interval As Integer, ByVal LBL As Label)
    mylbl = LBL
    myTimer = New Timers.Timer()
    AddHandler myTimer.Elapsed, AddressOf ontimeEvent
    myTimer.Interval = interval
    TimerThread = New Threading.Thread(AddressOf timerRunning)
    TimerThread.Start()
    timerCountThreadActive = True
End Sub
Private Sub timerRunning()
    myTimer.Start()
    While Threading.Volatile.Read(timerCountActive) = True
    End While
    myTimer.Stop()
    myTimer.Dispose()
    Threading.Thread.CurrentThread.Abort()
End Sub
Private Sub ontimeEvent()
    ' Elapsed fires on a thread-pool thread, so handlers that touch the label must marshal the
    ' call to its UI thread.
    RaiseEvent timerToggle(Me, mylbl)
End Sub
End Class
