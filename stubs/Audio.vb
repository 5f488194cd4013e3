' Stand-in for one member of Visual Basic's run-time under Mono: there Audio.Play does not throw
' for a missing file but fails later on a worker thread, ending the program. Compiled into the
' program; Play throws FileNotFoundException as on .NET and otherwise hands on to the real Play.
Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _audio As New CheckedAudio

        Public Shadows ReadOnly Property Audio As CheckedAudio
            Get
                Return _audio
            End Get
        End Property
    End Class

    Friend Class CheckedAudio
        Inherits Microsoft.VisualBasic.Devices.Audio

        Public Shadows Sub Play(location As String)
            If Not System.IO.File.Exists(location) Then Throw New System.IO.FileNotFoundException("File not found", location)
            MyBase.Play(location)
        End Sub
    End Class
End Namespace
