''' <summary>
''' Builds a command line that reruns the program with Form1's current choice: the quoted executable
''' path, then the quoted DBSounds text or, when TtsRb is checked, the Tbox text, then CBrepeater's
''' text. OK asks for a file, writes the line ending in CRLF and sets DialogResult OK; the form
''' closes either way.
''' </summary>
Public Class Dialog2

    Private Sub Dialog2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same arguments Form1_Load parses: the sound file's name in Sounds, or the text, then the repeat.
        Dim choice As String = Form1.DBSounds.Text
        If Form1.TtsRb.Checked = True Then choice = Form1.Tbox.Text
        CommandTb.Text = """" & System.Reflection.Assembly.GetExecutingAssembly.Location & """ """ & choice & """ " & Form1.CBrepeater.Text
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IO.File.WriteAllText(SaveFileDialog1.FileName, CommandTb.Text & vbCrLf)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
End Class
