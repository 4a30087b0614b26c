' Provides the personalisation form's two main actions: saving every settings area and restoring
' all of them to defaults. The save handler runs seven Save steps in a fixed order (system, two
' explorer groups, start menu, desktop, taskbar, notification) under a wait cursor, then calls
' publicVarFun.SaveAsk. The restore handler first asks for confirmation, then runs the matching
' seven Restore steps in the same order, and finally calls the save handler directly so the full
' save sequence follows. The controls are held in WithEvents fields so that Handles clauses can
' bind their events, and one shared click handler moves focus to whichever check-box combo box was
' clicked.
Imports MyCls
Namespace Windows_7_Manager
Partial Public Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The field initializer creates this when the form is constructed, before Sub New runs
    ''' InitializeComponent.
    ''' </summary>
    Dim ObjMyClsPersonalSet As New MyCls.MyClsPersonalSet
    ''' <summary>
    ''' Begins as False for each new form instance.
    ''' </summary>
    Dim blnInitFinished As Boolean = False

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as in a finalizer call, the managed components container is
        ' left alone and only the base class cleanup runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Save and Restore"
    Private Sub btnSaveCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCustomize.Click
        ' The wait cursor stays on across all seven Save steps and is reset before SaveAsk, so
        ' that call runs with the normal cursor.
        Cursor = Cursors.WaitCursor
        SaveSystem()
        SaveExplorer1()
        SaveExplorer2()
        SaveStartMenu()
        SaveDesktop()
        SaveTaskbar()
        SaveNotify()
        Cursor = Cursors.Default
        publicVarFun.SaveAsk()
    End Sub

    Private Sub btnRestoreCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreCustomize.Click
        ' Only a No answer returns early, before any Restore step has run. With YesNo buttons, the
        ' only other result is Yes, which goes on to the restore sequence.
        If MessageBox.Show("Are you sure to restore to system default?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        RestoreSystem()
        RestoreExplorer1()
        RestoreExplorer2()
        RestoreStartMenu()
        RestoreDesktop()
        RestoreTaskbar()
        RestoreNotify()
        ' Passing Nothing for sender and e works because the save handler reads neither argument.
        ' Restore therefore always ends with the same wait-cursor save sequence and the SaveAsk
        ' call.
        btnSaveCustomize_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' One handler is shared by six check-box combo boxes, so any change here affects all of them.
    ''' </summary>
    Private Sub CBCB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBCBComputerAdd.Click, CBCBDisableAutoArrange.Click, CBCBDisableNotificationIcon.Click, CBCBRemoveNavPaneItems.Click, CBCBTasksItemsSelected.Click, CBCBTasksNoItemsSelected.Click
        Try
            ' The sender is cast to CheckBoxComboBox before Focus is called. If the cast or the
            ' focus call fails, the empty Catch ignores the exception and the click has no effect.
            CType(sender, PresentationControls.CheckBoxComboBox).Focus()
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' These fields are declared WithEvents so that the Handles clauses above attach to whatever
    ''' control is assigned to each field. Replacing a control instance at run time moves its event
    ''' wiring to the new instance.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnRestoreCustomize As System.Windows.Forms.Button
    Friend WithEvents btnSaveCustomize As System.Windows.Forms.Button
    Friend WithEvents picMyXP As System.Windows.Forms.PictureBox
    Friend WithEvents OFDOEM As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ILDesktopIcon As System.Windows.Forms.ImageList
    Friend WithEvents cmsDateFormat As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' The tab control holds seven panel/tab pairs, which match the seven Save and Restore steps by
    ''' name.
    ''' </summary>
    Friend WithEvents TCPersonality As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TITaskBar As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TINotification As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIStartMenu As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIDesktop As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIExplorer2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIExplorer1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISystem As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanNotification As System.Windows.Forms.Panel
    Friend WithEvents chkDisablePreviewDesktop As System.Windows.Forms.CheckBox
    Friend WithEvents grbAeroPeek As System.Windows.Forms.GroupBox
    Friend WithEvents chkDesktopLivePreviewHoverTime As System.Windows.Forms.CheckBox
    Friend WithEvents nudDesktopLivePreviewHoverTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAeroMS As System.Windows.Forms.Label
    Friend WithEvents chkNoTrayItemsDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents grbNotifyIcon As System.Windows.Forms.GroupBox
    Friend WithEvents lblSecond As System.Windows.Forms.Label
    Friend WithEvents nudMessageDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMessageDuration As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableAutoTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAutoTrayNotify As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideClock As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskbarNoNotification As System.Windows.Forms.CheckBox
    Friend WithEvents grbTimeFormat As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateFormat As System.Windows.Forms.Label
    Friend WithEvents btnAddDateFormat As System.Windows.Forms.Button
    Friend WithEvents txtDateFormat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTimeFormat As System.Windows.Forms.Label
    Friend WithEvents lblWord As System.Windows.Forms.Label
    Friend WithEvents CBTimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTimeText As System.Windows.Forms.TextBox
    Friend WithEvents PanTaskbar As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudForegroundLockTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkForegroundLockTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents nudForegroundFlashCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkForegroundFlashCount As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkDisableTaskbarThumbnailPreview As System.Windows.Forms.CheckBox
    Friend WithEvents grbThumbnailPreview As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Most numeric settings here come as a chk/nud pair with the same suffix, for example
    ''' chkNumThumbnails and nudNumThumbnails. Renaming one control of a pair leaves the pairing
    ''' visible only through the other's name.
    ''' </summary>
    Friend WithEvents nudNumThumbnails As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkNumThumbnails As System.Windows.Forms.CheckBox
    Friend WithEvents nudExtendedUIHoverTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkExtendedUIHoverTime As System.Windows.Forms.CheckBox
    Friend WithEvents nudThumbSpacingYPx As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkThumbSpacingYPx As System.Windows.Forms.CheckBox
    Friend WithEvents lblYPix As System.Windows.Forms.Label
    Friend WithEvents nudThumbSpacingXPx As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkThumbSpacingXPx As System.Windows.Forms.CheckBox
    Friend WithEvents lblXPix As System.Windows.Forms.Label
    Friend WithEvents nudTaskbarThumbnailSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTaskbarThumbnailSize As System.Windows.Forms.CheckBox
End Class
End Namespace
