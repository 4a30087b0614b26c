Imports System.IO
Imports ConsoleHost
Imports W7MPCL

Namespace Windows7Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "代码美化"

    ''' <summary>
    ''' 加载之时
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnMainFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while startup work runs and is shown only after the splash screen
        ' closes.
        Me.Visible = False
        Me.Text = AppInfoHolder.AppInfo.Info.Title & StringPool.ReadString(1826) & SoftwareInfo.ProductVersion
        ' End stops the process at once, so a failed licence check shows no form and raises no
        ' closing events.
        If Not RegisterPWDOK.RegisteredAndPasswordOK(Me) Then End

        W7MPCL.DotNetBarColorSchemeType.SetDotNetBarColorSchemeStyle(ConsoleHost.HelpProvider.Style) '在修改主题Style控件后，需要修改文字颜色

        ' frmOptions gets its reference to this form before any options dialog can be opened.
        frmOptions.objfrmMain = Me

        If Not ConsoleHost.HelpProvider.Preferences.haveCheckUpdate Then
            ' The flag is set before asking, so the restore-point offer appears only once, even if
            ' the user answers No.
            ConsoleHost.HelpProvider.Preferences.haveCheckUpdate = True
            Dim result As DialogResult = MessageBox.Show(AppInfoHolder.AppInfo.Info.Title & StringPool.ReadString(64589), AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If result = DialogResult.Yes Then
                ' DoEvents lets the splash screen repaint its message before the restore-point
                ' call blocks the UI thread.
                ObjfrmSplash.lblLoadingMsg.Text = StringPool.ReadString(64747)
                Application.DoEvents()
                CreateRestorePoint()
            End If
        End If

        ScaleControlSizes() '设置图标大小
        InitializeTitleButtons()

        Me.lbiOS.Text = GetOsDescription() '获得操作系统信息

        ' In both branches LoadWorker runs exactly once: directly here, or from ScanWorker after
        ' the helper starts. btnXUpdates stays disabled until ScanWorker re-enables it.
        If Not ConsoleHost.HelpProvider.Preferences.bShieldUpdateMgmt Then
            Me.btnXUpdates.Enabled = False
            ScanWorker.RunWorkerAsync()
        Else
            Application.DoEvents()
            LoadWorker.RunWorkerAsync()
        End If

        '关闭启动界面
        ObjfrmSplash.Close()
        Me.Visible = True
    End Sub
#End Region

#Region "设置tab的大小与图标大小"

    ''' <summary>
    ''' 设置图标大小
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ScaleControlSizes()
        ' cof is the DPI scale. At 1.25, tab icons go from 40 to 50 px and the tab size from
        ' 175×58 to 219×72. CInt rounds half to even, so 72.5 becomes 72.
        Dim cof As Single = DPI.GetDPIScale
        ' The new size is built from the current size, so this method must run only once or the
        ' scaling compounds.
        Me.btnXUpdates.ImageFixedSize = New System.Drawing.Size(CInt(Me.btnXUpdates.ImageFixedSize.Width * cof), CInt(Me.btnXUpdates.ImageFixedSize.Height * cof))
        Me.PrimaryButton.ImageFixedSize = New System.Drawing.Size(CInt(Me.PrimaryButton.ImageFixedSize.Width * cof), CInt(Me.PrimaryButton.ImageFixedSize.Height * cof))

        Dim ictrl As Integer = 40

        Me.MainTabItem.Image = MyClsIcon.ResizeImage(Icons.SystemInformation48, ictrl * cof, ictrl * cof)
        Me.FifthTabItem.Image = MyClsIcon.ResizeImage(Icons.Optimizer48, ictrl * cof, ictrl * cof)
        Me.FourthTabItem.Image = MyClsIcon.ResizeImage(Icons.Cleaner48, ictrl * cof, ictrl * cof)
        Me.SecondaryTabItem.Image = MyClsIcon.ResizeImage(Icons.Customization48, ictrl * cof, ictrl * cof)
        Me.FirstTabItem.Image = MyClsIcon.ResizeImage(Icons.Security48, ictrl * cof, ictrl * cof)
        Me.SecondTabItem.Image = MyClsIcon.ResizeImage(Icons.Network48, ictrl * cof, ictrl * cof)
        Me.ThirdTabItem.Image = MyClsIcon.ResizeImage(Icons.MiscUtilities48, ictrl * cof, ictrl * cof)

        '设置Tab高度和宽度

        Dim iTabHeight As Integer = 58
        Dim iTabWidth As Integer = 175
        Me.MainTabControl.FixedTabSize = New System.Drawing.Size(CInt(iTabWidth * cof), CInt(iTabHeight * cof))
    End Sub
#End Region

#Region "显示操作系统信息"


    ''' <summary>
    ''' 获得操作系统信息
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetOsDescription() As String
        ' Any WMI failure is swallowed, so the result can be empty or hold only part of the text.
        Dim OsInfo As String = ""
        Try
            Dim objwmiservice As Object
            Dim colsitems As Object
            Dim objitem As Object
            Dim temp As String
            objwmiservice = GetObject(StringPool.ReadString(64812))
            colsitems = CallByName(objwmiservice, StringPool.ReadString(64853), CallType.Get, StringPool.ReadString(64872))
            ' OsInfo is overwritten on each pass, so with several items only the last one is
            ' shown.
            For Each objitem In colsitems
                temp = ""
                ' If this property cannot be read, it counts as empty and only the first property
                ' is shown.
                Try
                    temp = CallByName(objitem, StringPool.ReadString(64943), CallType.Get).ToString
                Catch ex As Exception

                End Try
                If Not temp = "" Then
                    OsInfo = CallByName(objitem, StringPool.ReadString(4630), CallType.Get).ToString & StringPool.ReadString(64964) & CallByName(objitem, StringPool.ReadString(64943), CallType.Get).ToString & StringPool.ReadString(3830)
                Else
                    OsInfo = CallByName(objitem, StringPool.ReadString(4630), CallType.Get).ToString
                End If
            Next

            ' The bitness suffix is added only when the WMI query did not throw, because it sits
            ' in the same Try.
            If DetectWindowsVersion.OSIs64bit() Then
                OsInfo &= StringPool.ReadString(64969)
            Else
                OsInfo &= StringPool.ReadString(64984)
            End If
        Catch ex As Exception

        End Try
        Return OsInfo
    End Function
#End Region

#Region "清理"

    ''' <summary>
    ''' A line is dropped only when it is non-empty, does not start with the first marker, contains
    ''' the second, and its lower-cased text contains either of the last two. The file is rewritten
    ''' only if at least one line was dropped.
    ''' </summary>
    Private Sub RemoveBlockedLines()
        Dim al As New ArrayList
        Dim isReplace As Boolean = False
        Dim rcfile As String = Environment.SystemDirectory & StringPool.ReadString(64999)
        ' The same Encoding.Default is used for reading and writing, so kept lines are written
        ' back in the same code page.
        Dim rc As New StreamReader(rcfile, System.Text.Encoding.Default)
        Try
            Do While rc.Peek >= 0
                Dim itemString As String = rc.ReadLine()
                If Not itemString = "" Then
                    If Not itemString.StartsWith(StringPool.ReadString(65036)) Then
                        If itemString.Contains(StringPool.ReadString(65039)) Then
                            ' The line is lower-cased before the match, so these marker strings
                            ' only match if they are lower-case.
                            If itemString.ToLower.Contains(StringPool.ReadString(65058)) OrElse itemString.ToLower.Contains(StringPool.ReadString(65085)) Then
                                isReplace = True
                                Continue Do
                            End If
                        End If
                    End If
                End If
                al.Add(itemString)
            Loop
        Catch ex As Exception

        End Try
        rc.Close()
        Application.DoEvents()
        If isReplace Then
            ' False overwrites the file with only the kept lines.
            Dim wc As New StreamWriter(rcfile, False, System.Text.Encoding.Default)
            Try
                For Each itemString As String In al
                    wc.WriteLine(itemString)
                Next
            Catch ex As Exception

            End Try
            wc.Close()
        End If
    End Sub
#End Region

#Region "清除注册表中的值"


    ''' <summary>
    ''' 清除注册表中的值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RemoveRegistryEntries()
        Try
            ' The key is opened for writing under HKLM. If it does not exist, reg is Nothing and
            ' the loop's exception is swallowed.
            Dim reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringPool.ReadString(65120), True)
            Dim mn As String
            ' GetValueNames returns an array, so deleting values inside the loop does not disturb
            ' the enumeration.
            For Each mn In reg.GetValueNames
                If reg.GetValue(mn).ToString.ToLower.Contains(StringPool.ReadString(65294)) OrElse _
                   reg.GetValue(mn).ToString.ToLower.Contains(StringPool.ReadString(65333)) Then

                    reg.DeleteValue(mn, False)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "验证注册码"

    ''' <summary>
    ''' The helper is started without waiting for it. LoadWorker is then chained, on the form's thread, when this work completes.
    ''' </summary>
    Private Sub RunHelperProcess(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ScanWorker.DoWork
        Try
            Dim proc As New Process
            proc.StartInfo.FileName = Application.StartupPath & StringPool.ReadString(65362)
            proc.StartInfo.Arguments = StringPool.ReadString(65393)
            proc.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HelperProcessStarted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ScanWorker.RunWorkerCompleted
        Me.btnXUpdates.Enabled = True
        Application.DoEvents()
        LoadWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' 验证注册码
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerifyRegistrationWorker(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles LoadWorker.DoWork
        RemoveBlockedLines()
        RemoveRegistryEntries()
        ' If server verification fails, closing this form ends the whole application through
        ' OnFormClosedExit.
        If Not W7MPCL.MyClsDetermineRegister.VerifyCodeFromSever Then

            MessageBox.Show(StringPool.ReadString(65398), AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Try
                Process.Start(SoftwareInfo.CompanyURL)
            Catch ex As Exception

            End Try
            Me.Close()
        End If
    End Sub
#End Region

#Region "创建系统还原点"

    ''' <summary>
    ''' 创建系统还原点
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateRestorePoint()
        ' A restore point is attempted only after System Restore is enabled on the system drive
        ' root, for example "C:\". If that fails, nothing is shown.
        If W7MPCL.SystemRestore.EnableSRForPartitoin(True, System.IO.Path.GetPathRoot(Environment.SystemDirectory)) Then
            Dim stDescription As String = AppInfoHolder.AppInfo.Info.Title & StringPool.ReadString(1826) & W7MPCL.SoftwareInfo.ProductVersion & StringPool.ReadString(65654)
            If W7MPCL.SystemRestore.CreateSystemPoint(stDescription) Then
                MessageBox.Show(stDescription & StringPool.ReadString(65697), AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(StringPool.ReadString(65760), AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            End If
        End If
    End Sub
#End Region

#Region "关闭窗体事件"

    ''' <summary>
    ''' 关闭窗体事件; 结束应用程序
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnFormClosedExit(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the main form always ends the process, including any workers that are still
        ' running.
        Application.Exit()
        Application.DoEvents()
        End
    End Sub
#End Region

#Region "鼠标划过时增加效果"

    Private Sub InitializeTitleButtons()
        ' The footer colours come from the header colours, so the header style must already be
        ' set.
        DeepTitleColor()

        ' The picMin (minimise) and picClose (close) hover handlers swap between
        ' these images.
        _sidebarImage = Icons.MinButtonEnter
        _headerImage = Icons.MinButtonNormal
        _tabIconImage = Icons.MinButtonDown

        _buttonImage = Icons.CloseButtonEnter
        _logoImage = Icons.CloseButtonNormal
        _footerImage = Icons.CloseButtonDown

        Me.lblVer.Text = SoftwareInfo.ProductVersion

        FormSetting.MoveFormByMouseDown(Me.FooterPanel, Me)

        If ConsoleHost.HelpProvider.IsRegistered Then Me.lblUnregistered.Visible = False

    End Sub

    ''' <summary>
    ''' 加深背景颜色
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeepTitleColor()
        Dim col1 As System.Drawing.Color = HeaderPanel.Style.BackColor1.Color
        Dim col2 As System.Drawing.Color = HeaderPanel.Style.BackColor2.Color
        Me.FooterPanel.Style.BackColor1.Color = RGBHSL.ModifyBrightness(col1, 0.6)
        Me.FooterPanel.Style.BackColor2.Color = RGBHSL.ModifyBrightness(col2, 0.3)
    End Sub

    ''' <summary>
    ''' picClose closes the form and picMin minimises it.
    ''' </summary>
    Private Sub OnTitleButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMin.Click, picClose.Click
        If sender Is picClose Then
            Me.Close()
        ElseIf sender Is picMin Then
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub OnTitleButtonEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMin.MouseEnter, picClose.MouseEnter
        If sender Is picClose Then
            picClose.Image = _buttonImage
        Else
            picMin.Image = _sidebarImage
        End If
    End Sub

    Private Sub OnTitleButtonLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMin.MouseLeave, picClose.MouseLeave
        If sender Is picClose Then
            picClose.Image = _logoImage
        Else
            picMin.Image = _headerImage
        End If
    End Sub

    Private Sub OnTitleButtonDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMin.MouseDown, picClose.MouseDown
        If sender Is picClose Then
            picClose.Image = _footerImage
        Else
            picMin.Image = _tabIconImage
        End If
    End Sub

    Private Sub OpenUserGuide(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXUpdates.Click
        Try
            ' This starts the same file as the background helper, but without its argument.
            Process.Start(Application.StartupPath & StringPool.ReadString(65362))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ShowOptionsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biOptions.Click
        Dim newFrm As New frmOptions
        newFrm.ShowDialog()
    End Sub

    Private Sub OpenReadme(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BiHelp.Click
        Try
            Process.Start(Application.StartupPath & StringPool.ReadString(65837))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ShowRegistrationDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BiBuyAndRegister.Click
        If ConsoleHost.HelpProvider.IsRegistered Then
            MessageBox.Show(AppInfoHolder.AppInfo.Info.Title & StringPool.ReadString(65856) & W7MPCL.MyClsDetermineRegister.GetRegName, AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim newFrm As New frmRegister
            newFrm.ShowDialog()
        End If
    End Sub

    Private Sub ShowAboutDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BiAbout.Click
        Dim newfrm As New frmAbout
        newfrm.ShowDialog()
    End Sub

#End Region

#Region "创建还原点"

    Private Sub CreateRestorePointClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biCreate.Click
        Me.Cursor = Cursors.WaitCursor
        ' The form is disabled while the restore point is created, so a second request cannot
        ' start.
        Me.Enabled = False
        CreateRestorePoint()
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "打开系统目录下的程序"
    Private Sub OpenSystemFolder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biRestore.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Process.Start(Environment.SystemDirectory & StringPool.ReadString(65905))
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "工具"
    Private Sub btnXCustomSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXCustomSystem.Click
        Dim newFrm As New frmSystemPersonality
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXSystemSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXSystemSecurity.Click
        Dim newFrm As New frmSysSecurity
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXDrivesAndPrograms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXDrivesAndPrograms.Click
        Dim newFrm As New frmSecDrvProgram
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXFilesAndFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXFilesAndFolder.Click
        Dim newFrm As New frmFileFolderSec
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXOtherSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXOtherSecurity.Click
        Dim newFrm As New frmControlPanel
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXSystemRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXSystemRestore.Click
        Dim newFrm As New frmShadowStorage
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXSystemNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXSystemNetwork.Click
        Dim newFrm As New frmNetWork
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXWifiManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXWifiManager.Click
        Dim newFrm As New frmWiFiManager
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXSystemSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXSystemSpeed.Click
        Dim newFrm As New frmSysSpeed
        newFrm.ShowDialog()
    End Sub

    Private Sub btnXBCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXBCD.Click
        Dim newFrm As New frmBCD
        newFrm.ShowDialog()
    End Sub
#End Region

#Region "隐私保护"
    Private Sub btnXPrivacyProtector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXPrivacyProtector.Click
        RunSeparateProgram(Me, "PrivacyProtector.exe")
    End Sub
#End Region

#Region "帮助"
    Private Sub OpenHelpTopicOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistryButton.Click
        Me.RegistryButton.FocusCuesEnabled = True
        ConsoleHost.HelpProvider.ShowHelpTopic(Me, StringPool.ReadString(65928))
    End Sub

    Private Sub OpenHelpTopicTwo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupButton.Click
        ConsoleHost.HelpProvider.ShowHelpTopic(Me, StringPool.ReadString(65957))
    End Sub

    Private Sub OpenHelpTopicThree(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click
        ConsoleHost.HelpProvider.ShowHelpTopic(Me, StringPool.ReadString(65994))
    End Sub

    Private Sub OpenHelpTopicFour(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanButton.Click
        ConsoleHost.HelpProvider.ShowHelpTopic(Me, StringPool.ReadString(66031))
    End Sub

    Private Sub OpenHelpTopicFive(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefragButton.Click
        ConsoleHost.HelpProvider.ShowHelpTopic(Me, StringPool.ReadString(66064))
    End Sub
#End Region

End Class
End Namespace
