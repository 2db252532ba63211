<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class player
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(player))
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
    Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
    Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
    Me.btnPrev = New System.Windows.Forms.ToolStripButton
    Me.btnNext = New System.Windows.Forms.ToolStripButton
    Me.btnPause = New System.Windows.Forms.ToolStripButton
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
    Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
    Me.lblFileStatus = New System.Windows.Forms.ToolStripStatusLabel
    Me.prgFile = New System.Windows.Forms.ToolStripProgressBar
    Me.lvFiles = New System.Windows.Forms.ListView
    Me.colFile = New System.Windows.Forms.ColumnHeader
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.ToolStrip1.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.btnPrev, Me.btnNext, Me.btnPause, Me.ToolStripSeparator1, Me.ToolStripButton6})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(594, 39)
    Me.ToolStrip1.TabIndex = 0
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripButton1
    '
    Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
    Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButton1.Name = "ToolStripButton1"
    Me.ToolStripButton1.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripButton1.Text = "Play"
    '
    'ToolStripButton2
    '
    Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
    Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButton2.Name = "ToolStripButton2"
    Me.ToolStripButton2.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripButton2.Text = "Stop"
    '
    'btnPrev
    '
    Me.btnPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
    Me.btnPrev.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnPrev.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnPrev.Name = "btnPrev"
    Me.btnPrev.Size = New System.Drawing.Size(36, 36)
    Me.btnPrev.Text = "Back"
    '
    'btnNext
    '
    Me.btnNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
    Me.btnNext.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnNext.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnNext.Name = "btnNext"
    Me.btnNext.Size = New System.Drawing.Size(36, 36)
    Me.btnNext.Text = "ToolStripButton4"
    '
    'btnPause
    '
    Me.btnPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnPause.Image = CType(resources.GetObject("btnPause.Image"), System.Drawing.Image)
    Me.btnPause.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnPause.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnPause.Name = "btnPause"
    Me.btnPause.Size = New System.Drawing.Size(36, 36)
    Me.btnPause.Text = "ToolStripButton5"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripButton6
    '
    Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
    Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButton6.Name = "ToolStripButton6"
    Me.ToolStripButton6.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripButton6.Text = "ToolStripButton6"
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFileStatus, Me.prgFile})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 189)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(594, 22)
    Me.StatusStrip1.TabIndex = 1
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'lblFileStatus
    '
    Me.lblFileStatus.AutoSize = False
    Me.lblFileStatus.Name = "lblFileStatus"
    Me.lblFileStatus.Size = New System.Drawing.Size(300, 17)
    '
    'prgFile
    '
    Me.prgFile.AutoSize = False
    Me.prgFile.Name = "prgFile"
    Me.prgFile.Size = New System.Drawing.Size(200, 16)
    '
    'lvFiles
    '
    Me.lvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFile})
    Me.lvFiles.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lvFiles.Location = New System.Drawing.Point(0, 39)
    Me.lvFiles.Name = "lvFiles"
    Me.lvFiles.Size = New System.Drawing.Size(594, 150)
    Me.lvFiles.TabIndex = 2
    Me.lvFiles.UseCompatibleStateImageBehavior = False
    Me.lvFiles.View = System.Windows.Forms.View.Details
    '
    'colFile
    '
    Me.colFile.Text = "File"
    Me.colFile.Width = 575
    '
    'player
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(594, 211)
    Me.Controls.Add(Me.lvFiles)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "player"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "PelraVex Transcoder Mini Player Plugin"
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnPrev As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnNext As System.Windows.Forms.ToolStripButton
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents lvFiles As System.Windows.Forms.ListView
  Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
  Friend WithEvents lblFileStatus As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents prgFile As System.Windows.Forms.ToolStripProgressBar
  Friend WithEvents btnPause As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
End Class
