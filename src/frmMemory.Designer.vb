<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemory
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
        Me.lstMemory = New System.Windows.Forms.ListView()
        Me.Address = New System.Windows.Forms.ColumnHeader()
        Me.Value = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lstMemory
        '
        Me.lstMemory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Address, Me.Value})
        Me.lstMemory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMemory.FullRowSelect = True
        Me.lstMemory.HideSelection = False
        Me.lstMemory.Location = New System.Drawing.Point(0, 0)
        Me.lstMemory.MultiSelect = False
        Me.lstMemory.Name = "lstMemory"
        Me.lstMemory.Size = New System.Drawing.Size(158, 354)
        Me.lstMemory.TabIndex = 0
        Me.lstMemory.UseCompatibleStateImageBehavior = False
        Me.lstMemory.View = System.Windows.Forms.View.Details
        Me.lstMemory.VirtualMode = True
        '
        'Address
        '
        Me.Address.Text = "Address"
        Me.Address.Width = 57
        '
        'Value
        '
        Me.Value.Text = "Value"
        Me.Value.Width = 80
        '
        'frmMemory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(158, 354)
        Me.Controls.Add(Me.lstMemory)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(166, 2000)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(166, 200)
        Me.Name = "frmMemory"
        Me.Text = "Memory"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstMemory As System.Windows.Forms.ListView
    Friend WithEvents Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents Value As System.Windows.Forms.ColumnHeader
End Class
