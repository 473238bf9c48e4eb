<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.toolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdOpen = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdClear = New System.Windows.Forms.ToolStripButton()
        Me.sprLeft = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPlay = New System.Windows.Forms.ToolStripButton()
        Me.cmdStop = New System.Windows.Forms.ToolStripButton()
        Me.cmdReset = New System.Windows.Forms.ToolStripButton()
        Me.cmdBack = New System.Windows.Forms.ToolStripButton()
        Me.cmdForward = New System.Windows.Forms.ToolStripButton()
        Me.sprMiddle = New System.Windows.Forms.ToolStripSeparator()
        Me.statusBar = New System.Windows.Forms.StatusStrip()
        Me.lblCommandIndex = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMemoryIndex = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdResize = New System.Windows.Forms.ToolStripButton()
        Me.openFile = New System.Windows.Forms.OpenFileDialog()
        Me.saveFile = New System.Windows.Forms.SaveFileDialog()
        Me.toolBar.SuspendLayout()
        Me.statusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolBar
        '
        Me.toolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdOpen, Me.cmdSave, Me.cmdClear, Me.sprLeft, Me.cmdPlay, Me.cmdStop, Me.cmdReset, Me.cmdBack, Me.cmdForward, Me.sprMiddle, Me.cmdResize})
        Me.toolBar.Location = New System.Drawing.Point(0, 0)
        Me.toolBar.Name = "toolBar"
        Me.toolBar.Size = New System.Drawing.Size(683, 25)
        Me.toolBar.TabIndex = 1
        Me.toolBar.Text = "toolBar"
        '
        'cmdOpen
        '
        Me.cmdOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(23, 22)
        Me.cmdOpen.Text = "Open"
        '
        'cmdSave
        '
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 22)
        Me.cmdSave.Text = "Save"
        '
        'cmdClear
        '
        Me.cmdClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdClear.Image = CType(resources.GetObject("cmdClear.Image"), System.Drawing.Image)
        Me.cmdClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(23, 22)
        Me.cmdClear.Text = "Clear"
        '
        'sprLeft
        '
        Me.sprLeft.Name = "sprLeft"
        Me.sprLeft.Size = New System.Drawing.Size(6, 25)
        '
        'cmdPlay
        '
        Me.cmdPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPlay.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.cmdPlay.Image = CType(resources.GetObject("cmdPlay.Image"), System.Drawing.Image)
        Me.cmdPlay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.Size = New System.Drawing.Size(23, 22)
        Me.cmdPlay.Text = "u"
        Me.cmdPlay.ToolTipText = "Play"
        '
        'cmdStop
        '
        Me.cmdStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdStop.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStop.Image = CType(resources.GetObject("cmdStop.Image"), System.Drawing.Image)
        Me.cmdStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(23, 22)
        Me.cmdStop.Text = "="
        Me.cmdStop.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdStop.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        Me.cmdStop.ToolTipText = "Stop"
        '
        'cmdReset
        '
        Me.cmdReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdReset.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.cmdReset.Image = CType(resources.GetObject("cmdReset.Image"), System.Drawing.Image)
        Me.cmdReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(23, 22)
        Me.cmdReset.Text = "n"
        Me.cmdReset.ToolTipText = "Reset"
        '
        'cmdBack
        '
        Me.cmdBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBack.Image = CType(resources.GetObject("cmdBack.Image"), System.Drawing.Image)
        Me.cmdBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(23, 22)
        Me.cmdBack.Text = "<"
        Me.cmdBack.ToolTipText = "Back"
        '
        'cmdForward
        '
        Me.cmdForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdForward.Image = CType(resources.GetObject("cmdForward.Image"), System.Drawing.Image)
        Me.cmdForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdForward.Name = "cmdForward"
        Me.cmdForward.Size = New System.Drawing.Size(23, 22)
        Me.cmdForward.Text = ">"
        Me.cmdForward.ToolTipText = "Forward"
        '
        'sprMiddle
        '
        Me.sprMiddle.Name = "sprMiddle"
        Me.sprMiddle.Size = New System.Drawing.Size(6, 25)
        '
        'statusBar
        '
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCommandIndex, Me.lblMemoryIndex})
        Me.statusBar.Location = New System.Drawing.Point(0, 529)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(683, 22)
        Me.statusBar.TabIndex = 2
        Me.statusBar.Text = "statusBar"
        '
        'lblCommandIndex
        '
        Me.lblCommandIndex.Margin = New System.Windows.Forms.Padding(0, 3, 5, 2)
        Me.lblCommandIndex.Name = "lblCommandIndex"
        Me.lblCommandIndex.Size = New System.Drawing.Size(77, 17)
        Me.lblCommandIndex.Text = "Command: 0"
        '
        'lblMemoryIndex
        '
        Me.lblMemoryIndex.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.lblMemoryIndex.Name = "lblMemoryIndex"
        Me.lblMemoryIndex.Size = New System.Drawing.Size(64, 17)
        Me.lblMemoryIndex.Text = "Memory: 0"
        '
        'cmdResize
        '
        Me.cmdResize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdResize.Image = CType(resources.GetObject("cmdResize.Image"), System.Drawing.Image)
        Me.cmdResize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdResize.Name = "cmdResize"
        Me.cmdResize.Size = New System.Drawing.Size(23, 22)
        Me.cmdResize.Text = "Resize"
        '
        'openFile
        '
        Me.openFile.Filter = "Code-files (*.bfc)|*.bfc"
        '
        'saveFile
        '
        Me.saveFile.Filter = "Code-files (*.bfc)|*.bfc"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 551)
        Me.Controls.Add(Me.statusBar)
        Me.Controls.Add(Me.toolBar)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Text = "Brainfuck"
        Me.toolBar.ResumeLayout(False)
        Me.toolBar.PerformLayout()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents sprLeft As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents sprMiddle As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCommandIndex As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMemoryIndex As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdResize As System.Windows.Forms.ToolStripButton
    Friend WithEvents openFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents saveFile As System.Windows.Forms.SaveFileDialog

End Class
