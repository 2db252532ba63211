<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class config
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(config))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpDither = New System.Windows.Forms.GroupBox()
        Me.optDither4 = New System.Windows.Forms.RadioButton()
        Me.optDither3 = New System.Windows.Forms.RadioButton()
        Me.optDither2 = New System.Windows.Forms.RadioButton()
        Me.optDither1 = New System.Windows.Forms.RadioButton()
        Me.optDither0 = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.groupClipping = New System.Windows.Forms.GroupBox()
        Me.chkClipping = New System.Windows.Forms.CheckBox()
        Me.groupGainType = New System.Windows.Forms.GroupBox()
        Me.optGainTypeAlbum = New System.Windows.Forms.RadioButton()
        Me.optGainTypeTrack = New System.Windows.Forms.RadioButton()
        Me.groupOther = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numExtraGain = New System.Windows.Forms.NumericUpDown()
        Me.chk6DBHardLimiter = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpDither.SuspendLayout
        Me.groupClipping.SuspendLayout
        Me.groupGainType.SuspendLayout
        Me.groupOther.SuspendLayout
        CType(Me.numExtraGain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 89)
        Me.Panel1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "WaveGain Configuration"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(49, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = false
        '
        'grpDither
        '
        Me.grpDither.Controls.Add(Me.optDither4)
        Me.grpDither.Controls.Add(Me.optDither3)
        Me.grpDither.Controls.Add(Me.optDither2)
        Me.grpDither.Controls.Add(Me.optDither1)
        Me.grpDither.Controls.Add(Me.optDither0)
        Me.grpDither.Location = New System.Drawing.Point(3, 98)
        Me.grpDither.Name = "grpDither"
        Me.grpDither.Size = New System.Drawing.Size(394, 148)
        Me.grpDither.TabIndex = 9
        Me.grpDither.TabStop = false
        Me.grpDither.Text = "Dither"
        '
        'optDither4
        '
        Me.optDither4.AutoSize = true
        Me.optDither4.Location = New System.Drawing.Point(10, 113)
        Me.optDither4.Name = "optDither4"
        Me.optDither4.Size = New System.Drawing.Size(194, 17)
        Me.optDither4.TabIndex = 4
        Me.optDither4.Text = "Dither with Heavy Noise Shaping"
        Me.optDither4.UseVisualStyleBackColor = true
        '
        'optDither3
        '
        Me.optDither3.AutoSize = true
        Me.optDither3.Location = New System.Drawing.Point(10, 90)
        Me.optDither3.Name = "optDither3"
        Me.optDither3.Size = New System.Drawing.Size(206, 17)
        Me.optDither3.TabIndex = 3
        Me.optDither3.Text = "Dither with Medium Noise Shaping"
        Me.optDither3.UseVisualStyleBackColor = true
        '
        'optDither2
        '
        Me.optDither2.AutoSize = true
        Me.optDither2.Location = New System.Drawing.Point(10, 67)
        Me.optDither2.Name = "optDither2"
        Me.optDither2.Size = New System.Drawing.Size(190, 17)
        Me.optDither2.TabIndex = 2
        Me.optDither2.Text = "Dither with Light Noise Shaping"
        Me.optDither2.UseVisualStyleBackColor = true
        '
        'optDither1
        '
        Me.optDither1.AutoSize = true
        Me.optDither1.Location = New System.Drawing.Point(10, 44)
        Me.optDither1.Name = "optDither1"
        Me.optDither1.Size = New System.Drawing.Size(179, 17)
        Me.optDither1.TabIndex = 1
        Me.optDither1.Text = "Dither without Noise Shaping"
        Me.optDither1.UseVisualStyleBackColor = true
        '
        'optDither0
        '
        Me.optDither0.AutoSize = true
        Me.optDither0.Checked = true
        Me.optDither0.Location = New System.Drawing.Point(10, 21)
        Me.optDither0.Name = "optDither0"
        Me.optDither0.Size = New System.Drawing.Size(75, 17)
        Me.optDither0.TabIndex = 0
        Me.optDither0.TabStop = true
        Me.optDither0.Text = "Dither off"
        Me.optDither0.UseVisualStyleBackColor = true
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(232, 467)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 23)
        Me.BtnSave.TabIndex = 14
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = true
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(313, 467)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'groupClipping
        '
        Me.groupClipping.Controls.Add(Me.chkClipping)
        Me.groupClipping.Location = New System.Drawing.Point(3, 252)
        Me.groupClipping.Name = "groupClipping"
        Me.groupClipping.Size = New System.Drawing.Size(394, 55)
        Me.groupClipping.TabIndex = 15
        Me.groupClipping.TabStop = false
        Me.groupClipping.Text = "Clipping"
        '
        'chkClipping
        '
        Me.chkClipping.AutoSize = true
        Me.chkClipping.Location = New System.Drawing.Point(10, 21)
        Me.chkClipping.Name = "chkClipping"
        Me.chkClipping.Size = New System.Drawing.Size(145, 17)
        Me.chkClipping.TabIndex = 0
        Me.chkClipping.Text = "No clipping prevention"
        Me.chkClipping.UseVisualStyleBackColor = true
        '
        'groupGainType
        '
        Me.groupGainType.Controls.Add(Me.optGainTypeAlbum)
        Me.groupGainType.Controls.Add(Me.optGainTypeTrack)
        Me.groupGainType.Location = New System.Drawing.Point(3, 313)
        Me.groupGainType.Name = "groupGainType"
        Me.groupGainType.Size = New System.Drawing.Size(394, 53)
        Me.groupGainType.TabIndex = 16
        Me.groupGainType.TabStop = false
        Me.groupGainType.Text = "Gain type"
        '
        'optGainTypeAlbum
        '
        Me.optGainTypeAlbum.AutoSize = true
        Me.optGainTypeAlbum.Location = New System.Drawing.Point(191, 21)
        Me.optGainTypeAlbum.Name = "optGainTypeAlbum"
        Me.optGainTypeAlbum.Size = New System.Drawing.Size(84, 17)
        Me.optGainTypeAlbum.TabIndex = 1
        Me.optGainTypeAlbum.Text = "Album gain"
        Me.optGainTypeAlbum.UseVisualStyleBackColor = true
        '
        'optGainTypeTrack
        '
        Me.optGainTypeTrack.AutoSize = true
        Me.optGainTypeTrack.Checked = true
        Me.optGainTypeTrack.Location = New System.Drawing.Point(10, 21)
        Me.optGainTypeTrack.Name = "optGainTypeTrack"
        Me.optGainTypeTrack.Size = New System.Drawing.Size(77, 17)
        Me.optGainTypeTrack.TabIndex = 0
        Me.optGainTypeTrack.TabStop = true
        Me.optGainTypeTrack.Text = "Track gain"
        Me.optGainTypeTrack.UseVisualStyleBackColor = true
        '
        'groupOther
        '
        Me.groupOther.Controls.Add(Me.Label3)
        Me.groupOther.Controls.Add(Me.numExtraGain)
        Me.groupOther.Controls.Add(Me.chk6DBHardLimiter)
        Me.groupOther.Controls.Add(Me.Label2)
        Me.groupOther.Location = New System.Drawing.Point(3, 372)
        Me.groupOther.Name = "groupOther"
        Me.groupOther.Size = New System.Drawing.Size(394, 89)
        Me.groupOther.TabIndex = 17
        Me.groupOther.TabStop = false
        Me.groupOther.Text = "Other"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(179, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "dB"
        '
        'numExtraGain
        '
        Me.numExtraGain.DecimalPlaces = 1
        Me.numExtraGain.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numExtraGain.Location = New System.Drawing.Point(115, 24)
        Me.numExtraGain.Name = "numExtraGain"
        Me.numExtraGain.ReadOnly = true
        Me.numExtraGain.Size = New System.Drawing.Size(56, 22)
        Me.numExtraGain.TabIndex = 2
        '
        'chk6DBHardLimiter
        '
        Me.chk6DBHardLimiter.AutoSize = true
        Me.chk6DBHardLimiter.Location = New System.Drawing.Point(12, 57)
        Me.chk6DBHardLimiter.Name = "chk6DBHardLimiter"
        Me.chk6DBHardLimiter.Size = New System.Drawing.Size(111, 17)
        Me.chk6DBHardLimiter.TabIndex = 1
        Me.chk6DBHardLimiter.Text = "6 dB hard limiter"
        Me.chk6DBHardLimiter.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(9, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Extra gain :"
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 502)
        Me.Controls.Add(Me.groupOther)
        Me.Controls.Add(Me.groupGainType)
        Me.Controls.Add(Me.groupClipping)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpDither)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpDither.ResumeLayout(false)
        Me.grpDither.PerformLayout
        Me.groupClipping.ResumeLayout(false)
        Me.groupClipping.PerformLayout
        Me.groupGainType.ResumeLayout(false)
        Me.groupGainType.PerformLayout
        Me.groupOther.ResumeLayout(false)
        Me.groupOther.PerformLayout
        CType(Me.numExtraGain,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpDither As System.Windows.Forms.GroupBox
    Friend WithEvents optDither4 As System.Windows.Forms.RadioButton
    Friend WithEvents optDither3 As System.Windows.Forms.RadioButton
    Friend WithEvents optDither2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDither1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDither0 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents groupClipping As System.Windows.Forms.GroupBox
    Friend WithEvents chkClipping As System.Windows.Forms.CheckBox
    Friend WithEvents groupGainType As System.Windows.Forms.GroupBox
    Friend WithEvents optGainTypeAlbum As System.Windows.Forms.RadioButton
    Friend WithEvents optGainTypeTrack As System.Windows.Forms.RadioButton
    Friend WithEvents groupOther As System.Windows.Forms.GroupBox
    Friend WithEvents chk6DBHardLimiter As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numExtraGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
