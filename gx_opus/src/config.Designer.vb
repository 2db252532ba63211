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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.groupBitrate = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numBitrate = New System.Windows.Forms.NumericUpDown()
        Me.groupMode = New System.Windows.Forms.GroupBox()
        Me.optVBR = New System.Windows.Forms.RadioButton()
        Me.optCBR = New System.Windows.Forms.RadioButton()
        Me.optCVBR = New System.Windows.Forms.RadioButton()
        Me.optHCBR = New System.Windows.Forms.RadioButton()
        Me.groupAdvanced = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numComplexity = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbFramesize = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numExpectLoss = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numMaxDelay = New System.Windows.Forms.NumericUpDown()
        Me.chkDownmixMono = New System.Windows.Forms.CheckBox()
        Me.chkDownmixStereo = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.groupBitrate.SuspendLayout()
        Me.groupMode.SuspendLayout()
        Me.groupAdvanced.SuspendLayout()
        CType(Me.numBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numComplexity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExpectLoss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(383, 60)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Opus Configuration"
        '
        'groupBitrate
        '
        Me.groupBitrate.Controls.Add(Me.Label2)
        Me.groupBitrate.Controls.Add(Me.numBitrate)
        Me.groupBitrate.Location = New System.Drawing.Point(2, 69)
        Me.groupBitrate.Name = "groupBitrate"
        Me.groupBitrate.Size = New System.Drawing.Size(383, 55)
        Me.groupBitrate.TabIndex = 1
        Me.groupBitrate.TabStop = False
        Me.groupBitrate.Text = "Bitrate"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bitrate (kbit/s) :"
        '
        'numBitrate
        '
        Me.numBitrate.Location = New System.Drawing.Point(120, 21)
        Me.numBitrate.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.numBitrate.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numBitrate.Name = "numBitrate"
        Me.numBitrate.Size = New System.Drawing.Size(60, 22)
        Me.numBitrate.TabIndex = 1
        Me.numBitrate.Value = New Decimal(New Integer() {96, 0, 0, 0})
        '
        'groupMode
        '
        Me.groupMode.Controls.Add(Me.optVBR)
        Me.groupMode.Controls.Add(Me.optCBR)
        Me.groupMode.Controls.Add(Me.optCVBR)
        Me.groupMode.Controls.Add(Me.optHCBR)
        Me.groupMode.Location = New System.Drawing.Point(2, 130)
        Me.groupMode.Name = "groupMode"
        Me.groupMode.Size = New System.Drawing.Size(383, 50)
        Me.groupMode.TabIndex = 2
        Me.groupMode.TabStop = False
        Me.groupMode.Text = "Mode"
        '
        'optVBR
        '
        Me.optVBR.AutoSize = True
        Me.optVBR.Location = New System.Drawing.Point(11, 20)
        Me.optVBR.Name = "optVBR"
        Me.optVBR.Size = New System.Drawing.Size(46, 17)
        Me.optVBR.TabIndex = 0
        Me.optVBR.Text = "VBR"
        Me.optVBR.UseVisualStyleBackColor = True
        '
        'optCBR
        '
        Me.optCBR.AutoSize = True
        Me.optCBR.Location = New System.Drawing.Point(80, 20)
        Me.optCBR.Name = "optCBR"
        Me.optCBR.Size = New System.Drawing.Size(46, 17)
        Me.optCBR.TabIndex = 1
        Me.optCBR.Text = "CBR"
        Me.optCBR.UseVisualStyleBackColor = True
        '
        'optCVBR
        '
        Me.optCVBR.AutoSize = True
        Me.optCVBR.Location = New System.Drawing.Point(149, 20)
        Me.optCVBR.Name = "optCVBR"
        Me.optCVBR.Size = New System.Drawing.Size(110, 17)
        Me.optCVBR.TabIndex = 2
        Me.optCVBR.Text = "Constrained VBR"
        Me.optCVBR.UseVisualStyleBackColor = True
        '
        'optHCBR
        '
        Me.optHCBR.AutoSize = True
        Me.optHCBR.Location = New System.Drawing.Point(270, 20)
        Me.optHCBR.Name = "optHCBR"
        Me.optHCBR.Size = New System.Drawing.Size(70, 17)
        Me.optHCBR.TabIndex = 3
        Me.optHCBR.Text = "Hard CBR"
        Me.optHCBR.UseVisualStyleBackColor = True
        '
        'groupAdvanced
        '
        Me.groupAdvanced.Controls.Add(Me.Label3)
        Me.groupAdvanced.Controls.Add(Me.numComplexity)
        Me.groupAdvanced.Controls.Add(Me.Label4)
        Me.groupAdvanced.Controls.Add(Me.cmbFramesize)
        Me.groupAdvanced.Controls.Add(Me.Label5)
        Me.groupAdvanced.Controls.Add(Me.numExpectLoss)
        Me.groupAdvanced.Controls.Add(Me.Label6)
        Me.groupAdvanced.Controls.Add(Me.numMaxDelay)
        Me.groupAdvanced.Controls.Add(Me.chkDownmixMono)
        Me.groupAdvanced.Controls.Add(Me.chkDownmixStereo)
        Me.groupAdvanced.Location = New System.Drawing.Point(2, 186)
        Me.groupAdvanced.Name = "groupAdvanced"
        Me.groupAdvanced.Size = New System.Drawing.Size(383, 110)
        Me.groupAdvanced.TabIndex = 3
        Me.groupAdvanced.TabStop = False
        Me.groupAdvanced.Text = "Advanced"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Complexity :"
        '
        'numComplexity
        '
        Me.numComplexity.Location = New System.Drawing.Point(120, 21)
        Me.numComplexity.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numComplexity.Name = "numComplexity"
        Me.numComplexity.Size = New System.Drawing.Size(60, 22)
        Me.numComplexity.TabIndex = 1
        Me.numComplexity.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(200, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Frame size (ms) :"
        '
        'cmbFramesize
        '
        Me.cmbFramesize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFramesize.FormattingEnabled = True
        Me.cmbFramesize.Items.AddRange(New Object() {"2.5", "5", "10", "20", "40", "60"})
        Me.cmbFramesize.Location = New System.Drawing.Point(300, 21)
        Me.cmbFramesize.Name = "cmbFramesize"
        Me.cmbFramesize.Size = New System.Drawing.Size(70, 21)
        Me.cmbFramesize.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Expected loss (%) :"
        '
        'numExpectLoss
        '
        Me.numExpectLoss.Location = New System.Drawing.Point(120, 49)
        Me.numExpectLoss.Name = "numExpectLoss"
        Me.numExpectLoss.Size = New System.Drawing.Size(60, 22)
        Me.numExpectLoss.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Max. delay (ms) :"
        '
        'numMaxDelay
        '
        Me.numMaxDelay.Location = New System.Drawing.Point(300, 49)
        Me.numMaxDelay.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMaxDelay.Name = "numMaxDelay"
        Me.numMaxDelay.Size = New System.Drawing.Size(70, 22)
        Me.numMaxDelay.TabIndex = 7
        Me.numMaxDelay.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'chkDownmixMono
        '
        Me.chkDownmixMono.AutoSize = True
        Me.chkDownmixMono.Location = New System.Drawing.Point(11, 80)
        Me.chkDownmixMono.Name = "chkDownmixMono"
        Me.chkDownmixMono.Size = New System.Drawing.Size(115, 17)
        Me.chkDownmixMono.TabIndex = 8
        Me.chkDownmixMono.Text = "Downmix to mono"
        Me.chkDownmixMono.UseVisualStyleBackColor = True
        '
        'chkDownmixStereo
        '
        Me.chkDownmixStereo.AutoSize = True
        Me.chkDownmixStereo.Location = New System.Drawing.Point(200, 80)
        Me.chkDownmixStereo.Name = "chkDownmixStereo"
        Me.chkDownmixStereo.Size = New System.Drawing.Size(120, 17)
        Me.chkDownmixStereo.TabIndex = 9
        Me.chkDownmixStereo.Text = "Downmix to stereo"
        Me.chkDownmixStereo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(300, 302)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(219, 302)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 333)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupAdvanced)
        Me.Controls.Add(Me.groupMode)
        Me.Controls.Add(Me.groupBitrate)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.groupBitrate.ResumeLayout(False)
        Me.groupBitrate.PerformLayout()
        Me.groupMode.ResumeLayout(False)
        Me.groupMode.PerformLayout()
        Me.groupAdvanced.ResumeLayout(False)
        Me.groupAdvanced.PerformLayout()
        CType(Me.numBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numComplexity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExpectLoss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents groupBitrate As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numBitrate As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupMode As System.Windows.Forms.GroupBox
    Friend WithEvents optVBR As System.Windows.Forms.RadioButton
    Friend WithEvents optCBR As System.Windows.Forms.RadioButton
    Friend WithEvents optCVBR As System.Windows.Forms.RadioButton
    Friend WithEvents optHCBR As System.Windows.Forms.RadioButton
    Friend WithEvents groupAdvanced As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numComplexity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbFramesize As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numExpectLoss As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numMaxDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDownmixMono As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownmixStereo As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
