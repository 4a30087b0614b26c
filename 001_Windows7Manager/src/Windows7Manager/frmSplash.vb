Namespace Windows7Manager
''' <summary>
''' The splash shown while the main window loads: it creates frmMain and hands itself over, and
''' frmMain's Load writes its progress into lblLoadingMsg and closes it.
''' </summary>
Public Class frmSplash
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
    End Sub

    Private Sub frmSplash_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        frmMain.ObjfrmSplash = Me
        Dim objfrmMain As New frmMain
        objfrmMain.Show()
    End Sub
End Class
End Namespace
