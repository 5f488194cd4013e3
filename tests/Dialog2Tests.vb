Public Class Dialog2Tests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Quit()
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
                         Assert.Equal("""" & exe & """ ""Mail is here"" 2", Program.Opened(Of Dialog2)().CommandTb.Text)
                     End Sub)
    End Sub
End Class
