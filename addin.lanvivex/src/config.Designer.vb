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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.groupMode = New System.Windows.Forms.GroupBox
        Me.optQuality = New System.Windows.Forms.RadioButton
        Me.optCBR = New System.Windows.Forms.RadioButton
        Me.optVBR = New System.Windows.Forms.RadioButton
        Me.groupVBR = New System.Windows.Forms.GroupBox
        Me.numMaxBitrate = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numMinBitrate = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.groupCBR = New System.Windows.Forms.GroupBox
        Me.numBitrate = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.groupQuality = New System.Windows.Forms.GroupBox
        Me.chkManaged = New System.Windows.Forms.CheckBox
        Me.lblQuality = New System.Windows.Forms.Label
        Me.sldrQuality = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupMode.SuspendLayout()
        Me.groupVBR.SuspendLayout()
        CType(Me.numMaxBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupCBR.SuspendLayout()
        CType(Me.numBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupQuality.SuspendLayout()
        CType(Me.sldrQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 95)
        Me.Panel1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ogg Vorbis Configuration"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(49, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'groupMode
        '
        Me.groupMode.Controls.Add(Me.optQuality)
        Me.groupMode.Controls.Add(Me.optCBR)
        Me.groupMode.Controls.Add(Me.optVBR)
        Me.groupMode.Location = New System.Drawing.Point(2, 104)
        Me.groupMode.Name = "groupMode"
        Me.groupMode.Size = New System.Drawing.Size(434, 67)
        Me.groupMode.TabIndex = 6
        Me.groupMode.TabStop = False
        Me.groupMode.Text = "Mode"
        '
        'optQuality
        '
        Me.optQuality.AutoSize = True
        Me.optQuality.Checked = True
        Me.optQuality.Location = New System.Drawing.Point(313, 28)
        Me.optQuality.Name = "optQuality"
        Me.optQuality.Size = New System.Drawing.Size(61, 17)
        Me.optQuality.TabIndex = 2
        Me.optQuality.TabStop = True
        Me.optQuality.Text = "Quality"
        Me.optQuality.UseVisualStyleBackColor = True
        '
        'optCBR
        '
        Me.optCBR.AutoSize = True
        Me.optCBR.Location = New System.Drawing.Point(178, 28)
        Me.optCBR.Name = "optCBR"
        Me.optCBR.Size = New System.Drawing.Size(46, 17)
        Me.optCBR.TabIndex = 1
        Me.optCBR.Text = "CBR"
        Me.optCBR.UseVisualStyleBackColor = True
        '
        'optVBR
        '
        Me.optVBR.AutoSize = True
        Me.optVBR.Location = New System.Drawing.Point(43, 28)
        Me.optVBR.Name = "optVBR"
        Me.optVBR.Size = New System.Drawing.Size(45, 17)
        Me.optVBR.TabIndex = 0
        Me.optVBR.Text = "VBR"
        Me.optVBR.UseVisualStyleBackColor = True
        '
        'groupVBR
        '
        Me.groupVBR.Controls.Add(Me.numMaxBitrate)
        Me.groupVBR.Controls.Add(Me.Label3)
        Me.groupVBR.Controls.Add(Me.numMinBitrate)
        Me.groupVBR.Controls.Add(Me.Label2)
        Me.groupVBR.Enabled = False
        Me.groupVBR.Location = New System.Drawing.Point(2, 177)
        Me.groupVBR.Name = "groupVBR"
        Me.groupVBR.Size = New System.Drawing.Size(434, 60)
        Me.groupVBR.TabIndex = 7
        Me.groupVBR.TabStop = False
        Me.groupVBR.Text = "VBR (kbit/s)"
        '
        'numMaxBitrate
        '
        Me.numMaxBitrate.Location = New System.Drawing.Point(300, 23)
        Me.numMaxBitrate.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numMaxBitrate.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.numMaxBitrate.Name = "numMaxBitrate"
        Me.numMaxBitrate.Size = New System.Drawing.Size(100, 22)
        Me.numMaxBitrate.TabIndex = 3
        Me.numMaxBitrate.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Maximum :"
        '
        'numMinBitrate
        '
        Me.numMinBitrate.Location = New System.Drawing.Point(88, 23)
        Me.numMinBitrate.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numMinBitrate.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.numMinBitrate.Name = "numMinBitrate"
        Me.numMinBitrate.Size = New System.Drawing.Size(100, 22)
        Me.numMinBitrate.TabIndex = 1
        Me.numMinBitrate.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Minimum :"
        '
        'groupCBR
        '
        Me.groupCBR.Controls.Add(Me.numBitrate)
        Me.groupCBR.Controls.Add(Me.Label5)
        Me.groupCBR.Enabled = False
        Me.groupCBR.Location = New System.Drawing.Point(2, 243)
        Me.groupCBR.Name = "groupCBR"
        Me.groupCBR.Size = New System.Drawing.Size(434, 60)
        Me.groupCBR.TabIndex = 8
        Me.groupCBR.TabStop = False
        Me.groupCBR.Text = "CBR (kbit/s)"
        '
        'numBitrate
        '
        Me.numBitrate.Location = New System.Drawing.Point(88, 23)
        Me.numBitrate.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numBitrate.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.numBitrate.Name = "numBitrate"
        Me.numBitrate.Size = New System.Drawing.Size(100, 22)
        Me.numBitrate.TabIndex = 1
        Me.numBitrate.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bitrate :"
        '
        'groupQuality
        '
        Me.groupQuality.Controls.Add(Me.chkManaged)
        Me.groupQuality.Controls.Add(Me.lblQuality)
        Me.groupQuality.Controls.Add(Me.sldrQuality)
        Me.groupQuality.Controls.Add(Me.Label4)
        Me.groupQuality.Location = New System.Drawing.Point(2, 309)
        Me.groupQuality.Name = "groupQuality"
        Me.groupQuality.Size = New System.Drawing.Size(434, 100)
        Me.groupQuality.TabIndex = 9
        Me.groupQuality.TabStop = False
        Me.groupQuality.Text = "Quality"
        '
        'chkManaged
        '
        Me.chkManaged.AutoSize = True
        Me.chkManaged.Location = New System.Drawing.Point(88, 72)
        Me.chkManaged.Name = "chkManaged"
        Me.chkManaged.Size = New System.Drawing.Size(114, 17)
        Me.chkManaged.TabIndex = 3
        Me.chkManaged.Text = "Managed bitrate"
        Me.chkManaged.UseVisualStyleBackColor = True
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(380, 37)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(13, 13)
        Me.lblQuality.TabIndex = 2
        Me.lblQuality.Text = "3"
        '
        'sldrQuality
        '
        Me.sldrQuality.Location = New System.Drawing.Point(88, 21)
        Me.sldrQuality.Maximum = 10
        Me.sldrQuality.Minimum = -1
        Me.sldrQuality.Name = "sldrQuality"
        Me.sldrQuality.Size = New System.Drawing.Size(276, 45)
        Me.sldrQuality.TabIndex = 1
        Me.sldrQuality.Value = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Quality :"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(351, 415)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(270, 415)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 445)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupQuality)
        Me.Controls.Add(Me.groupCBR)
        Me.Controls.Add(Me.groupVBR)
        Me.Controls.Add(Me.groupMode)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupMode.ResumeLayout(False)
        Me.groupMode.PerformLayout()
        Me.groupVBR.ResumeLayout(False)
        Me.groupVBR.PerformLayout()
        CType(Me.numMaxBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupCBR.ResumeLayout(False)
        Me.groupCBR.PerformLayout()
        CType(Me.numBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupQuality.ResumeLayout(False)
        Me.groupQuality.PerformLayout()
        CType(Me.sldrQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents groupMode As System.Windows.Forms.GroupBox
    Friend WithEvents optQuality As System.Windows.Forms.RadioButton
    Friend WithEvents optCBR As System.Windows.Forms.RadioButton
    Friend WithEvents optVBR As System.Windows.Forms.RadioButton
    Friend WithEvents groupVBR As System.Windows.Forms.GroupBox
    Friend WithEvents numMaxBitrate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numMinBitrate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents groupCBR As System.Windows.Forms.GroupBox
    Friend WithEvents numBitrate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents groupQuality As System.Windows.Forms.GroupBox
    Friend WithEvents chkManaged As System.Windows.Forms.CheckBox
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents sldrQuality As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
