' Raises timerToggle with the constructor's button on every Elapsed tick of a System.Timers.Timer,
' and raises timeOutServer once every 51 ticks. A dedicated thread starts the timer and lives
' until timerBlinkActive is set False, then stops and disposes it.
Imports System.Windows.Forms

Public Class TimerBlink
Public Event timerToggle(ByVal sender As TimerBlink, ByVal BTN As Button)
Public Event timeOutServer(ByVal sender As TimerBlink)
Public Butn As Button
Private myTimer As Timers.Timer
Private TimerThread As Threading.Thread
Private Counter As Integer = 0
Public timerBlinkActive As Boolean = True
Public timerBlinkThreadActive As Boolean = True
Public Sub New(ByVal interval As Integer, ByVal BTN As Button)
    Butn = BTN
    myTimer = New Timers.Timer()
    AddHandler myTimer.Elapsed, AddressOf ontimeEvent
    myTimer.Interval = interval
    TimerThread = New Threading.Thread(AddressOf timerRunning)
    TimerThread.Start()
    timerBlinkThreadActive = True
End Sub
Private Sub timerRunning()
    myTimer.Start()
    While timerBlinkActive = True
    End While
    myTimer.Stop()
    myTimer.Dispose()
    Threading.Thread.CurrentThread.Abort()
End Sub
Private Sub ontimeEvent()
    RaiseEvent timerToggle(Me, Butn)
    Counter = Counter + 1
    ' Counter reaches 51 on the 51st tick, which fires timeOutServer and restarts the count at 0.
    If Counter > 50 Then
        RaiseEvent timeOutServer(Me)
        Counter = 0
    End If
    Threading.Thread.CurrentThread.Abort()
End Sub
End Class
