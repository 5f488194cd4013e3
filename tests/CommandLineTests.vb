''' <summary>
''' Runs the built program under mono with command-line arguments in the form Dialog2 writes. Each
''' test checks the lines that the SpeechLib and WMPLib classes printed, and checks that the process
''' ended by itself within 20 seconds.
''' </summary>
Public Class CommandLineTests
    ' Starts the built program as its own process with the given arguments, waits for it to end by
    ' itself and returns the lines it wrote.
    Private Shared Function Run(arguments As String) As String()
        Dim start As New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """ " & arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        ' MONO_IOMAP set to all lets Mono resolve the program's backslash paths, such as
        ' Sounds\chime.wav.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program As Process = Process.Start(start)
            Dim ended As Boolean = program.WaitForExit(20000)
            ' Killing the process before the assertion keeps a hung program from outliving the
            ' failed test.
            If Not ended Then program.Kill()
            Assert.True(ended, "the program did not end by itself")
            Return program.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub TextWithRepeatTwoIsSpokenThreeTimesAndTheProgramEnds()
        ' A repeat of 2 means two plays after the first one, so three identical lines are
        ' expected.
        Assert.Equal(Enumerable.Repeat("[Stand-in Anna, rate 0, volume 100] Garage open", 3), Run("""Garage open"" 2"))
    End Sub

    <Fact>
    Public Sub ARunLeavesOpenACmdWindowThatDidNotStartIt()
        ' A copy of sleep named cmd gives an unrelated running cmd process, which must still be
        ' alive after the program ends.
        Dim cmd As String = Path.Combine(Path.GetTempPath(), "cmd")
        File.Copy("/bin/sleep", cmd, True)
        Using other As Process = Process.Start(New ProcessStartInfo(cmd, "30") With {.UseShellExecute = False})
            Run("""Garage open"" 0")
            Assert.False(other.HasExited, "a cmd that did not start the program was closed")
            other.Kill()
        End Using
        File.Delete(cmd)
    End Sub

    <Fact>
    Public Sub SoundFileWithRepeatOneIsPlayedTwiceAndTheProgramEnds()
        Dim played As String() = Run("chime.wav 1")
        Assert.Equal(2, played.Length)
        Assert.All(played, Sub(line) Assert.EndsWith("Sounds\chime.wav", line))
    End Sub
End Class
