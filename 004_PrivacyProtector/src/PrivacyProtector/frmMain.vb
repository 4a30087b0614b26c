Imports W7MPCL
Namespace PrivacyProtector
''' <summary>
''' The main window: one page for each of the four panels, each with the status line the panel
''' writes to.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' End stops the process at once, as in the suite's other main windows.
        If (Not DetectWindowsVersion.WindowsVersionOK) OrElse InstanceRunning.InstanceRunning OrElse (Not RegisterPWDOK.RegisteredAndPasswordOK(Me)) Then
            End
        End If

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
        page.Controls.Add(panel)
        ' Shown before it is docked, so that it lays itself out at its designed size and its
        ' anchored controls keep their places when it then takes the page's room.
        panel.Show()
        panel.Dock = DockStyle.Fill
        ' First in the page's controls, so it fills what the status line leaves.
        panel.BringToFront()
    End Sub
End Class
End Namespace
