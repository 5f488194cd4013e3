' Stand-in for SpeechLib, Windows' SAPI 5 speech engine, which does not exist here.
' A spoken phrase is one line on standard output naming the voice, rate and volume, and it
' takes about as long as saying it would.
Namespace SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
        SVSFIsXML = 8
    End Enum

    <Flags()> Public Enum SpeechRunState
        SRSEDone = 1
        SRSEIsSpeaking = 2
    End Enum

    Public Enum SpeechVoiceEvents
        SVEAllEvents = 33790
    End Enum

    Public Interface ISpeechObjectToken
        Function GetDescription() As String
    End Interface

    Friend Class VoiceToken
        Implements ISpeechObjectToken
        Private ReadOnly _name As String
        Public Sub New(name As String)
            _name = name
        End Sub
        Public Function GetDescription() As String Implements ISpeechObjectToken.GetDescription
            Return _name
        End Function
    End Class

    ''' <summary>
    ''' Only Item and enumeration are offered; SAPI's ISpeechObjectTokens also has a Count property.
    ''' </summary>
    Public Class ISpeechObjectTokens
        Implements IEnumerable
        Private ReadOnly _tokens As List(Of ISpeechObjectToken)
        Friend Sub New(tokens As List(Of ISpeechObjectToken))
            _tokens = tokens
        End Sub
        Public Function Item(index As Integer) As ISpeechObjectToken
            Return _tokens(index)
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _tokens.GetEnumerator()
        End Function
    End Class

    Public Class ISpeechVoiceStatus
        Private ReadOnly _voice As SpVoice
        Friend Sub New(voice As SpVoice)
            _voice = voice
        End Sub
        Public ReadOnly Property RunningState As SpeechRunState
            Get
                Return _voice.RunningState
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has no members here, unlike SAPI's SpFileStream, which opens and writes audio files.
    ''' </summary>
    Public Class SpFileStream
    End Class

    Public Class SpVoice
        ''' <summary>
        ''' A fixed list of three voices, unlike SAPI, which lists the voices installed on the
        ''' machine.
        ''' </summary>
        Private Shared ReadOnly Voices As New List(Of ISpeechObjectToken) From {
            New VoiceToken("Stand-in Anna"), New VoiceToken("Stand-in Ben"), New VoiceToken("Stand-in Clara")}
        Private Const MillisecondsPerCharacter As Double = 50

        Private Class Phrase
            Public Text As String
            Public Stream As Integer
            Public Line As String
            Public Milliseconds As Integer
            Public ReadOnly Spoken As New ManualResetEvent(False)
        End Class

        Private ReadOnly _lock As New Object
        Private ReadOnly _queue As New Queue(Of Phrase)
        Private ReadOnly _context As SynchronizationContext
        Private _current As Phrase
        Private _interrupted As Boolean
        Private _working As Boolean
        Private _unended As Integer
        Private _streams As Integer

        Public Property Voice As ISpeechObjectToken = Voices(0)
        Public Property Volume As Integer = 100
        Public Property Rate As Integer = 0
        Public Property EventInterests As SpeechVoiceEvents

        Public Event EndStream(StreamNumber As Integer, StreamPosition As Object)

        Public Sub New()
            _context = If(SynchronizationContext.Current, New SynchronizationContext)
        End Sub

        Public ReadOnly Property Status As ISpeechVoiceStatus
            Get
                Return New ISpeechVoiceStatus(Me)
            End Get
        End Property

        Friend ReadOnly Property RunningState As SpeechRunState
            Get
                SyncLock _lock
                    Dim state As SpeechRunState = 0
                    If _queue.Count = 0 AndAlso _current Is Nothing Then state = SpeechRunState.SRSEDone
                    If _unended > 0 Then state = state Or SpeechRunState.SRSEIsSpeaking
                    Return state
                End SyncLock
            End Get
        End Property

        ''' <summary>
        ''' Takes no arguments, unlike SAPI's GetVoices, which filters the voices by required and
        ''' optional attributes.
        ''' </summary>
        Public Function GetVoices() As ISpeechObjectTokens
            Return New ISpeechObjectTokens(Voices)
        End Function

        Public Function Speak(text As String, flags As SpeechVoiceSpeakFlags) As Integer
            Dim phrase As Phrase = Nothing
            SyncLock _lock
                If (flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 Then
                    _unended -= _queue.Count
                    For Each dropped As Phrase In _queue
                        dropped.Spoken.Set()
                    Next
                    _queue.Clear()
                    _interrupted = True
                    Monitor.PulseAll(_lock)
                End If
                ' Markup is only stripped from the text here, while SAPI acts on its tags, such as
                ' those that change rate or volume.
                If (flags And SpeechVoiceSpeakFlags.SVSFIsXML) <> 0 AndAlso text IsNot Nothing Then
                    text = System.Text.RegularExpressions.Regex.Replace(text, "<[^>]*>", "")
                End If
                If String.IsNullOrEmpty(text) Then Return 0
                _streams += 1
                phrase = New Phrase With {
                    .Text = text, .Stream = _streams,
                    .Line = String.Format("[{0}, rate {1}, volume {2}] {3}", Voice.GetDescription(), Rate, Volume, String.Join(" ", text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))),
                    .Milliseconds = CInt(text.Length * MillisecondsPerCharacter * Math.Pow(3, -Rate / 10.0))}
                _queue.Enqueue(phrase)
                _unended += 1
                If Not _working Then
                    _working = True
                    Dim worker As New Thread(AddressOf SpeakQueue)
                    worker.IsBackground = True
                    worker.Start()
                End If
            End SyncLock
            If (flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then phrase.Spoken.WaitOne()
            Return phrase.Stream
        End Function

        Private Sub SpeakQueue()
            SyncLock _lock
                While _queue.Count > 0
                    _current = _queue.Dequeue()
                    _interrupted = False
                    Console.WriteLine(_current.Line)
                    Console.Out.Flush()
                    Dim ends As DateTime = DateTime.Now.AddMilliseconds(_current.Milliseconds)
                    Dim remaining As TimeSpan = ends - DateTime.Now
                    While Not _interrupted AndAlso remaining > TimeSpan.Zero
                        Monitor.Wait(_lock, remaining)
                        remaining = ends - DateTime.Now
                    End While
                    Dim ended As Phrase = _current
                    _current = Nothing
                    ended.Spoken.Set()
                    _context.Post(AddressOf RaiseEndStream, ended)
                End While
                _working = False
            End SyncLock
        End Sub

        Private Sub RaiseEndStream(state As Object)
            Dim ended As Phrase = DirectCast(state, Phrase)
            RaiseEvent EndStream(ended.Stream, ended.Text.Length)
            SyncLock _lock
                _unended -= 1
            End SyncLock
        End Sub
    End Class
End Namespace
