' Runs the program in the test process the way it starts itself, on a thread of its own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Program
    ' What the speech and player stand-ins write while the program runs in this process.
    Public ReadOnly Spoken As New StringWriter
    Private _main As Form1

    ' Starts the program through My.Application and hands back its main window once shown.
    Function Start() As Form1
        Spoken.GetStringBuilder().Clear()
        Console.SetOut(TextWriter.Synchronized(Spoken))
        Dim main As Form1 = Nothing
        Dim shown As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 main = X10WavPlayer.My.MyProject.Forms.Form1
                                 AddHandler main.Shown, Sub() shown.Set()
                                 X10WavPlayer.My.MyProject.Application.Run(New String() {})
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Assert.True(shown.WaitOne(20000), "the main window did not show")
        _main = main
        Return main
    End Function

    ' Runs an action on the program's thread.
    Sub OnUi(action As Action)
        _main.Invoke(action)
    End Sub

    ' Waits until the condition, read on the program's thread, holds.
    Sub WaitFor(condition As Func(Of Boolean))
        Dim until As DateTime = DateTime.Now.AddSeconds(20)
        While Not CBool(_main.Invoke(condition))
            Assert.True(DateTime.Now < until, "timed out: " & Spoken.ToString())
            Thread.Sleep(50)
        End While
    End Sub

    ' Closes every window the program last started opened, the main window last, which ends it.
    Sub Quit()
        If _main Is Nothing Then Return
        OnUi(Sub()
                 For Each opened As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                     opened.Close()
                 Next
             End Sub)
        _main = Nothing
    End Sub

    ' The window of the given kind that the program opened last.
    Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function
End Module
