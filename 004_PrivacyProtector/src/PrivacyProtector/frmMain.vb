Namespace PrivacyProtector
''' <summary>
''' The main window: one page for each of the four panels, each with the status line the panel
''' writes to.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmHistory.ObjfrmMain = Me
        frmIndexDat.ObjfrmMain = Me
        frmRecentDoc.ObjfrmMain = Me
        frmTypedURLs.ObjfrmMain = Me
        ShowPanel(New frmHistory, HistoryPage)
        ShowPanel(New frmIndexDat, IndexDatPage)
        ShowPanel(New frmRecentDoc, RecentDocPage)
        ShowPanel(New frmTypedURLs, TypedURLsPage)
    End Sub

    Private Sub ShowPanel(ByVal panel As Form, ByVal page As TabPage)
        panel.TopLevel = False
        panel.Dock = DockStyle.Fill
        page.Controls.Add(panel)
        ' First in the page's controls, so it fills what the status line leaves.
        panel.BringToFront()
        panel.Show()
    End Sub
End Class
End Namespace
