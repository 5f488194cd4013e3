<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Extras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Extras))
        Me.BnSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SliderSpeech = New System.Windows.Forms.TrackBar
        Me.SliderVolume = New System.Windows.Forms.TrackBar
        Me.LabelRatePos = New System.Windows.Forms.Label
        Me.LabelVolumePos = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.SpeakBn = New System.Windows.Forms.Button
        Me.ComboBoxVoices = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        CType(Me.SliderSpeech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SliderVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BnSave
        '
        Me.BnSave.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BnSave.Location = New System.Drawing.Point(43, 138)
        Me.BnSave.Name = "BnSave"
        Me.BnSave.Size = New System.Drawing.Size(92, 21)
        Me.BnSave.TabIndex = 59
        Me.BnSave.Text = "Set Voice"
        Me.BnSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Note: Use the Rate slider to alter the Voice"
        '
        'SliderSpeech
        '
        Me.SliderSpeech.Location = New System.Drawing.Point(90, 45)
        Me.SliderSpeech.MaximumSize = New System.Drawing.Size(125, 30)
        Me.SliderSpeech.Minimum = -10
        Me.SliderSpeech.Name = "SliderSpeech"
        Me.SliderSpeech.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SliderSpeech.RightToLeftLayout = True
        Me.SliderSpeech.Size = New System.Drawing.Size(125, 30)
        Me.SliderSpeech.TabIndex = 49
        Me.SliderSpeech.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'SliderVolume
        '
        Me.SliderVolume.Location = New System.Drawing.Point(90, 4)
        Me.SliderVolume.Maximum = 100
        Me.SliderVolume.MaximumSize = New System.Drawing.Size(125, 30)
        Me.SliderVolume.Name = "SliderVolume"
        Me.SliderVolume.Size = New System.Drawing.Size(125, 30)
        Me.SliderVolume.SmallChange = 5
        Me.SliderVolume.TabIndex = 57
        Me.SliderVolume.TickFrequency = 4
        Me.SliderVolume.Value = 99
        '
        'LabelRatePos
        '
        Me.LabelRatePos.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LabelRatePos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRatePos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRatePos.ForeColor = System.Drawing.Color.Red
        Me.LabelRatePos.Location = New System.Drawing.Point(59, 57)
        Me.LabelRatePos.Name = "LabelRatePos"
        Me.LabelRatePos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRatePos.Size = New System.Drawing.Size(25, 17)
        Me.LabelRatePos.TabIndex = 56
        Me.LabelRatePos.Text = "0"
        Me.LabelRatePos.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelVolumePos
        '
        Me.LabelVolumePos.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LabelVolumePos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVolumePos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVolumePos.ForeColor = System.Drawing.Color.Red
        Me.LabelVolumePos.Location = New System.Drawing.Point(59, 4)
        Me.LabelVolumePos.Name = "LabelVolumePos"
        Me.LabelVolumePos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVolumePos.Size = New System.Drawing.Size(25, 17)
        Me.LabelVolumePos.TabIndex = 55
        Me.LabelVolumePos.Text = "99"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(52, 17)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "Volume"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 17)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Rate"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SpeakBn
        '
        Me.SpeakBn.BackColor = System.Drawing.SystemColors.Control
        Me.SpeakBn.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpeakBn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpeakBn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpeakBn.Image = CType(resources.GetObject("SpeakBn.Image"), System.Drawing.Image)
        Me.SpeakBn.Location = New System.Drawing.Point(141, 138)
        Me.SpeakBn.Name = "SpeakBn"
        Me.SpeakBn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpeakBn.Size = New System.Drawing.Size(68, 21)
        Me.SpeakBn.TabIndex = 52
        Me.SpeakBn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SpeakBn.UseVisualStyleBackColor = False
        '
        'ComboBoxVoices
        '
        Me.ComboBoxVoices.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxVoices.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxVoices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVoices.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxVoices.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxVoices.Location = New System.Drawing.Point(90, 110)
        Me.ComboBoxVoices.Name = "ComboBoxVoices"
        Me.ComboBoxVoices.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxVoices.Size = New System.Drawing.Size(119, 22)
        Me.ComboBoxVoices.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Voice :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Extras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(232, 173)
        Me.Controls.Add(Me.BnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SliderSpeech)
        Me.Controls.Add(Me.SliderVolume)
        Me.Controls.Add(Me.LabelRatePos)
        Me.Controls.Add(Me.LabelVolumePos)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.SpeakBn)
        Me.Controls.Add(Me.ComboBoxVoices)
        Me.Controls.Add(Me.Label12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Extras"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TTS Settings"
        CType(Me.SliderSpeech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SliderVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SliderSpeech As System.Windows.Forms.TrackBar
    Friend WithEvents SliderVolume As System.Windows.Forms.TrackBar
    Public WithEvents LabelRatePos As System.Windows.Forms.Label
    Public WithEvents LabelVolumePos As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents SpeakBn As System.Windows.Forms.Button
    Public WithEvents ComboBoxVoices As System.Windows.Forms.ComboBox
    Public WithEvents Label12 As System.Windows.Forms.Label
End Class
