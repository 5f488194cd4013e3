<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateBatchFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdditionalOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateWaveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CBrepeater = New System.Windows.Forms.ComboBox()
        Me.DBSounds = New System.Windows.Forms.ComboBox()
        Me.PlayRb = New System.Windows.Forms.RadioButton()
        Me.TtsRb = New System.Windows.Forms.RadioButton()
        Me.Tbox = New System.Windows.Forms.RichTextBox()
        Me.TestBn = New System.Windows.Forms.Button()
        Me.BnStop = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(260, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateBatchFileToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CreateBatchFileToolStripMenuItem
        '
        Me.CreateBatchFileToolStripMenuItem.Name = "CreateBatchFileToolStripMenuItem"
        Me.CreateBatchFileToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CreateBatchFileToolStripMenuItem.Text = "Create &Batch file"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdditionalOptionsToolStripMenuItem, Me.CreateWaveFileToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'AdditionalOptionsToolStripMenuItem
        '
        Me.AdditionalOptionsToolStripMenuItem.Name = "AdditionalOptionsToolStripMenuItem"
        Me.AdditionalOptionsToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AdditionalOptionsToolStripMenuItem.Text = "TTS Settings"
        '
        'CreateWaveFileToolStripMenuItem
        '
        Me.CreateWaveFileToolStripMenuItem.Name = "CreateWaveFileToolStripMenuItem"
        Me.CreateWaveFileToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CreateWaveFileToolStripMenuItem.Text = "&Open Sound Recorder"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem1})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.AboutToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'CBrepeater
        '
        Me.CBrepeater.FormattingEnabled = True
        Me.CBrepeater.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CBrepeater.Location = New System.Drawing.Point(121, 50)
        Me.CBrepeater.Name = "CBrepeater"
        Me.CBrepeater.Size = New System.Drawing.Size(139, 21)
        Me.CBrepeater.TabIndex = 11
        '
        'DBSounds
        '
        Me.DBSounds.FormattingEnabled = True
        Me.DBSounds.Location = New System.Drawing.Point(121, 27)
        Me.DBSounds.Name = "DBSounds"
        Me.DBSounds.Size = New System.Drawing.Size(139, 21)
        Me.DBSounds.TabIndex = 14
        '
        'PlayRb
        '
        Me.PlayRb.AutoSize = True
        Me.PlayRb.Location = New System.Drawing.Point(0, 28)
        Me.PlayRb.Name = "PlayRb"
        Me.PlayRb.Size = New System.Drawing.Size(111, 17)
        Me.PlayRb.TabIndex = 16
        Me.PlayRb.TabStop = True
        Me.PlayRb.Text = "Use Sound File"
        Me.PlayRb.UseVisualStyleBackColor = True
        '
        'TtsRb
        '
        Me.TtsRb.AutoSize = True
        Me.TtsRb.Location = New System.Drawing.Point(0, 54)
        Me.TtsRb.Name = "TtsRb"
        Me.TtsRb.Size = New System.Drawing.Size(115, 17)
        Me.TtsRb.TabIndex = 17
        Me.TtsRb.TabStop = True
        Me.TtsRb.Text = "Use TTS Sound"
        Me.TtsRb.UseVisualStyleBackColor = True
        '
        'Tbox
        '
        Me.Tbox.Location = New System.Drawing.Point(0, 77)
        Me.Tbox.Name = "Tbox"
        Me.Tbox.Size = New System.Drawing.Size(260, 71)
        Me.Tbox.TabIndex = 18
        Me.Tbox.Text = "Type the text you wish spoken here! The program uses SAPI5 TTS For the text to sp" &
    "eech Option!"
        '
        'TestBn
        '
        Me.TestBn.BackColor = System.Drawing.Color.Lime
        Me.TestBn.Location = New System.Drawing.Point(159, 154)
        Me.TestBn.Name = "TestBn"
        Me.TestBn.Size = New System.Drawing.Size(95, 23)
        Me.TestBn.TabIndex = 19
        Me.TestBn.Text = "Test Sound >"
        Me.TestBn.UseVisualStyleBackColor = False
        '
        'BnStop
        '
        Me.BnStop.BackColor = System.Drawing.Color.Red
        Me.BnStop.Location = New System.Drawing.Point(87, 154)
        Me.BnStop.Name = "BnStop"
        Me.BnStop.Size = New System.Drawing.Size(66, 23)
        Me.BnStop.TabIndex = 27
        Me.BnStop.Text = "Stop II"
        Me.BnStop.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(6, 154)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 180)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BnStop)
        Me.Controls.Add(Me.TestBn)
        Me.Controls.Add(Me.Tbox)
        Me.Controls.Add(Me.TtsRb)
        Me.Controls.Add(Me.PlayRb)
        Me.Controls.Add(Me.DBSounds)
        Me.Controls.Add(Me.CBrepeater)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(268, 228)
        Me.Name = "Form1"
        Me.Text = "X10WavPlayer"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CBrepeater As System.Windows.Forms.ComboBox
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateWaveFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DBSounds As System.Windows.Forms.ComboBox
    Friend WithEvents PlayRb As System.Windows.Forms.RadioButton
    Friend WithEvents TtsRb As System.Windows.Forms.RadioButton
    Friend WithEvents Tbox As System.Windows.Forms.RichTextBox
    Friend WithEvents TestBn As System.Windows.Forms.Button
    Friend WithEvents BnStop As System.Windows.Forms.Button
    Friend WithEvents CreateBatchFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdditionalOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
