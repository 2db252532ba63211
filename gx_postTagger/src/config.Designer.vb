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
        Me.groupCoverArt = New System.Windows.Forms.GroupBox()
        Me.chkCoverArt = New System.Windows.Forms.CheckBox()
        Me.groupExtraComment = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExtraComment = New System.Windows.Forms.TextBox()
        Me.chkExtraComment = New System.Windows.Forms.CheckBox()
        Me.groupLyrics = New System.Windows.Forms.GroupBox()
        Me.chkLyrics = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupCoverArt.SuspendLayout()
        Me.groupExtraComment.SuspendLayout()
        Me.groupLyrics.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(383, 89)
        Me.Panel1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PostTagger Plugin Config"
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
        'groupCoverArt
        '
        Me.groupCoverArt.Controls.Add(Me.chkCoverArt)
        Me.groupCoverArt.Location = New System.Drawing.Point(2, 98)
        Me.groupCoverArt.Name = "groupCoverArt"
        Me.groupCoverArt.Size = New System.Drawing.Size(383, 67)
        Me.groupCoverArt.TabIndex = 9
        Me.groupCoverArt.TabStop = False
        Me.groupCoverArt.Text = "Cover Art"
        '
        'chkCoverArt
        '
        Me.chkCoverArt.AutoSize = True
        Me.chkCoverArt.Location = New System.Drawing.Point(11, 29)
        Me.chkCoverArt.Name = "chkCoverArt"
        Me.chkCoverArt.Size = New System.Drawing.Size(145, 17)
        Me.chkCoverArt.TabIndex = 0
        Me.chkCoverArt.Text = "Add cover from Last.Fm"
        Me.chkCoverArt.UseVisualStyleBackColor = True
        '
        'groupExtraComment
        '
        Me.groupExtraComment.Controls.Add(Me.Label2)
        Me.groupExtraComment.Controls.Add(Me.txtExtraComment)
        Me.groupExtraComment.Controls.Add(Me.chkExtraComment)
        Me.groupExtraComment.Location = New System.Drawing.Point(2, 171)
        Me.groupExtraComment.Name = "groupExtraComment"
        Me.groupExtraComment.Size = New System.Drawing.Size(383, 76)
        Me.groupExtraComment.TabIndex = 10
        Me.groupExtraComment.TabStop = False
        Me.groupExtraComment.Text = "Extra Comment"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Extra Comment Text :"
        '
        'txtExtraComment
        '
        Me.txtExtraComment.Location = New System.Drawing.Point(146, 37)
        Me.txtExtraComment.Name = "txtExtraComment"
        Me.txtExtraComment.Size = New System.Drawing.Size(227, 22)
        Me.txtExtraComment.TabIndex = 1
        '
        'chkExtraComment
        '
        Me.chkExtraComment.AutoSize = True
        Me.chkExtraComment.Location = New System.Drawing.Point(11, 20)
        Me.chkExtraComment.Name = "chkExtraComment"
        Me.chkExtraComment.Size = New System.Drawing.Size(137, 17)
        Me.chkExtraComment.TabIndex = 0
        Me.chkExtraComment.Text = "Add extra comment ..."
        Me.chkExtraComment.UseVisualStyleBackColor = True
        '
        'groupLyrics
        '
        Me.groupLyrics.Controls.Add(Me.chkLyrics)
        Me.groupLyrics.Location = New System.Drawing.Point(2, 253)
        Me.groupLyrics.Name = "groupLyrics"
        Me.groupLyrics.Size = New System.Drawing.Size(383, 75)
        Me.groupLyrics.TabIndex = 11
        Me.groupLyrics.TabStop = False
        Me.groupLyrics.Text = "Lyrics"
        '
        'chkLyrics
        '
        Me.chkLyrics.AutoSize = True
        Me.chkLyrics.Location = New System.Drawing.Point(11, 31)
        Me.chkLyrics.Name = "chkLyrics"
        Me.chkLyrics.Size = New System.Drawing.Size(155, 17)
        Me.chkLyrics.TabIndex = 1
        Me.chkLyrics.Text = "Add Lyrics to ID3v2 Tag ..."
        Me.chkLyrics.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(300, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(219, 335)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 370)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupLyrics)
        Me.Controls.Add(Me.groupExtraComment)
        Me.Controls.Add(Me.groupCoverArt)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "config"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupCoverArt.ResumeLayout(False)
        Me.groupCoverArt.PerformLayout()
        Me.groupExtraComment.ResumeLayout(False)
        Me.groupExtraComment.PerformLayout()
        Me.groupLyrics.ResumeLayout(False)
        Me.groupLyrics.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents groupCoverArt As System.Windows.Forms.GroupBox
    Friend WithEvents chkCoverArt As System.Windows.Forms.CheckBox
    Friend WithEvents groupExtraComment As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtExtraComment As System.Windows.Forms.TextBox
    Friend WithEvents chkExtraComment As System.Windows.Forms.CheckBox
    Friend WithEvents groupLyrics As System.Windows.Forms.GroupBox
    Friend WithEvents chkLyrics As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
