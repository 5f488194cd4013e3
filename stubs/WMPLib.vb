' Stand-in for WMPLib, the Windows Media Player control, which does not exist here.
' Playing a file writes its path to standard output once a pass, each pass lasting a short while.
Namespace WMPLib

    Public Class IWMPSettings
        Public Property playCount As Integer = 1
    End Class

    ''' <summary>
    ''' Only stop is offered, while the player's controls also have play and pause.
    ''' </summary>
    Public Class IWMPControls
        Private ReadOnly _player As WindowsMediaPlayer
        Friend Sub New(player As WindowsMediaPlayer)
            _player = player
        End Sub
        Public Sub [stop]()
            _player.StopPlaying()
        End Sub
    End Class

    Public Class WindowsMediaPlayer
        Private Const PassMilliseconds As Integer = 300
        Private Const Stopped As Integer = 1
        Private ReadOnly _context As SynchronizationContext
        Private _url As String = ""
        Private _playing As Integer
        Private _passesLeft As Integer
        Private _timer As Timer

        Public ReadOnly Property settings As New IWMPSettings
        Public ReadOnly Property controls As IWMPControls
        Public ReadOnly Property status As String = ""

        Public Event PlayStateChange(NewState As Integer)

        Public Sub New()
            _context = If(SynchronizationContext.Current, New SynchronizationContext)
            controls = New IWMPControls(Me)
        End Sub

        ' Setting URL starts playing that file from the next turn of the message loop.
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                StopPlaying()
                _url = value
                Dim playing As Integer = _playing
                _context.Post(Sub(state) StartPlaying(playing), Nothing)
            End Set
        End Property

        Public Sub close()
            StopPlaying()
            _url = ""
            _status = ""
        End Sub

        Private Sub StartPlaying(playing As Integer)
            If playing <> _playing Then Return
            If Not IO.File.Exists(_url) Then
                _status = "Cannot find the file " & _url
                Return
            End If
            _status = "Playing"
            _passesLeft = settings.playCount
            Pass(playing)
        End Sub

        Private Sub Pass(playing As Integer)
            If playing <> _playing Then Return
            If _passesLeft = 0 Then
                StopPlaying()
                Return
            End If
            _passesLeft -= 1
            Console.WriteLine(_url)
            Console.Out.Flush()
            _timer = New Timer(Sub(state) _context.Post(Sub(s) Pass(playing), Nothing), Nothing, PassMilliseconds, Timeout.Infinite)
        End Sub

        Friend Sub StopPlaying()
            _playing += 1
            If _status <> "Playing" Then Return
            _status = "Stopped"
            ' This stop is the only place PlayStateChange is raised here, always with state 1,
            ' while Windows Media Player also raises it for other states such as playing and media
            ' ended.
            RaiseEvent PlayStateChange(Stopped)
        End Sub
    End Class
End Namespace
