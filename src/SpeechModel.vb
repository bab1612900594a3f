''' <summary>
''' Wraps a System.Speech recognition engine that listens on the default audio input for one phrase
''' from a fixed list, and passes on the engine's recognized, rejected and completed notifications
''' as its own events, with itself as sender. The constructor does all the setup, so RecognizerRun
''' can be called right after construction. RecognizerCancel stops a pending recognition, and
''' Dispose releases the engine.
''' </summary>
Public Class SpeechModel : Implements IDisposable
    Public ThisListening As Boolean
    Public Event SpchRecorded(sender As SpeechModel, Phrase As String)
    Public Event SpchRejected(sender As SpeechModel)
    Public Event SpchEnded(sender As SpeechModel)
    Public ThisVoice As Speech.Recognition.SpeechRecognitionEngine
    Public ThisGrammar As New Speech.Recognition.SrgsGrammar.SrgsDocument
    Public ThisWordsRule As Speech.Recognition.SrgsGrammar.SrgsRule
    Public Thiswords As Speech.Recognition.SrgsGrammar.SrgsOneOf
    Public Property Listening As Boolean
        Get
            Listening = ThisListening
        End Get
        Set(value As Boolean)
            ThisListening = value
        End Set
    End Property
    Private VoiceThread As Threading.Thread
    Public ThisCount As Integer
    Public Property Count As Integer
        Get
            Count = ThisCount
        End Get
        Set(value As Integer)
            ThisCount = value
        End Set
    End Property
    Public Sub New(LCulture As String, LGrammar As String(), Count As Integer)
        ThisListening = True
        ' LCulture must name a culture that has an installed recognizer, or construction throws
        ' here before any handler is attached.
        ThisVoice = New System.Speech.Recognition.SpeechRecognitionEngine(New Globalization.CultureInfo(LCulture))
        AddHandler ThisVoice.SpeechRecognized, AddressOf speechRecognized
        AddHandler ThisVoice.SpeechRecognitionRejected, AddressOf speechRejected
        AddHandler ThisVoice.RecognizeCompleted, AddressOf speechCompleted
        ' Only the constructing thread's culture changes, and only after the engine already has
        ' its own culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(LCulture)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LCulture)
        ThisVoice.SetInputToDefaultAudioDevice()
        ' One root rule holds a single one-of list of the LGrammar strings, so a match is exactly
        ' one whole entry: {"open","close"} matches "open" but not "open close".
        ThisGrammar = New Speech.Recognition.SrgsGrammar.SrgsDocument
        ThisWordsRule = New System.Speech.Recognition.SrgsGrammar.SrgsRule("words")
        Thiswords = New Speech.Recognition.SrgsGrammar.SrgsOneOf(LGrammar)
        ThisWordsRule.Add(Thiswords)
        ThisGrammar.Rules.Add(ThisWordsRule)
        ThisGrammar.Root = ThisWordsRule
        ThisVoice.LoadGrammar(New Speech.Recognition.Grammar(ThisGrammar))
    End Sub
    Public Sub RecognizerRun()
        ' With no mode argument the engine recognizes one phrase and then raises
        ' RecognizeCompleted, so SpchEnded follows each run.
        ThisVoice.RecognizeAsync()
    End Sub
    Public Sub RecognizerCancel()
        ThisVoice.RecognizeAsyncCancel()
    End Sub
    Private Sub speechRejected(sender As Object, e As System.Speech.Recognition.SpeechRecognitionRejectedEventArgs)
        RaiseEvent SpchRejected(Me)
    End Sub
    Private Sub speechRecognized(sender As Object, e As Speech.Recognition.RecognitionEventArgs)
        RaiseEvent SpchRecorded(Me, e.Result.Text)
    End Sub
    Private Sub speechCompleted(sender As Object, e As System.Speech.Recognition.RecognizeCompletedEventArgs)
        RaiseEvent SpchEnded(Me)
    End Sub
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ThisVoice.Dispose()
            End If
        End If
        ' Set outside the disposing check, so later calls skip the engine.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
