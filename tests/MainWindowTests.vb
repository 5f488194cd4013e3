Imports SpeechLib

''' <summary>
''' Each test starts the program in this process through Program.Start. xUnit builds a new instance
''' for each test and disposes it afterwards, so Dispose quits whatever that test left running.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Quit()
    End Sub

    <Fact>
    Public Sub StartsIntoTheMainWindow()
        Dim main As Form1 = Program.Start()
        Program.OnUi(Sub()
                         Assert.EndsWith("chime.wav", CStr(main.DBSounds.Items(0)))
                         Assert.Equal(0, X10WavPlayer.My.MyProject.Forms.Extras.ComboBoxVoices.SelectedIndex)
                         Assert.Equal("Stand-in Anna", main.tts.Voice.GetDescription())
                         Assert.True(main.TtsRb.Checked)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SetVoiceSavesTheSettingsAndTheMainWindowAppliesThem()
        ' The settings file sits in the program's start folder. The Finally block deletes it so
        ' that later tests start with no saved voice.
        Dim settings As String = Application.StartupPath & "\MySettings.xml"
        Try
            Dim main As Form1 = Program.Start()
            Program.OnUi(Sub()
                             main.AdditionalOptionsToolStripMenuItem.PerformClick()
                             Dim ext As Extras = Program.Opened(Of Extras)()
                             ext.ComboBoxVoices.SelectedIndex = 2
                             ext.SliderVolume.Value = 40
                             ext.SliderSpeech.Value = 5
                             ext.BnSave.PerformClick()
                             Assert.True(File.Exists(settings))
                             Assert.Equal(2, X10WavPlayer.My.MyProject.Forms.Extras.ComboBoxVoices.SelectedIndex)
                             Assert.Equal(40, main.tts.Volume)
                             Assert.Equal(5, main.tts.Rate)
                         End Sub)
            ' Closing all windows ends this Application.Run before the second Start.
            Program.Quit()
            ' The next start reads the saved voice back.
            main = Program.Start()
            Program.OnUi(Sub()
                             Assert.Equal("Stand-in Clara", main.tts.Voice.GetDescription())
                             Assert.Equal(40, main.tts.Volume)
                         End Sub)
        Finally
            File.Delete(settings)
        End Try
    End Sub

    <Fact>
    Public Sub TestSoundSpeaksTheTextOnce()
        Dim main As Form1 = Program.Start()
        Program.OnUi(Sub()
                         main.Tbox.Text = "Front door"
                         main.TestBn.PerformClick()
                     End Sub)
        ' SpVoice in stubs/SpeechLib.vb sets SRSEDone only when its queue is empty and no phrase
        ' is current, so this waits until the phrase is out. The condition is read on the
        ' program's thread.
        Program.WaitFor(Function() (main.tts.Status.RunningState And SpeechRunState.SRSEDone) <> 0)
        ' The split uses both CRLF and LF because Console.WriteLine ends lines with the platform's
        ' newline. Exactly one line shows the text was spoken once.
        Assert.Equal({"[Stand-in Anna, rate 0, volume 100] Front door"}, Program.Spoken.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub TestSoundWithNoSoundFileSaysSo()
        Dim main As Form1 = Program.Start()
        Dim answered As Boolean = False
        Program.OnUi(Sub()
                         main.PlayRb.Checked = True
                         ' BeginInvoke queues the click so that OnUi returns at once. The click
                         ' can then sit in its message box until the test closes it, and answered
                         ' turns true only after the handler returns.
                         main.BeginInvoke(Sub()
                                              main.TestBn.PerformClick()
                                              answered = True
                                          End Sub)
                     End Sub)
        Program.WaitFor(Function() Program.Spoken.ToString().Contains("Unable to play or locate file!"))
        ' The message box is found among the open forms by its type name and closed, which lets
        ' the queued click handler finish.
        Program.OnUi(Sub() Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name.Contains("MessageBox")).Close())
        Program.WaitFor(Function() answered)
    End Sub

    <Fact>
    Public Sub ChoosingAVoiceInTtsSettingsSpeaksTheSampleInIt()
        Dim main As Form1 = Program.Start()
        Program.OnUi(Sub()
                         main.AdditionalOptionsToolStripMenuItem.PerformClick()
                         Dim ext As Extras = Program.Opened(Of Extras)()
                         ext.ComboBoxVoices.SelectedIndex = 1
                         Assert.Equal("Stand-in Ben", main.tts.Voice.GetDescription())
                         ' One turn of the mouse wheel over each slider, as a user moves them.
                         Dim wheel As Reflection.MethodInfo = GetType(TrackBar).GetMethod("OnMouseWheel", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                         ' OnMouseWheel is protected, so it is called through reflection, and 120
                         ' is one wheel notch. The expected line below shows rate 0 becoming -1
                         ' and volume 100 becoming 94.
                         wheel.Invoke(ext.SliderSpeech, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
                         wheel.Invoke(ext.SliderVolume, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
                         ext.SpeakBn.PerformClick()
                         Assert.Contains("[Stand-in Ben, rate -1, volume 94] Walcome", Program.Spoken.ToString())
                     End Sub)
    End Sub

    <Fact>
    Public Sub CreateBatchFileShowsTheCommandLineOfTheChosenSoundOrText()
        Dim main As Form1 = Program.Start()
        Dim exe As String = GetType(Form1).Assembly.Location
        Program.OnUi(Sub()
                         main.CBrepeater.Text = "2"
                         main.PlayRb.Checked = True
                         main.DBSounds.SelectedIndex = 0
                         main.CreateBatchFileToolStripMenuItem.PerformClick()
                         Assert.Equal("""" & exe & """ """ & CStr(main.DBSounds.Items(0)) & """ 2", Program.Opened(Of Dialog2)().CommandTb.Text)

                         main.TtsRb.Checked = True
                         main.Tbox.Text = "Mail is here"
                         main.CreateBatchFileToolStripMenuItem.PerformClick()
                         ' Opened takes the last Dialog2 in OpenForms, so this reads the dialog
                         ' from the second click. With TtsRb checked, the text box text replaces
                         ' the sound name.
                         Assert.Equal("""" & exe & """ ""Mail is here"" 2", Program.Opened(Of Dialog2)().CommandTb.Text)
                     End Sub)
    End Sub
End Class
