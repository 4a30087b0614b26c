' Defines a tabbed security settings form whose controls are built by InitializeComponent in the
' constructor and released through the components container in Dispose. Helper objects, a registry
' key and a list item are held as form-level fields, so every method of the form shares one
' instance of each rather than creating its own.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Namespace Windows_7_Manager
Partial Public Class frmSysSecurity
    Inherits System.Windows.Forms.Form

    Dim ObjMyClsSysSecurity As New MyCls.MyClsSysSecurity
    Dim ObjMyClsPersonalSet As New MyCls.MyClsPersonalSet
    Dim ObjFunctionPersonalSet As New Moudle_Function.MyClsPersonalSet
    Dim ObjFunctionSysSecurity As New Moudle_Function.MyClsSysSecurity
    ''' <summary>
    ''' One key field is shared by the whole form, so opening a new key here replaces the previous
    ''' reference; it stays Nothing until assigned.
    ''' </summary>
    Dim ObjRK As RegistryKey
    Dim ObjLVI As ListViewItem

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below is Nothing
    ''' until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when the designer added no components. When disposing is False,
        ' the call comes from finalization and managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form can free its window handle.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnRestoreSysSecurity As System.Windows.Forms.Button
    Friend WithEvents BtnSaveSysSecurity As System.Windows.Forms.Button
    Friend WithEvents TCSecurity As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISystem As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIUpdateErrorReport As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TILogin As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIUAC As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIComponent As DevComponents.DotNetBar.TabItem
    Friend WithEvents panErrorReportUpgrade As System.Windows.Forms.Panel
    Friend WithEvents grbErrorReport As System.Windows.Forms.GroupBox
    Friend WithEvents chkIEWatsonDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice2003Report As System.Windows.Forms.CheckBox
    Friend WithEvents chkOfficeXPReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkERSvc As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableErrorReport As System.Windows.Forms.CheckBox
    Friend WithEvents grbUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoAUShutdownOption As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Paired with the numeric box and minutes label below.
    ''' </summary>
    Friend WithEvents chkRebootRelaunchTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAutoRebootWithLoggedOnUsers As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinutes As System.Windows.Forms.Label
    Friend WithEvents nudRebootRelaunchTimeout As System.Windows.Forms.NumericUpDown
End Class
End Namespace
