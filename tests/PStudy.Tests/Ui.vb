Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's default forms and settings, a message loop to wait in, the
''' Enter key, and a user who answers the program's message boxes and file dialogs.
''' </summary>
Public Module Ui
    ''' <summary>The text of every message box shown, in order.</summary>
    Public ReadOnly Messages As New ConcurrentQueue(Of String)
    ''' <summary>Paths that the next file dialogs are given; an empty queue cancels a dialog.</summary>
    Public ReadOnly FileAnswers As New ConcurrentQueue(Of String)
    Private ReadOnly Answerer As Thread = StartAnswering()

    Friend ReadOnly Property Forms As Global.PStudy.My.MyProject.MyForms
        Get
            Return Global.PStudy.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Settings As Global.PStudy.My.MySettings
        Get
            Return Global.PStudy.My.MySettings.Default
        End Get
    End Property

    Private Function StartAnswering() As Thread
        Dim user As New Thread(AddressOf Answer) With {.IsBackground = True}
        user.Start()
        Return user
    End Function

    ''' <summary>Runs the message loop until condition holds; False after the time is up.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Hands Enter to the box's own message handling as a keyboard does: key down, its character, key up.</summary>
    Sub PressEnter(box As Control)
        Dim handle As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each kind As Integer In {&H100, &H102, &H101}
            handle.Invoke(box, {Message.Create(box.Handle, kind, New IntPtr(Keys.Enter), IntPtr.Zero)})
        Next
    End Sub

    Function TempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Writes lines of tab-separated fields, each field but the picture obfuscated.</summary>
    Function StudyFile(folder As String, name As String, pictureField As Integer, ParamArray lines As String()()) As String
        Dim sObs As New Global.PStudy.stringObfuscate
        Dim fileName As String = Path.Combine(folder, name)
        File.WriteAllLines(fileName, lines.Select(Function(fields) String.Join(vbTab, fields.Select(Function(field, i) If(i = pictureField, field, sObs.ObfuscateString(field))))))
        Return fileName
    End Function

    Function Picture() As String
        Using image As New Bitmap(8, 8), stream As New MemoryStream
            image.Save(stream, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(stream.ToArray())
        End Using
    End Function

    ''' <summary>Points the program at the stand-in servers on this machine.</summary>
    Sub Start()
        Settings("serverAddress") = "127.0.0.1"
        Dim seen As String = Nothing
        While Messages.TryDequeue(seen) : End While
    End Sub

    Sub CloseAll()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not form.InvokeRequired Then form.Close()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Takes the first button of every message box and gives every file dialog the next path of
    ''' FileAnswers, on whichever thread the program shows them.
    ''' </summary>
    Private Sub Answer()
        Dim handled As New HashSet(Of Form)
        Do
            Thread.Sleep(50)
            Dim open As Form()
            Try
                open = Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
                Continue Do
            End Try
            handled.RemoveWhere(Function(shown) Not shown.Visible) ' a dialog object may be shown again
            For Each form As Form In open
                If handled.Contains(form) OrElse Not form.Visible Then Continue For
                Dim type As Type = form.GetType()
                If type.Name = "MessageBoxForm" Then
                    handled.Add(form)
                    Messages.Enqueue(CStr(Field(form, "msgbox_text")))
                    Dim first As Button = CType(Field(form, "buttons"), Button())(0)
                    form.BeginInvoke(New Action(AddressOf first.PerformClick))
                ElseIf type.Name = "DialogForm" Then
                    handled.Add(form)
                    Dim dialog As Object = Field(form, "owner")
                    Dim answer As String = Nothing
                    If FileAnswers.TryDequeue(answer) Then
                        Dim nameBox As ComboBox = Field(dialog, "fileNameComboBox")
                        Dim accept As Button = Field(dialog, "openSaveButton")
                        form.BeginInvoke(New Action(Sub()
                                                        nameBox.Text = answer
                                                        accept.PerformClick()
                                                    End Sub))
                    Else
                        Dim cancel As Button = Field(dialog, "cancelButton")
                        form.BeginInvoke(New Action(AddressOf cancel.PerformClick))
                    End If
                End If
            Next
        Loop
    End Sub

    Private Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        Do
            Dim info As FieldInfo = type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If info IsNot Nothing Then Return info.GetValue(target)
            type = type.BaseType
        Loop
    End Function
End Module

''' <summary>
''' Each test starts with the program pointed at this machine and no message seen, and closes the
''' windows it opened.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Sub New()
        Ui.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub
End Class
