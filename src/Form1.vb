' Plays a sound file from the Sounds folder next to the executable, or speaks typed text through
' SAPI, a chosen number of extra times, either from the window or from command-line arguments. On
' load the voices are listed, saved settings are read from MySettings.xml, and the Sounds folder
' is listed. If arguments are present, the mode, text or file and the repeat count are set, and
' play runs at once. The repeat count is shared between play and the stop button through the value
' field. When started from the command line, the form closes itself once the player reports
' Stopped or speech ends.
Imports WMPLib
Imports SpeechLib
Imports System.IO
Imports System.Xml.Serialization

Public Class Form1
    Public Sub New()
        InitializeComponent()
    End Sub
    Public WithEvents tts As SpVoice
    Dim IsUsingCommandLine As Boolean = False
    ''' <summary>
    ''' Holds a repeat counter as a string, converted implicitly where it is compared or
    ''' incremented.
    ''' </summary>
    Public value As String
    Private _MySettings As New PlayerClass

    Public WithEvents WMPlayer As WindowsMediaPlayer

    Dim start As Boolean
    ''' <summary>
    ''' Directory of the running assembly.
    ''' </summary>
    Public gsProgramLocation As String = System.IO.Path.GetDirectoryName( _
   System.Reflection.Assembly.GetExecutingAssembly.Location)
    Dim S As SpFileStream
    Dim dtFirstRing As DateTime
    Dim dtRingDuration As DateTime
    Dim counter As Integer = 0

    Public Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        tts = New SpVoice
        ' The voice is created before Loadinfo runs, because Loadinfo writes Volume and Rate to
        ' it.
        WMPlayer = New WindowsMediaPlayer

        For Each token As ISpeechObjectToken In tts.GetVoices 'Initalize text to speech voices
            Extras.ComboBoxVoices.Items.Add(token.GetDescription())
        Next
        Loadinfo()
        ' A negative saved voice index would leave no voice selected, so the first voice is used
        ' instead.
        If _MySettings.fvoice < 0 Then
            Extras.ComboBoxVoices.SelectedIndex = 0
        End If
        ' The voice is picked by list position, which matches because the combo box was filled
        ' from GetVoices in the same order.
        tts.Voice = tts.GetVoices.Item(Extras.ComboBoxVoices.SelectedIndex)
        If start = True Then Me.WindowState = FormWindowState.Minimized 'Hide the GUI if we need to

        ' Empty text box selects file playback, otherwise speech.
        If Tbox.Text = Nothing Then
            PlayRb.Checked = True
        Else
            TtsRb.Checked = True
        End If

        value = 1
        Dim prs() As Process
        prs = Process.GetProcessesByName("X10wavplayer") 'Stop if another copy of the program is running
        ' With value set to 1, the program exits when two or more processes with this name are
        ' running.
        If prs.Length > value Then Application.Exit() : Exit Sub
        For Each filePath As String In Directory.GetFiles(My.Application.Info.DirectoryPath & "\Sounds\", "*.*") 'Load the available Sounds into the comboboxes
            ' Only the file name is kept; play and TestBn prepend the Sounds path again.
            filePath = filePath.Replace(My.Application.Info.DirectoryPath & "\Sounds\", "")
            DBSounds.Items.Add(filePath)
        Next
        DBSounds.Text = "Select Sound File"
        CBrepeater.Text = "Select Repeat Value"

        ' The first argument is a sound file name or the text to speak, and the second is the
        ' repeat count. A missing second argument throws and ends in the message box below.
        If My.Application.CommandLineArgs.Count > 0 Then  'Parse Command line arguments
            Try
                Dim arg1 As String
                arg1 = My.Application.CommandLineArgs.Item(0)
                CBrepeater.Text = My.Application.CommandLineArgs.Item(1)
                IsUsingCommandLine = True
                ' Any other first argument is spoken as text, and the sound name is taken relative
                ' to the Sounds folder.
                If arg1.ToLower.EndsWith(".wav") Or arg1.ToLower.EndsWith(".mp3") Then PlayRb.Checked = True : Tbox.Text = Nothing : DBSounds.Text = arg1 Else Tbox.Text = arg1 : TtsRb.Checked = True
                ' Lets the controls update before playback starts.
                Application.DoEvents()
                initalizecommandline()
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Unable to parse command line arguments")
            End Try
        End If
    End Sub
    Public Sub WMPlayer_PlayStateChange(ByVal State As Integer) Handles WMPlayer.PlayStateChange
        ' The player reports Stopped after its last repetition, so the form closes there.
        If WMPlayer.status = "Stopped" Then WMPlayer.close() : Me.Close()
    End Sub
    Public Sub tts_EndStream( _
   ByVal StreamNumber As Integer, _
   ByVal StreamPosition As Object _
) Handles tts.EndStream

        If IsUsingCommandLine = True Then
            If tts.Status.RunningState = (SpeechRunState.SRSEDone Or SpeechRunState.SRSEIsSpeaking) Then
                Me.Close()
            End If
        End If

    End Sub
    Public Sub play()

        value = -1
        Application.DoEvents()
        If PlayRb.Checked = True Then
            WMPlayer.URL = My.Application.Info.DirectoryPath & "\Sounds\" & DBSounds.Text
            ' A repeat of "2" gives playCount 3: the first play plus two repeats.
            WMPlayer.settings.playCount = CBrepeater.Text + 1
            Exit Sub
        End If
        ' Starting from -1, a repeat of "2" queues speech for value -1, 0 and 1, so three times,
        ' matching the player's count. Bnstop sets value to the repeat text, which ends this loop
        ' during a DoEvents call.
        While CInt(value) < CInt(CBrepeater.Text)
            If TtsRb.Checked = True Then
                ' Async speech is queued and returns at once, so all repetitions are queued before
                ' any finishes.
                tts.Speak(Tbox.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
                value += 1
                Application.DoEvents()
                If Tbox.Text = Nothing Then
                    MessageBox.Show("Use TTS is selected!" & vbCrLf & "But there is no text to speak!")
                    Exit Sub
                End If

            End If
        End While

    End Sub

    Public Sub initalizecommandline()

        If IsUsingCommandLine = True Then
            ' Only the cmd window that started this program is asked to close.
            Dim parentId As Long = New PerformanceCounter("Process", "Creating Process ID", Process.GetCurrentProcess.ProcessName).RawValue
            For Each prs As Process In Process.GetProcessesByName("cmd") 'close the commandline window or terminal window if opened
                If prs.Id = parentId Then prs.CloseMainWindow() 'stop the executable file
            Next prs
        End If
        Me.WindowState = FormWindowState.Minimized

        play()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click

        If tts.Status.RunningState.Equals(SpeechLib.SpeechRunState.SRSEDone) Then
        End If
        Me.Close()

    End Sub

    Private Sub AboutToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem1.Click
        Dim myAbout As New frmAbout
        myAbout.Show()
    End Sub

    Private Sub CreateBatchFileToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CreateBatchFileToolStripMenuItem.Click
        Dim dlg As New Dialog2
        dlg.Show()
    End Sub

    ''' <summary>
    ''' Both recorder names are tried, and a failure to start either is ignored.
    ''' </summary>
    Private Sub CreateWaveFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateWaveFileToolStripMenuItem.Click

        Try
            Dim sRecorderInfo As New ProcessStartInfo("sndrec32.exe")
            sRecorderInfo.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(sRecorderInfo)
        Catch ex As Exception
        End Try
        Try
            Dim sRecorderInfo As New ProcessStartInfo("SoundRecorder.exe")
            sRecorderInfo.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(sRecorderInfo)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim objXmlSerialization As New XmlSerializer(GetType(PlayerClass))
        ' Writes the same file that Loadinfo reads.
        Dim objStreamWriter As TextWriter = New StreamWriter(Application.StartupPath & "\MySettings.xml")
        objXmlSerialization.Serialize(objStreamWriter, _MySettings)
        objStreamWriter.Close()
    End Sub
    Public Sub Loadinfo()
        Try
            Dim _xmlSerialization As New XmlSerializer(GetType(PlayerClass))
            Using _reader As TextReader = New StreamReader(Application.StartupPath & "\MySettings.xml")
                _MySettings = DirectCast(_xmlSerialization.Deserialize(_reader), PlayerClass)
            End Using
        Catch ex As Exception
            ' If the file is missing or unreadable, defaults stay in place and nothing is applied
            ' to the voice list or the speech engine.
            Exit Sub
        End Try

        Extras.ComboBoxVoices.SelectedIndex = _MySettings.fvoice
        tts.Volume = _MySettings.slidevolume
        tts.Rate = _MySettings.Sliderate

    End Sub

    Private Sub TestBn_Click(sender As Object, e As EventArgs) Handles TestBn.Click
        If TtsRb.Checked = True Then
            Application.DoEvents()
            ' SVSFIsXML lets the text carry SAPI XML markup.
            tts.Speak(Tbox.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFIsXML)
            Application.DoEvents()
            If Tbox.Text = Nothing Then
                MessageBox.Show("Use TTS is selected!" & vbCrLf & "But there is no text to speak!")
                Exit Sub
            End If

        End If
        If PlayRb.Checked = True Then

            ' MP3 files go through the media player; other files go through
            ' My.Computer.Audio.Play, which handles WAV.
            If DBSounds.Text.ToLower.EndsWith(".mp3") Then
                tts.Speak("playing M Pee 3", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WMPlayer.URL = My.Application.Info.DirectoryPath & "\Sounds\" & DBSounds.Text
            Else
                Try
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sounds\" & DBSounds.Text)
                Catch ex As Exception
                    tts.Speak("Unable to play or locate file!" & vbCrLf & "Did you select a Sound file?", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                    MessageBox.Show("Unable to play or locate file" & vbCrLf & "Did you select a Sound file?")
                    Exit Sub
                End Try
            End If
        End If

    End Sub

    Private Sub Bnstop_Click(sender As Object, e As EventArgs) Handles BnStop.Click
        WMPlayer.controls.stop()

        ' Setting the counter to the repeat value stops play's speech loop.
        value = CBrepeater.Text
        My.Computer.Audio.Stop()
        ' The purge flag with no text drops any queued speech.
        tts.Speak(Nothing, SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        Exit Sub

    End Sub

    Private Sub AdditionalOptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdditionalOptionsToolStripMenuItem.Click
        Dim Ext As New Extras
        Ext.Show()
    End Sub

    Private Sub Form1_Closed(eventSender As Object, eventArgs As EventArgs) Handles Me.Closed

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ' Plays a fixed WAV path.
        My.Computer.Audio.Play("c:\windows\media\ding.wav")
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
