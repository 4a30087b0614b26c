Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompatibleManager
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.livCompatible = New System.Windows.Forms.ListView
        Me.CHProgram = New System.Windows.Forms.ColumnHeader
        Me.CHSettings = New System.Windows.Forms.ColumnHeader
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'livCompatible
        '
        Me.livCompatible.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHProgram, Me.CHSettings})
        Me.livCompatible.FullRowSelect = True
        Me.livCompatible.Location = New System.Drawing.Point(12, 12)
        Me.livCompatible.Name = "livCompatible"
        Me.livCompatible.Size = New System.Drawing.Size(460, 220)
        Me.livCompatible.View = System.Windows.Forms.View.Details
        '
        'CHProgram
        '
        Me.CHProgram.Text = "Program"
        Me.CHProgram.Width = 300
        '
        'CHSettings
        '
        Me.CHSettings.Text = "Compatibility settings"
        Me.CHSettings.Width = 150
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(316, 240)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(397, 240)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'frmCompatibleManager
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(484, 275)
        Me.Controls.Add(Me.livCompatible)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompatibleManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Compatibility Manager"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents livCompatible As System.Windows.Forms.ListView
    Friend WithEvents CHProgram As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHSettings As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
End Namespace
