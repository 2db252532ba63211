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
        Me.groupHybrid = New System.Windows.Forms.GroupBox
        Me.panelHybrid = New System.Windows.Forms.Panel
        Me.chkMaximumHybrid = New System.Windows.Forms.CheckBox
        Me.chkCorrectionFile = New System.Windows.Forms.CheckBox
        Me.chkCalculatePeak = New System.Windows.Forms.CheckBox
        Me.chkNoiseShaping = New System.Windows.Forms.CheckBox
        Me.numKbps = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkHybridCompression = New System.Windows.Forms.CheckBox
        Me.groupOptions = New System.Windows.Forms.GroupBox
        Me.chkLowPriority = New System.Windows.Forms.CheckBox
        Me.chkFastMode = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupHybrid.SuspendLayout()
        Me.panelHybrid.SuspendLayout()
        CType(Me.numKbps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupOptions.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(184, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "WavPack Configuration"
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
        'groupHybrid
        '
        Me.groupHybrid.Controls.Add(Me.panelHybrid)
        Me.groupHybrid.Controls.Add(Me.chkHybridCompression)
        Me.groupHybrid.Location = New System.Drawing.Point(2, 104)
        Me.groupHybrid.Name = "groupHybrid"
        Me.groupHybrid.Size = New System.Drawing.Size(434, 170)
        Me.groupHybrid.TabIndex = 6
        Me.groupHybrid.TabStop = False
        Me.groupHybrid.Text = "Hybrid"
        '
        'panelHybrid
        '
        Me.panelHybrid.Controls.Add(Me.chkMaximumHybrid)
        Me.panelHybrid.Controls.Add(Me.chkCorrectionFile)
        Me.panelHybrid.Controls.Add(Me.chkCalculatePeak)
        Me.panelHybrid.Controls.Add(Me.chkNoiseShaping)
        Me.panelHybrid.Controls.Add(Me.numKbps)
        Me.panelHybrid.Controls.Add(Me.Label2)
        Me.panelHybrid.Enabled = False
        Me.panelHybrid.Location = New System.Drawing.Point(20, 44)
        Me.panelHybrid.Name = "panelHybrid"
        Me.panelHybrid.Size = New System.Drawing.Size(404, 120)
        Me.panelHybrid.TabIndex = 1
        '
        'chkMaximumHybrid
        '
        Me.chkMaximumHybrid.AutoSize = True
        Me.chkMaximumHybrid.Location = New System.Drawing.Point(3, 98)
        Me.chkMaximumHybrid.Name = "chkMaximumHybrid"
        Me.chkMaximumHybrid.Size = New System.Drawing.Size(190, 17)
        Me.chkMaximumHybrid.TabIndex = 5
        Me.chkMaximumHybrid.Text = "Maximum hybrid compression"
        Me.chkMaximumHybrid.UseVisualStyleBackColor = True
        '
        'chkCorrectionFile
        '
        Me.chkCorrectionFile.AutoSize = True
        Me.chkCorrectionFile.Location = New System.Drawing.Point(3, 75)
        Me.chkCorrectionFile.Name = "chkCorrectionFile"
        Me.chkCorrectionFile.Size = New System.Drawing.Size(184, 17)
        Me.chkCorrectionFile.TabIndex = 4
        Me.chkCorrectionFile.Text = "Create correction file (.wvc)"
        Me.chkCorrectionFile.UseVisualStyleBackColor = True
        '
        'chkCalculatePeak
        '
        Me.chkCalculatePeak.AutoSize = True
        Me.chkCalculatePeak.Location = New System.Drawing.Point(3, 52)
        Me.chkCalculatePeak.Name = "chkCalculatePeak"
        Me.chkCalculatePeak.Size = New System.Drawing.Size(100, 17)
        Me.chkCalculatePeak.TabIndex = 3
        Me.chkCalculatePeak.Text = "Calculate peak"
        Me.chkCalculatePeak.UseVisualStyleBackColor = True
        '
        'chkNoiseShaping
        '
        Me.chkNoiseShaping.AutoSize = True
        Me.chkNoiseShaping.Location = New System.Drawing.Point(3, 29)
        Me.chkNoiseShaping.Name = "chkNoiseShaping"
        Me.chkNoiseShaping.Size = New System.Drawing.Size(157, 17)
        Me.chkNoiseShaping.TabIndex = 2
        Me.chkNoiseShaping.Text = "Noise shaping override"
        Me.chkNoiseShaping.UseVisualStyleBackColor = True
        '
        'numKbps
        '
        Me.numKbps.Location = New System.Drawing.Point(120, 1)
        Me.numKbps.Maximum = New Decimal(New Integer() {9600, 0, 0, 0})
        Me.numKbps.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numKbps.Name = "numKbps"
        Me.numKbps.Size = New System.Drawing.Size(100, 22)
        Me.numKbps.TabIndex = 1
        Me.numKbps.Value = New Decimal(New Integer() {4500, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bitrate (kbps) :"
        '
        'chkHybridCompression
        '
        Me.chkHybridCompression.AutoSize = True
        Me.chkHybridCompression.Location = New System.Drawing.Point(11, 21)
        Me.chkHybridCompression.Name = "chkHybridCompression"
        Me.chkHybridCompression.Size = New System.Drawing.Size(180, 17)
        Me.chkHybridCompression.TabIndex = 0
        Me.chkHybridCompression.Text = "Enable hybrid compression"
        Me.chkHybridCompression.UseVisualStyleBackColor = True
        '
        'groupOptions
        '
        Me.groupOptions.Controls.Add(Me.chkLowPriority)
        Me.groupOptions.Controls.Add(Me.chkFastMode)
        Me.groupOptions.Location = New System.Drawing.Point(2, 280)
        Me.groupOptions.Name = "groupOptions"
        Me.groupOptions.Size = New System.Drawing.Size(434, 67)
        Me.groupOptions.TabIndex = 7
        Me.groupOptions.TabStop = False
        Me.groupOptions.Text = "Options"
        '
        'chkLowPriority
        '
        Me.chkLowPriority.AutoSize = True
        Me.chkLowPriority.Location = New System.Drawing.Point(233, 29)
        Me.chkLowPriority.Name = "chkLowPriority"
        Me.chkLowPriority.Size = New System.Drawing.Size(113, 17)
        Me.chkLowPriority.TabIndex = 1
        Me.chkLowPriority.Text = "Run at low priority"
        Me.chkLowPriority.UseVisualStyleBackColor = True
        '
        'chkFastMode
        '
        Me.chkFastMode.AutoSize = True
        Me.chkFastMode.Location = New System.Drawing.Point(11, 29)
        Me.chkFastMode.Name = "chkFastMode"
        Me.chkFastMode.Size = New System.Drawing.Size(78, 17)
        Me.chkFastMode.TabIndex = 0
        Me.chkFastMode.Text = "Fast mode"
        Me.chkFastMode.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(351, 353)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(270, 353)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 382)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupOptions)
        Me.Controls.Add(Me.groupHybrid)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupHybrid.ResumeLayout(False)
        Me.groupHybrid.PerformLayout()
        Me.panelHybrid.ResumeLayout(False)
        Me.panelHybrid.PerformLayout()
        CType(Me.numKbps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupOptions.ResumeLayout(False)
        Me.groupOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents groupHybrid As System.Windows.Forms.GroupBox
    Friend WithEvents panelHybrid As System.Windows.Forms.Panel
    Friend WithEvents chkMaximumHybrid As System.Windows.Forms.CheckBox
    Friend WithEvents chkCorrectionFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalculatePeak As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoiseShaping As System.Windows.Forms.CheckBox
    Friend WithEvents numKbps As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkHybridCompression As System.Windows.Forms.CheckBox
    Friend WithEvents groupOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkLowPriority As System.Windows.Forms.CheckBox
    Friend WithEvents chkFastMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
