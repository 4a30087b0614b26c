' Declares the main window's controls as form fields and manages the form's creation and disposal.
' The fields are DotNetBar panels, buttons, menu items and tab items, plus standard labels,
' picture boxes and two background workers. They come in blocks, and most blocks end with a
' SuperTabItem field. A shared splash-form reference and private image fields follow the controls.
' The constructor hands all control setup to InitializeComponent, and Dispose frees the component
' container before the base form's own cleanup.
Imports Windows7Manager.CData
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports DevComponents.DotNetBar.Metro
Imports System.ComponentModel
Imports CheckBoxComboBox
Imports System.Management
Imports System.ServiceProcess
Imports Windows7Manager.ClsWinUtility
Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls directly. WithEvents lets
    ''' handlers bind through Handles clauses. When a new object is assigned to one of these fields,
    ''' those handlers leave the old object and attach to the new one. The field must therefore be
    ''' reassigned rather than the control swapped some other way.
    ''' </summary>
    Friend WithEvents peReference As DevComponents.DotNetBar.PanelEx
    Friend WithEvents peRLine As DevComponents.DotNetBar.PanelEx
    Friend WithEvents peLLine As DevComponents.DotNetBar.PanelEx
    Friend WithEvents peBLine As DevComponents.DotNetBar.PanelEx
    Friend WithEvents peTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents btnXAbout As DevComponents.DotNetBar.ButtonX
    Friend WithEvents biOptions As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BiHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BiBuyAndRegister As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BiAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnXUpdates As DevComponents.DotNetBar.ButtonX
    Friend WithEvents picMin As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    ''' <summary>
    ''' A BackgroundWorker raises DoWork on a thread-pool thread. ProgressChanged and
    ''' RunWorkerCompleted come back on the synchronization context that started the work. Only
    ''' those two events may touch this form's controls without marshalling the call.
    ''' </summary>
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXOptimizationWizard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXRepairCenter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnX1ClickCleaner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXProcessManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSystemInformation As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' A SuperTabItem is the tab header that selects a SuperTabControlPanel. The header and its
    ''' panel are separate fields and must stay paired.
    ''' </summary>
    Friend WithEvents stiSystemInfo As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXRunShortcutCreator As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXVisualCustomizer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXConextMenu As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXJumpListLauncher As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXPinnedManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXCustomSystem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiCustomization As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXFileUndelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXFilesAndFolder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXOtherSecurity As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXLockSystem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXPrivacyProtector As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXDrivesAndPrograms As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSystemSecurity As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiSecurity As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel9 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXWifiManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXHostEditor As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXIPSwitcher As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXIEManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSystemNetwork As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiNetwork As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel10 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXRegistryTools As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSuperCopy As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXFileSplitter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXWindowsUtilities As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXMyTask As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiMiscUtilities As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXRegistryDefrag As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXRegistryCleaner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXDupFileFinder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXJunkFileCleaner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXDesktopCleaner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSmartUninstaller As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXDiskAnalyzer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiCleaner As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents btnXTaskScheduler As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXServiceManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXStartupManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXBCD As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSystemSpeed As DevComponents.DotNetBar.ButtonX
    Friend WithEvents stiOptimizer As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    ''' <summary>
    ''' A LabelItem is a DotNetBar bar item, not a Windows Forms control, unlike lblVer and
    ''' lblUnregistered.
    ''' </summary>
    Friend WithEvents lbiOS As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblUnregistered As System.Windows.Forms.Label
    Friend WithEvents btnXComputerManager As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXSystemRestore As DevComponents.DotNetBar.ButtonX
    Friend WithEvents biCreate As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biRestore As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' Shared means one reference for the whole program, not one per window. Every frmMain instance
    ''' sees the same splash form, and it stays Nothing until something assigns it.
    ''' </summary>
    Public Shared ObjfrmSplash As frmSplash
    ''' <summary>
    ''' A class-level Dim is Private, so these image fields belong to this form instance alone. Each
    ''' stays Nothing until code assigns it.
    ''' </summary>
    Dim _sidebarImage As Image
    Dim _headerImage As Image
    Dim _tabIconImage As Image
    Dim _buttonImage As Image
    Dim _logoImage As Image
    Dim _footerImage As Image

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns. Any code added to this constructor
    ''' that touches a control field must come after that call, or it meets Nothing.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Under Just My Code the debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even when disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer. Managed objects may
            ' already be finalized then, so the container is left alone. The Nothing check covers
            ' a form whose container was never created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base Dispose runs last so the form's window handle and child controls are
            ' released after the components this class owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
