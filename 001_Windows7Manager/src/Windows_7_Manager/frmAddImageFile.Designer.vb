Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddImageFile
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
        Me.lblImageName = New System.Windows.Forms.Label
        Me.txtImageName = New System.Windows.Forms.TextBox
        Me.lblDebugger = New System.Windows.Forms.Label
        Me.txtDebugger = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblImageName
        '
        Me.lblImageName.Location = New System.Drawing.Point(12, 15)
        Me.lblImageName.Name = "lblImageName"
        Me.lblImageName.Size = New System.Drawing.Size(120, 20)
        Me.lblImageName.Text = "Program (e.g. app.exe)"
        '
        'txtImageName
        '
        Me.txtImageName.Location = New System.Drawing.Point(140, 12)
        Me.txtImageName.Name = "txtImageName"
        Me.txtImageName.Size = New System.Drawing.Size(260, 20)
        '
        'lblDebugger
        '
        Me.lblDebugger.Location = New System.Drawing.Point(12, 45)
        Me.lblDebugger.Name = "lblDebugger"
        Me.lblDebugger.Size = New System.Drawing.Size(120, 20)
        Me.lblDebugger.Text = "Run instead"
        '
        'txtDebugger
        '
        Me.txtDebugger.Location = New System.Drawing.Point(140, 42)
        Me.txtDebugger.Name = "txtDebugger"
        Me.txtDebugger.Size = New System.Drawing.Size(260, 20)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(244, 78)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(325, 78)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        '
        'frmAddImageFile
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(412, 113)
        Me.Controls.Add(Me.lblImageName)
        Me.Controls.Add(Me.txtImageName)
        Me.Controls.Add(Me.lblDebugger)
        Me.Controls.Add(Me.txtDebugger)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddImageFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add image hijack"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblImageName As System.Windows.Forms.Label
    Friend WithEvents txtImageName As System.Windows.Forms.TextBox
    Friend WithEvents lblDebugger As System.Windows.Forms.Label
    Friend WithEvents txtDebugger As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
