' Stand-in for the System.Speech recognizer used by SpeechModel: only the members SpeechModel
' calls. Its "default audio device" is the program's standard input, one line an utterance.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Threading

Namespace Recognition

    Public Class SpeechRecognitionEngine
        Implements IDisposable
        Public Event SpeechRecognized As EventHandler(Of SpeechRecognizedEventArgs)
        Public Event SpeechRecognitionRejected As EventHandler(Of SpeechRecognitionRejectedEventArgs)
        Public Event RecognizeCompleted As EventHandler(Of RecognizeCompletedEventArgs)

        ' Lines of standard input not yet taken, shared by all engines. One reader thread fills
        ' it; Gate guards it and the recognition state of every engine.
        Private Shared ReadOnly Gate As New Object
        Private Shared ReadOnly Lines As New Queue(Of String)
        Private Shared InputEnded As Boolean
        Private Shared Reader As Thread

        Private ReadOnly Grammars As New List(Of Grammar)
        ' The recognition in progress, or Nothing. It stays in progress after it has taken its
        ' line until its events have been raised, so a cancel or a new RecognizeAsync from a
        ' SpeechRecognized handler neither loses that line nor starts a second recognition.
        Private Current As Object
        Private Delivering As Boolean

        ' The culture is accepted as is: every culture has a "recognizer" here.
        Public Sub New(culture As CultureInfo)
        End Sub

        ' Standard input needs no opening; it is read from the first RecognizeAsync on.
        Public Sub SetInputToDefaultAudioDevice()
        End Sub

        Public Sub LoadGrammar(grammar As Grammar)
            SyncLock Gate
                Grammars.Add(grammar)
            End SyncLock
        End Sub

        ' Returns at once; the next line is then taken on a background thread and its events
        ' are raised on the SynchronizationContext current now (directly if there is none).
        ' At the end of input the recognition never completes.
        Public Sub RecognizeAsync()
            Dim context = SynchronizationContext.Current
            Dim ticket As New Object
            SyncLock Gate
                If Current IsNot Nothing Then Throw New InvalidOperationException("A recognition is already in progress.")
                Current = ticket
                If Reader Is Nothing Then
                    Reader = New Thread(AddressOf ReadInput) With {.IsBackground = True}
                    Reader.Start()
                End If
            End SyncLock
            Dim listener As New Thread(Sub() Listen(ticket, context)) With {.IsBackground = True}
            listener.Start()
        End Sub

        ' Stops a recognition still waiting for its line and raises RecognizeCompleted on the
        ' calling thread. One that has already taken its line completes by itself.
        Public Sub RecognizeAsyncCancel()
            SyncLock Gate
                If Current Is Nothing OrElse Delivering Then Return
                Current = Nothing
                Monitor.PulseAll(Gate)
            End SyncLock
            RaiseEvent RecognizeCompleted(Me, New RecognizeCompletedEventArgs())
        End Sub

        ' Stops a recognition still waiting for its line, raising no event, so that line is left
        ' for the next engine.
        Public Sub Dispose() Implements IDisposable.Dispose
            SyncLock Gate
                If Not Delivering Then Current = Nothing
                Monitor.PulseAll(Gate)
            End SyncLock
        End Sub

        Private Shared Sub ReadInput()
            Do
                Dim line = Console.In.ReadLine()
                SyncLock Gate
                    If line Is Nothing Then InputEnded = True Else Lines.Enqueue(line)
                    Monitor.PulseAll(Gate)
                End SyncLock
                If line Is Nothing Then Return
            Loop
        End Sub

        Private Sub Listen(ticket As Object, context As SynchronizationContext)
            Dim line As String
            SyncLock Gate
                Do While Current Is ticket AndAlso Lines.Count = 0 AndAlso Not InputEnded
                    Monitor.Wait(Gate)
                Loop
                If Current IsNot ticket OrElse Lines.Count = 0 Then Return
                line = Lines.Dequeue()
                Delivering = True
            End SyncLock
            If context Is Nothing Then Deliver(line) Else context.Post(AddressOf Deliver, line)
        End Sub

        Private Sub Deliver(state As Object)
            Dim heard = CStr(state).Trim()
            Dim match As String = Nothing
            SyncLock Gate
                For Each g In Grammars
                    For Each element In g.Document.Root.Elements
                        For Each alternative In element.Alternatives
                            If match Is Nothing AndAlso String.Equals(alternative, heard, StringComparison.OrdinalIgnoreCase) Then match = alternative
                        Next
                    Next
                Next
            End SyncLock
            If match IsNot Nothing Then
                RaiseEvent SpeechRecognized(Me, New SpeechRecognizedEventArgs(New RecognitionResult(match)))
            Else
                RaiseEvent SpeechRecognitionRejected(Me, New SpeechRecognitionRejectedEventArgs(New RecognitionResult(heard)))
            End If
            SyncLock Gate
                Current = Nothing
                Delivering = False
            End SyncLock
            RaiseEvent RecognizeCompleted(Me, New RecognizeCompletedEventArgs())
        End Sub
    End Class

    Public Class Grammar
        Friend ReadOnly Document As SrgsGrammar.SrgsDocument

        Public Sub New(document As SrgsGrammar.SrgsDocument)
            Me.Document = document
        End Sub
    End Class

    Public Class RecognitionResult
        Public ReadOnly Property Text As String

        Friend Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class RecognitionEventArgs
        Inherits EventArgs

        Public ReadOnly Property Result As RecognitionResult

        Friend Sub New(result As RecognitionResult)
            Me.Result = result
        End Sub
    End Class

    Public Class SpeechRecognizedEventArgs
        Inherits RecognitionEventArgs

        Friend Sub New(result As RecognitionResult)
            MyBase.New(result)
        End Sub
    End Class

    ' Result.Text is the line as heard, trimmed.
    Public Class SpeechRecognitionRejectedEventArgs
        Inherits RecognitionEventArgs

        Friend Sub New(result As RecognitionResult)
            MyBase.New(result)
        End Sub
    End Class

    Public Class RecognizeCompletedEventArgs
        Inherits EventArgs

        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace Recognition.SrgsGrammar

    Public Class SrgsDocument
        Public ReadOnly Property Rules As New List(Of SrgsRule)
        Public Property Root As SrgsRule
    End Class

    Public Class SrgsRule
        Friend ReadOnly Elements As New List(Of SrgsOneOf)

        ' The id is not needed: only the document's root rule is listened for.
        Public Sub New(id As String)
        End Sub

        Public Sub Add(element As SrgsOneOf)
            Elements.Add(element)
        End Sub
    End Class

    ' Each alternative is one whole phrase.
    Public Class SrgsOneOf
        Friend ReadOnly Alternatives As String()

        Public Sub New(ParamArray alternatives As String())
            Me.Alternatives = CType(alternatives.Clone(), String())
        End Sub
    End Class

End Namespace
