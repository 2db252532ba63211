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
        Me.optVBR = New System.Windows.Forms.RadioButton
        Me.optCBR = New System.Windows.Forms.RadioButton
        Me.groupVBR = New System.Windows.Forms.GroupBox
        Me.cmbVBRBitrates = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.groupCBR = New System.Windows.Forms.GroupBox
        Me.cmbCBRBitrates = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.groupGeneral = New System.Windows.Forms.GroupBox
        Me.cmbFrequency = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkMono = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupMode.SuspendLayout()
        Me.groupVBR.SuspendLayout()
        Me.groupCBR.SuspendLayout()
        Me.groupGeneral.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(151, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "WMA Configuration"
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
        Me.groupMode.Controls.Add(Me.optCBR)
        Me.groupMode.Controls.Add(Me.optVBR)
        Me.groupMode.Location = New System.Drawing.Point(2, 104)
        Me.groupMode.Name = "groupMode"
        Me.groupMode.Size = New System.Drawing.Size(434, 67)
        Me.groupMode.TabIndex = 6
        Me.groupMode.TabStop = False
        Me.groupMode.Text = "Mode"
        '
        'optVBR
        '
        Me.optVBR.AutoSize = True
        Me.optVBR.Checked = True
        Me.optVBR.Location = New System.Drawing.Point(43, 28)
        Me.optVBR.Name = "optVBR"
        Me.optVBR.Size = New System.Drawing.Size(45, 17)
        Me.optVBR.TabIndex = 0
        Me.optVBR.TabStop = True
        Me.optVBR.Text = "VBR"
        Me.optVBR.UseVisualStyleBackColor = True
        '
        'optCBR
        '
        Me.optCBR.AutoSize = True
        Me.optCBR.Location = New System.Drawing.Point(233, 28)
        Me.optCBR.Name = "optCBR"
        Me.optCBR.Size = New System.Drawing.Size(46, 17)
        Me.optCBR.TabIndex = 1
        Me.optCBR.Text = "CBR"
        Me.optCBR.UseVisualStyleBackColor = True
        '
        'groupVBR
        '
        Me.groupVBR.Controls.Add(Me.cmbVBRBitrates)
        Me.groupVBR.Controls.Add(Me.Label2)
        Me.groupVBR.Location = New System.Drawing.Point(2, 177)
        Me.groupVBR.Name = "groupVBR"
        Me.groupVBR.Size = New System.Drawing.Size(434, 60)
        Me.groupVBR.TabIndex = 7
        Me.groupVBR.TabStop = False
        Me.groupVBR.Text = "VBR"
        '
        'cmbVBRBitrates
        '
        Me.cmbVBRBitrates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBRBitrates.FormattingEnabled = True
        Me.cmbVBRBitrates.Items.AddRange(New Object() {"10% - ~ 70 kbps", "25% - ~ 95 kbps", "50% - ~ 110 kbps", "75% - ~ 160 kbps", "90% - ~ 295 kbps", "100% - ~ 1060 kbps (Loessless)"})
        Me.cmbVBRBitrates.Location = New System.Drawing.Point(88, 23)
        Me.cmbVBRBitrates.Name = "cmbVBRBitrates"
        Me.cmbVBRBitrates.Size = New System.Drawing.Size(276, 21)
        Me.cmbVBRBitrates.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Quality :"
        '
        'groupCBR
        '
        Me.groupCBR.Controls.Add(Me.cmbCBRBitrates)
        Me.groupCBR.Controls.Add(Me.Label3)
        Me.groupCBR.Location = New System.Drawing.Point(2, 243)
        Me.groupCBR.Name = "groupCBR"
        Me.groupCBR.Size = New System.Drawing.Size(434, 60)
        Me.groupCBR.TabIndex = 8
        Me.groupCBR.TabStop = False
        Me.groupCBR.Text = "CBR"
        '
        'cmbCBRBitrates
        '
        Me.cmbCBRBitrates.FormattingEnabled = True
        Me.cmbCBRBitrates.Items.AddRange(New Object() {"64000", "96000", "128000", "160000", "192000", "256000", "320000"})
        Me.cmbCBRBitrates.Location = New System.Drawing.Point(88, 23)
        Me.cmbCBRBitrates.Name = "cmbCBRBitrates"
        Me.cmbCBRBitrates.Size = New System.Drawing.Size(276, 21)
        Me.cmbCBRBitrates.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bitrate :"
        '
        'groupGeneral
        '
        Me.groupGeneral.Controls.Add(Me.chkMono)
        Me.groupGeneral.Controls.Add(Me.cmbFrequency)
        Me.groupGeneral.Controls.Add(Me.Label4)
        Me.groupGeneral.Location = New System.Drawing.Point(2, 309)
        Me.groupGeneral.Name = "groupGeneral"
        Me.groupGeneral.Size = New System.Drawing.Size(434, 60)
        Me.groupGeneral.TabIndex = 9
        Me.groupGeneral.TabStop = False
        Me.groupGeneral.Text = "General"
        '
        'cmbFrequency
        '
        Me.cmbFrequency.FormattingEnabled = True
        Me.cmbFrequency.Items.AddRange(New Object() {"22050", "32000", "44100", "48000"})
        Me.cmbFrequency.Location = New System.Drawing.Point(88, 23)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(120, 21)
        Me.cmbFrequency.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Frequency :"
        '
        'chkMono
        '
        Me.chkMono.AutoSize = True
        Me.chkMono.Location = New System.Drawing.Point(233, 25)
        Me.chkMono.Name = "chkMono"
        Me.chkMono.Size = New System.Drawing.Size(53, 17)
        Me.chkMono.TabIndex = 2
        Me.chkMono.Text = "Mono"
        Me.chkMono.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(351, 375)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(270, 375)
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
        Me.ClientSize = New System.Drawing.Size(438, 403)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupGeneral)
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
        Me.groupCBR.ResumeLayout(False)
        Me.groupCBR.PerformLayout()
        Me.groupGeneral.ResumeLayout(False)
        Me.groupGeneral.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents groupMode As System.Windows.Forms.GroupBox
    Friend WithEvents optVBR As System.Windows.Forms.RadioButton
    Friend WithEvents optCBR As System.Windows.Forms.RadioButton
    Friend WithEvents groupVBR As System.Windows.Forms.GroupBox
    Friend WithEvents cmbVBRBitrates As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents groupCBR As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCBRBitrates As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents groupGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkMono As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
