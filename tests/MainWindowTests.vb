Imports SpeechLib

Public Class MainWindowTests
    <Fact>
    Public Sub StartsIntoTheMainWindow()
        Dim main As Form1 = Program.Start()
        Program.OnUi(main, Sub()
                               Assert.EndsWith("chime.wav", CStr(main.DBSounds.Items(0)))
                               Assert.Equal(0, X10WavPlayer.My.MyProject.Forms.Extras.ComboBoxVoices.SelectedIndex)
                               Assert.Equal("Stand-in Anna", main.tts.Voice.GetDescription())
                               Assert.True(main.TtsRb.Checked)
                           End Sub)
        Program.Quit(main)
    End Sub

    <Fact>
    Public Sub SetVoiceSavesTheSettingsAndTheMainWindowAppliesThem()
        Dim settings As String = Application.StartupPath & "\MySettings.xml"
        Try
            Dim main As Form1 = Program.Start()
            Program.OnUi(main, Sub()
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
            Program.Quit(main)
            ' The next start reads the saved voice back.
            main = Program.Start()
            Program.OnUi(main, Sub()
                                   Assert.Equal("Stand-in Clara", main.tts.Voice.GetDescription())
                                   Assert.Equal(40, main.tts.Volume)
                               End Sub)
            Program.Quit(main)
        Finally
            File.Delete(settings)
        End Try
    End Sub

    <Fact>
    Public Sub TestSoundSpeaksTheTextOnce()
        Dim main As Form1 = Program.Start()
        Program.OnUi(main, Sub()
                               main.Tbox.Text = "Front door"
                               main.TestBn.PerformClick()
                           End Sub)
        Program.WaitFor(main, Function() (main.tts.Status.RunningState And SpeechRunState.SRSEDone) <> 0)
        Assert.Equal({"[Stand-in Anna, rate 0, volume 100] Front door"}, Program.Spoken.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        Program.Quit(main)
    End Sub

    <Fact>
    Public Sub TestSoundWithNoSoundFileSaysSo()
        Dim main As Form1 = Program.Start()
        Program.OnUi(main, Sub()
                               main.PlayRb.Checked = True
                               main.BeginInvoke(Sub() main.TestBn.PerformClick())
                           End Sub)
        Program.WaitFor(main, Function() Program.Spoken.ToString().Contains("Unable to play or locate file!"))
        Program.OnUi(main, Sub() Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name.Contains("MessageBox")).Close())
        Program.WaitFor(main, Function() Application.OpenForms.Count = 1)
        Program.Quit(main)
    End Sub

    <Fact>
    Public Sub ChoosingAVoiceInTtsSettingsSpeaksTheSampleInIt()
        Dim main As Form1 = Program.Start()
        Program.OnUi(main, Sub()
                               main.AdditionalOptionsToolStripMenuItem.PerformClick()
                               Dim ext As Extras = Program.Opened(Of Extras)()
                               ext.ComboBoxVoices.SelectedIndex = 1
                               Assert.Equal("Stand-in Ben", main.tts.Voice.GetDescription())
                               ext.SpeakBn.PerformClick()
                               Assert.Contains("[Stand-in Ben, rate 0, volume 100] Walcome", Program.Spoken.ToString())
                           End Sub)
        Program.Quit(main)
    End Sub
End Class
