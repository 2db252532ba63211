<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateEngine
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
        Me.lvVersion = New System.Windows.Forms.ListView()
        Me.colFunction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colLocalVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colLatestVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colLink = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colVersionText = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.dlBar = New System.Windows.Forms.ProgressBar()
        Me.lblBytes = New System.Windows.Forms.Label()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar.SuspendLayout
        Me.SuspendLayout
        '
        'lvVersion
        '
        Me.lvVersion.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFunction, Me.colFile, Me.colLocalVersion, Me.colLatestVersion, Me.colLink, Me.colVersionText})
        Me.lvVersion.Location = New System.Drawing.Point(12, 12)
        Me.lvVersion.Name = "lvVersion"
        Me.lvVersion.Size = New System.Drawing.Size(635, 374)
        Me.lvVersion.TabIndex = 0
        Me.lvVersion.UseCompatibleStateImageBehavior = false
        Me.lvVersion.View = System.Windows.Forms.View.Details
        '
        'colFunction
        '
        Me.colFunction.Text = "Function"
        '
        'colFile
        '
        Me.colFile.Text = "File"
        Me.colFile.Width = 100
        '
        'colLocalVersion
        '
        Me.colLocalVersion.Text = "Local Version"
        Me.colLocalVersion.Width = 90
        '
        'colLatestVersion
        '
        Me.colLatestVersion.Text = "Latest Version"
        Me.colLatestVersion.Width = 90
        '
        'colLink
        '
        Me.colLink.Text = "Link"
        Me.colLink.Width = 270
        '
        'colVersionText
        '
        Me.colVersionText.Width = 0
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(551, 392)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = true
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(449, 392)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(96, 28)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = true
        '
        'dlBar
        '
        Me.dlBar.Location = New System.Drawing.Point(151, 392)
        Me.dlBar.Name = "dlBar"
        Me.dlBar.Size = New System.Drawing.Size(292, 28)
        Me.dlBar.TabIndex = 3
        '
        'lblBytes
        '
        Me.lblBytes.Location = New System.Drawing.Point(13, 392)
        Me.lblBytes.Name = "lblBytes"
        Me.lblBytes.Size = New System.Drawing.Size(132, 27)
        Me.lblBytes.TabIndex = 4
        Me.lblBytes.Text = "- / -"
        Me.lblBytes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.StatusBar.Location = New System.Drawing.Point(0, 426)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(659, 22)
        Me.StatusBar.TabIndex = 5
        Me.StatusBar.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(16, 17)
        Me.status.Text = "..."
        '
        'UpdateEngine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 448)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.lblBytes)
        Me.Controls.Add(Me.dlBar)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvVersion)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "UpdateEngine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encoder/Decoder UpdateEngine"
        Me.StatusBar.ResumeLayout(false)
        Me.StatusBar.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lvVersion As System.Windows.Forms.ListView
    Friend WithEvents colFunction As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLocalVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLatestVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLink As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents dlBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblBytes As System.Windows.Forms.Label
    Friend WithEvents colVersionText As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Public WithEvents status As System.Windows.Forms.ToolStripStatusLabel

End Class
