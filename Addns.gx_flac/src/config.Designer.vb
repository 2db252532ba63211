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
        Me.groupOptions = New System.Windows.Forms.GroupBox()
        Me.chkVerify = New System.Windows.Forms.CheckBox()
        Me.chkAdaptive = New System.Windows.Forms.CheckBox()
        Me.chkExhaustive = New System.Windows.Forms.CheckBox()
        Me.chkReplayGain = New System.Windows.Forms.CheckBox()
        Me.chkNonSubSetFiles = New System.Windows.Forms.CheckBox()
        Me.chkTryModSide = New System.Windows.Forms.CheckBox()
        Me.groupCompression = New System.Windows.Forms.GroupBox()
        Me.lblCompression = New System.Windows.Forms.Label()
        Me.sldrCompression = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.groupOptions.SuspendLayout()
        Me.groupCompression.SuspendLayout()
        CType(Me.sldrCompression, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "FLAC Configuration"
        '
        'groupOptions
        '
        Me.groupOptions.Controls.Add(Me.chkVerify)
        Me.groupOptions.Controls.Add(Me.chkAdaptive)
        Me.groupOptions.Controls.Add(Me.chkExhaustive)
        Me.groupOptions.Controls.Add(Me.chkReplayGain)
        Me.groupOptions.Controls.Add(Me.chkNonSubSetFiles)
        Me.groupOptions.Controls.Add(Me.chkTryModSide)
        Me.groupOptions.Location = New System.Drawing.Point(2, 69)
        Me.groupOptions.Name = "groupOptions"
        Me.groupOptions.Size = New System.Drawing.Size(383, 95)
        Me.groupOptions.TabIndex = 1
        Me.groupOptions.TabStop = False
        Me.groupOptions.Text = "Options"
        '
        'chkVerify
        '
        Me.chkVerify.AutoSize = True
        Me.chkVerify.Location = New System.Drawing.Point(11, 21)
        Me.chkVerify.Name = "chkVerify"
        Me.chkVerify.Size = New System.Drawing.Size(150, 17)
        Me.chkVerify.TabIndex = 0
        Me.chkVerify.Text = "Verify the encoding"
        Me.chkVerify.UseVisualStyleBackColor = True
        '
        'chkAdaptive
        '
        Me.chkAdaptive.AutoSize = True
        Me.chkAdaptive.Location = New System.Drawing.Point(11, 44)
        Me.chkAdaptive.Name = "chkAdaptive"
        Me.chkAdaptive.Size = New System.Drawing.Size(150, 17)
        Me.chkAdaptive.TabIndex = 1
        Me.chkAdaptive.Text = "Adaptive mid-side"
        Me.chkAdaptive.UseVisualStyleBackColor = True
        '
        'chkExhaustive
        '
        Me.chkExhaustive.AutoSize = True
        Me.chkExhaustive.Location = New System.Drawing.Point(11, 67)
        Me.chkExhaustive.Name = "chkExhaustive"
        Me.chkExhaustive.Size = New System.Drawing.Size(150, 17)
        Me.chkExhaustive.TabIndex = 2
        Me.chkExhaustive.Text = "Exhaustive model search"
        Me.chkExhaustive.UseVisualStyleBackColor = True
        '
        'chkReplayGain
        '
        Me.chkReplayGain.AutoSize = True
        Me.chkReplayGain.Location = New System.Drawing.Point(200, 21)
        Me.chkReplayGain.Name = "chkReplayGain"
        Me.chkReplayGain.Size = New System.Drawing.Size(150, 17)
        Me.chkReplayGain.TabIndex = 3
        Me.chkReplayGain.Text = "Calculate ReplayGain"
        Me.chkReplayGain.UseVisualStyleBackColor = True
        '
        'chkNonSubSetFiles
        '
        Me.chkNonSubSetFiles.AutoSize = True
        Me.chkNonSubSetFiles.Location = New System.Drawing.Point(200, 44)
        Me.chkNonSubSetFiles.Name = "chkNonSubSetFiles"
        Me.chkNonSubSetFiles.Size = New System.Drawing.Size(150, 17)
        Me.chkNonSubSetFiles.TabIndex = 4
        Me.chkNonSubSetFiles.Text = "Allow non-subset files"
        Me.chkNonSubSetFiles.UseVisualStyleBackColor = True
        '
        'chkTryModSide
        '
        Me.chkTryModSide.AutoSize = True
        Me.chkTryModSide.Location = New System.Drawing.Point(200, 67)
        Me.chkTryModSide.Name = "chkTryModSide"
        Me.chkTryModSide.Size = New System.Drawing.Size(150, 17)
        Me.chkTryModSide.TabIndex = 5
        Me.chkTryModSide.Text = "Try mid-side"
        Me.chkTryModSide.UseVisualStyleBackColor = True
        '
        'groupCompression
        '
        Me.groupCompression.Controls.Add(Me.lblCompression)
        Me.groupCompression.Controls.Add(Me.sldrCompression)
        Me.groupCompression.Controls.Add(Me.Label2)
        Me.groupCompression.Location = New System.Drawing.Point(2, 170)
        Me.groupCompression.Name = "groupCompression"
        Me.groupCompression.Size = New System.Drawing.Size(383, 80)
        Me.groupCompression.TabIndex = 2
        Me.groupCompression.TabStop = False
        Me.groupCompression.Text = "Compression"
        '
        'lblCompression
        '
        Me.lblCompression.AutoSize = True
        Me.lblCompression.Location = New System.Drawing.Point(350, 37)
        Me.lblCompression.Name = "lblCompression"
        Me.lblCompression.Size = New System.Drawing.Size(13, 13)
        Me.lblCompression.TabIndex = 2
        Me.lblCompression.Text = "5"
        '
        'sldrCompression
        '
        Me.sldrCompression.Location = New System.Drawing.Point(120, 21)
        Me.sldrCompression.Maximum = 8
        Me.sldrCompression.Name = "sldrCompression"
        Me.sldrCompression.Size = New System.Drawing.Size(220, 45)
        Me.sldrCompression.TabIndex = 1
        Me.sldrCompression.Value = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Compression Level :"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(300, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(219, 256)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 287)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupCompression)
        Me.Controls.Add(Me.groupOptions)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.groupOptions.ResumeLayout(False)
        Me.groupOptions.PerformLayout()
        Me.groupCompression.ResumeLayout(False)
        Me.groupCompression.PerformLayout()
        CType(Me.sldrCompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents groupOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkVerify As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdaptive As System.Windows.Forms.CheckBox
    Friend WithEvents chkExhaustive As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplayGain As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonSubSetFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkTryModSide As System.Windows.Forms.CheckBox
    Friend WithEvents groupCompression As System.Windows.Forms.GroupBox
    Friend WithEvents lblCompression As System.Windows.Forms.Label
    Friend WithEvents sldrCompression As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
