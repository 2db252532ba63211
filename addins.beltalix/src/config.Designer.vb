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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.groupMode = New System.Windows.Forms.GroupBox()
        Me.optABR = New System.Windows.Forms.RadioButton()
        Me.optTVBR = New System.Windows.Forms.RadioButton()
        Me.optCBVR = New System.Windows.Forms.RadioButton()
        Me.optCBR = New System.Windows.Forms.RadioButton()
        Me.groupQuality = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbQuality = New System.Windows.Forms.ComboBox()
        Me.groupTVBR = New System.Windows.Forms.GroupBox()
        Me.numTVBR = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.groupCBR = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numCBR = New System.Windows.Forms.NumericUpDown()
        Me.groupHEAAC = New System.Windows.Forms.GroupBox()
        Me.chkHEAAC = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupMode.SuspendLayout()
        Me.groupQuality.SuspendLayout()
        Me.groupTVBR.SuspendLayout()
        CType(Me.numTVBR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupCBR.SuspendLayout()
        CType(Me.numCBR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupHEAAC.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.groupHEAAC)
        Me.GroupBox1.Controls.Add(Me.groupCBR)
        Me.GroupBox1.Controls.Add(Me.groupTVBR)
        Me.GroupBox1.Controls.Add(Me.groupQuality)
        Me.GroupBox1.Controls.Add(Me.groupMode)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(444, 400)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Config"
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
        Me.Panel1.Size = New System.Drawing.Size(446, 89)
        Me.Panel1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "QAAC Configuration"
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
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(246, 504)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "Save"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(349, 504)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 29)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'groupMode
        '
        Me.groupMode.Controls.Add(Me.optCBR)
        Me.groupMode.Controls.Add(Me.optCBVR)
        Me.groupMode.Controls.Add(Me.optTVBR)
        Me.groupMode.Controls.Add(Me.optABR)
        Me.groupMode.Location = New System.Drawing.Point(10, 21)
        Me.groupMode.Name = "groupMode"
        Me.groupMode.Size = New System.Drawing.Size(426, 96)
        Me.groupMode.TabIndex = 0
        Me.groupMode.TabStop = False
        Me.groupMode.Text = "Mode"
        '
        'optABR
        '
        Me.optABR.AutoSize = True
        Me.optABR.Location = New System.Drawing.Point(39, 30)
        Me.optABR.Name = "optABR"
        Me.optABR.Size = New System.Drawing.Size(46, 17)
        Me.optABR.TabIndex = 0
        Me.optABR.TabStop = True
        Me.optABR.Text = "ABR"
        Me.optABR.UseVisualStyleBackColor = True
        '
        'optTVBR
        '
        Me.optTVBR.AutoSize = True
        Me.optTVBR.Location = New System.Drawing.Point(39, 53)
        Me.optTVBR.Name = "optTVBR"
        Me.optTVBR.Size = New System.Drawing.Size(51, 17)
        Me.optTVBR.TabIndex = 1
        Me.optTVBR.TabStop = True
        Me.optTVBR.Text = "TVBR"
        Me.optTVBR.UseVisualStyleBackColor = True
        '
        'optCBVR
        '
        Me.optCBVR.AutoSize = True
        Me.optCBVR.Location = New System.Drawing.Point(232, 30)
        Me.optCBVR.Name = "optCBVR"
        Me.optCBVR.Size = New System.Drawing.Size(53, 17)
        Me.optCBVR.TabIndex = 2
        Me.optCBVR.TabStop = True
        Me.optCBVR.Text = "CVBR"
        Me.optCBVR.UseVisualStyleBackColor = True
        '
        'optCBR
        '
        Me.optCBR.AutoSize = True
        Me.optCBR.Location = New System.Drawing.Point(232, 53)
        Me.optCBR.Name = "optCBR"
        Me.optCBR.Size = New System.Drawing.Size(46, 17)
        Me.optCBR.TabIndex = 3
        Me.optCBR.TabStop = True
        Me.optCBR.Text = "CBR"
        Me.optCBR.UseVisualStyleBackColor = True
        '
        'groupQuality
        '
        Me.groupQuality.Controls.Add(Me.cmbQuality)
        Me.groupQuality.Controls.Add(Me.Label2)
        Me.groupQuality.Location = New System.Drawing.Point(10, 123)
        Me.groupQuality.Name = "groupQuality"
        Me.groupQuality.Size = New System.Drawing.Size(426, 57)
        Me.groupQuality.TabIndex = 1
        Me.groupQuality.TabStop = False
        Me.groupQuality.Text = "Quality"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Encoding Quality :"
        '
        'cmbQuality
        '
        Me.cmbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuality.FormattingEnabled = True
        Me.cmbQuality.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbQuality.Location = New System.Drawing.Point(174, 19)
        Me.cmbQuality.Name = "cmbQuality"
        Me.cmbQuality.Size = New System.Drawing.Size(155, 21)
        Me.cmbQuality.TabIndex = 1
        '
        'groupTVBR
        '
        Me.groupTVBR.Controls.Add(Me.Label3)
        Me.groupTVBR.Controls.Add(Me.numTVBR)
        Me.groupTVBR.Location = New System.Drawing.Point(10, 186)
        Me.groupTVBR.Name = "groupTVBR"
        Me.groupTVBR.Size = New System.Drawing.Size(426, 57)
        Me.groupTVBR.TabIndex = 2
        Me.groupTVBR.TabStop = False
        Me.groupTVBR.Text = "TVBR"
        '
        'numTVBR
        '
        Me.numTVBR.Location = New System.Drawing.Point(174, 21)
        Me.numTVBR.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.numTVBR.Name = "numTVBR"
        Me.numTVBR.Size = New System.Drawing.Size(155, 22)
        Me.numTVBR.TabIndex = 0
        Me.numTVBR.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "TVBR :"
        '
        'groupCBR
        '
        Me.groupCBR.Controls.Add(Me.Label4)
        Me.groupCBR.Controls.Add(Me.numCBR)
        Me.groupCBR.Location = New System.Drawing.Point(10, 249)
        Me.groupCBR.Name = "groupCBR"
        Me.groupCBR.Size = New System.Drawing.Size(426, 57)
        Me.groupCBR.TabIndex = 3
        Me.groupCBR.TabStop = False
        Me.groupCBR.Text = "CBR"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "CBR :"
        '
        'numCBR
        '
        Me.numCBR.Location = New System.Drawing.Point(174, 21)
        Me.numCBR.Maximum = New Decimal(New Integer() {320, 0, 0, 0})
        Me.numCBR.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.numCBR.Name = "numCBR"
        Me.numCBR.Size = New System.Drawing.Size(155, 22)
        Me.numCBR.TabIndex = 2
        Me.numCBR.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'groupHEAAC
        '
        Me.groupHEAAC.Controls.Add(Me.chkHEAAC)
        Me.groupHEAAC.Location = New System.Drawing.Point(10, 312)
        Me.groupHEAAC.Name = "groupHEAAC"
        Me.groupHEAAC.Size = New System.Drawing.Size(426, 57)
        Me.groupHEAAC.TabIndex = 4
        Me.groupHEAAC.TabStop = False
        Me.groupHEAAC.Text = "HE-AAC"
        '
        'chkHEAAC
        '
        Me.chkHEAAC.AutoSize = True
        Me.chkHEAAC.Location = New System.Drawing.Point(42, 22)
        Me.chkHEAAC.Name = "chkHEAAC"
        Me.chkHEAAC.Size = New System.Drawing.Size(87, 17)
        Me.chkHEAAC.TabIndex = 0
        Me.chkHEAAC.Text = "Use HE-AAC"
        Me.chkHEAAC.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 545)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Config"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupMode.ResumeLayout(False)
        Me.groupMode.PerformLayout()
        Me.groupQuality.ResumeLayout(False)
        Me.groupQuality.PerformLayout()
        Me.groupTVBR.ResumeLayout(False)
        Me.groupTVBR.PerformLayout()
        CType(Me.numTVBR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupCBR.ResumeLayout(False)
        Me.groupCBR.PerformLayout()
        CType(Me.numCBR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupHEAAC.ResumeLayout(False)
        Me.groupHEAAC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents groupQuality As System.Windows.Forms.GroupBox
    Friend WithEvents cmbQuality As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents groupMode As System.Windows.Forms.GroupBox
    Friend WithEvents optCBR As System.Windows.Forms.RadioButton
    Friend WithEvents optCBVR As System.Windows.Forms.RadioButton
    Friend WithEvents optTVBR As System.Windows.Forms.RadioButton
    Friend WithEvents optABR As System.Windows.Forms.RadioButton
    Friend WithEvents groupTVBR As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numTVBR As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupCBR As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numCBR As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupHEAAC As System.Windows.Forms.GroupBox
    Friend WithEvents chkHEAAC As System.Windows.Forms.CheckBox
End Class
