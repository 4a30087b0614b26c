' Fills the system-settings and Explorer pages of the personalisation form from the shared
' ObjMyClsPersonalSet object, and writes the system page back to it. Load runs each page
' initialiser in turn and only then sets blnInitFinished, which the wheel-scroll combo handler
' checks so that filling the controls does not overwrite values just loaded. On the system page
' each optional value has a checkbox that enables its editor. SaveSystem writes only ticked values
' and non-empty text, while RestoreSystem puts fixed defaults into the editors. Explorer lists are
' built from ObjMyClsPersonalSet lookups, with each item's display text kept apart from the
' command name, property name or class ID stored in its Tag.
Imports W7MPCL

Namespace Windows_7_Manager
Partial Public Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

    ' 窗体加载
    Private Sub frmSystemPersonality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 初始化标志图片
        picMyXP.Image = W7TradeLogo

        ' 初始化系统设置页面
        InitSysPerSet()

        ' 初始化资源管理器页面
        InitExplorer1()
        InitExplorer2()

        ' 初始化桌面管理器页面
        InitDM()

        ' 初始化任务栏页面
        InitDesktop()
        InitTaskbar()

        ' 初始化通知栏页面
        InitNotify()

        ' Set last so that CBWheelScrollLines_SelectedValueChanged ignores the selection events
        ' raised while the combo boxes are being filled above; before this point those events must
        ' not push values into nudWheelScrollLines.
        blnInitFinished = True

    End Sub

    ' 初始化系统设置页面
    Private Sub InitSysPerSet()
        ' 初始化“设置Windows源程序的位置”选择图片
        picOpenSetupPath.Image = OpenFolderIcon

        ' Each setting is copied from ObjMyClsPersonalSet into its control. SaveSystem reads the
        ' same controls back, so a control added here needs a matching line there.
        With ObjMyClsPersonalSet
            ' These plain flags are written back unconditionally by SaveSystem, unlike the numeric
            ' and combo settings further down, which are guarded by a checkbox.
            chkVerboseStatus.Checked = .VerboseStatus                                               '启动时“详细信息”状态
            chkShowInfoTip.Checked = .ShowInfoTip                                                   '显示项目信息提示
            chkShowNonPresentDevices.Checked = .ShowNonPresentDevices                               '显示隐藏的设备
            chkUserDuckingPreference.Checked = .UserDuckingPreference                               '通信活动处理方式
            chkSearchOnly.Checked = .SearchOnly                                                     '退出搜索结果，切换到现在的位置
            Try
                ' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum..Maximum.
                ' The empty Catch leaves the control at its designer value and lets loading
                ' continue.
                nudPaddedBorderWidth.Value = .PaddedBorderWidth                                     '填充窗口边框
            Catch ex As Exception
            End Try
            nudCaretWidth.Value = .CaretWidth                                                       '光标（插入符号方向）宽度
            nudMouseHoverTime.Value = .MouseHoverTime                                               '悬停检测
            Try
                ' A stored 0 or -1 is meaningful here (see nudWheelScrollLines_ValueChanged), so
                ' it loads only if the control's Minimum allows it; otherwise the assignment is
                ' skipped by the Catch.
                nudWheelScrollLines.Value = .WheelScrollLines                                       '滚动鼠标滚轮每次滚动(X)行
            Catch ex As Exception
            End Try
            ' 滚动鼠标滚轮每次滚动(X)行
            Try
                ' Entries use "Display#-#Value". CBWheelScrollLines_SelectedValueChanged compares
                ' SelectedValue with "Disable", "OnePage" and "ScrollLines", so the part after the
                ' marker is what SelectedValue returns.
                Dim CBWheelScrollLinesList As New ArrayList
                CBWheelScrollLinesList.Add("Disable#-#Disable")
                CBWheelScrollLinesList.Add("One Page#-#OnePage")
                CBWheelScrollLinesList.Add("Scroll Lines#-#ScrollLines")
                ComboBoxSetting.AddDataToComboBox(CBWheelScrollLines, CBWheelScrollLinesList)
                ' 初始化CBWheelScrollLines
                nudWheelScrollLines_ValueChanged(Nothing, Nothing)
            Catch ex As Exception
            End Try
            '鼠标速度
            Try
                Dim ALCBMouseSensitivity As New ArrayList
                ' The values run from 1 to 20, and "10" is the middle entry. RestoreSystem selects
                ' "10" as well.
                ALCBMouseSensitivity.Add("Slowest#-#1")
                ALCBMouseSensitivity.Add("Slower#-#5")
                ALCBMouseSensitivity.Add("Mid(Default)#-#10")
                ALCBMouseSensitivity.Add("Faster#-#15")
                ALCBMouseSensitivity.Add("Fastest#-#20")
                ComboBoxSetting.AddDataToComboBox(CBMouseSensitivity, ALCBMouseSensitivity)
                Dim MouseSensitivityValue As String = ObjMyClsPersonalSet.MouseSensitivity
                ' Selects the entry whose value part matches the stored speed, with the string
                ' "10" passed as the last argument.
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBMouseSensitivity, True, False, MouseSensitivityValue, "10")
            Catch ex As Exception
            End Try
            ' 键盘指示灯
            Try
                Dim CBInitialKeyboardIndicatorsList As New ArrayList
                ' Values combine as bits: Caps Lock 1, Num Lock 2, Scroll Lock 4. For example,
                ' Caps Lock and Num Lock is 1 + 2 = 3, and all three are 1 + 2 + 4 = 7.
                CBInitialKeyboardIndicatorsList.Add("All Keys off#-#0")
                CBInitialKeyboardIndicatorsList.Add("Caps Lock on#-#1")
                CBInitialKeyboardIndicatorsList.Add("Num Lock on#-#2")
                CBInitialKeyboardIndicatorsList.Add("Scroll Lock on#-#4")
                CBInitialKeyboardIndicatorsList.Add("Caps Lock and Num Lock on#-#3")
                CBInitialKeyboardIndicatorsList.Add("Caps Lock and Scroll Lock on#-#5")
                CBInitialKeyboardIndicatorsList.Add("Num Lock and Scroll Lock on#-#6")
                CBInitialKeyboardIndicatorsList.Add("Caps Lock, Num Lock, and Scroll Lock on#-#7")
                ' 2147483648 is 2^31, the top bit of a 32-bit value, well above the 0 to 7 key
                ' combinations.
                CBInitialKeyboardIndicatorsList.Add("Honor the motherboard BIOS setting#-#2147483648")
                ComboBoxSetting.AddDataToComboBox(CBInitialKeyboardIndicators, CBInitialKeyboardIndicatorsList)
                Dim InitialKeyboardIndicatorsValue As String = ObjMyClsPersonalSet.InitialKeyboardIndicators
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBInitialKeyboardIndicators, True, False, InitialKeyboardIndicatorsValue, "2")
            Catch ex As Exception
            End Try
            ' Text fields are shown as stored. SaveSystem skips any that the user leaves empty, so
            ' clearing a box does not clear the setting.
            txtOSVer.Text = .OSVersion                                                              '设置该计算机的Windows版本
            txtOSBuildNumber.Text = .OSBuildNumber                                                  '系统生成号
            txtProductId.Text = .OSProductId                                                        '产品ID
            txtRegisteredOwner.Text = .RegisteredOwner                                              '注册人
            txtRegisteredOrganization.Text = .RegisteredOrganization                                '注册组织
            txtSourcePath.Text = .SourcePath                                                        '设置Windows源程序的位置
            txtDefName.Text = .DefName                                                              '默认用户名
            txtDefCompany.Text = .DefCompany                                                        '默认公司
        End With
    End Sub

    ' 保存系统设置页面
    Private Sub SaveSystem()
        With ObjMyClsPersonalSet
            ' The five checkbox flags are saved whatever state they are in; there is no enable
            ' checkbox for them.
            .VerboseStatus = chkVerboseStatus.Checked                                               '启动时“详细信息”状态
            .ShowInfoTip = chkShowInfoTip.Checked                                                   '显示项目信息提示
            .ShowNonPresentDevices = chkShowNonPresentDevices.Checked                               '显示隐藏的设备
            .UserDuckingPreference = chkUserDuckingPreference.Checked                               '通信活动处理方式
            .SearchOnly = chkSearchOnly.Checked                                                     '退出搜索结果，切换到现在的位置
            ' Only values whose checkbox is ticked are written. An unticked option leaves the
            ' stored setting untouched, matching the disabled editors set up by the CheckedChanged
            ' handlers below.
            If chkPaddedBorderWidth.Checked Then .PaddedBorderWidth = nudPaddedBorderWidth.Value    '填充窗口边框
            If chkCaretWidth.Checked Then .CaretWidth = nudCaretWidth.Value                         '光标（插入符号方向）宽度
            If chkWheelScrollLines.Checked Then .WheelScrollLines = nudWheelScrollLines.Value       '滚动鼠标滚轮每次滚动(X)行
            ' SelectedValue is the value part of the chosen entry, for example "15" for Faster,
            ' converted here to the integer 15.
            If chkMouseSensitivity.Checked Then .MouseSensitivity = CInt(CBMouseSensitivity.SelectedValue)    '鼠标速度
            If chkMouseHoverTime.Checked Then .MouseHoverTime = nudMouseHoverTime.Value             '悬停检测
            ' Stored as the combo's value part, for example "3" for Caps Lock and Num Lock.
            If chkInitialKeyboardIndicators.Checked Then .InitialKeyboardIndicators = CBInitialKeyboardIndicators.SelectedValue  ' 键盘指示灯(初始)
            ' An empty box means "keep the current value", so no text setting can be set to an
            ' empty string from this page.
            If Not txtOSVer.Text = "" Then .OSVersion = txtOSVer.Text                               ' 设置该计算机的Windows版本
            If Not txtOSBuildNumber.Text = "" Then .OSBuildNumber = txtOSBuildNumber.Text           ' 系统生成号
            If Not txtProductId.Text = "" Then .OSProductId = txtProductId.Text                     ' 产品ID
            If Not txtRegisteredOwner.Text = "" Then .RegisteredOwner = txtRegisteredOwner.Text     ' 注册人
            If Not txtRegisteredOrganization.Text = "" Then .RegisteredOrganization = txtRegisteredOrganization.Text   ' 注册组织
            If Not txtSourcePath.Text = "" Then .SourcePath = txtSourcePath.Text                    ' 设置Windows源程序的位置
            If Not txtDefName.Text = "" Then .DefName = txtDefName.Text                             ' 默认用户名
            If Not txtDefCompany.Text = "" Then .DefCompany = txtDefCompany.Text                    ' 默认公司
        End With
    End Sub

    ' 恢复系统设置页面
    Private Sub RestoreSystem()
        ' Clears the checkboxes in grbSystem first, then re-ticks only the options that have a
        ' default below. The simple flags end up unticked.
        SetCheckbox.UncheckAllCheckbox(grbSystem, False)
        ' Ticking each option also enables its editor through the CheckedChanged handlers, so
        ' SaveSystem will write these defaults. This method changes only the controls, and nothing
        ' reaches ObjMyClsPersonalSet until SaveSystem runs.
        chkPaddedBorderWidth.Checked = True                          '填充窗口边框=4 像素
        nudPaddedBorderWidth.Value = 4
        chkCaretWidth.Checked = True                                 '光标（插入符号方向）宽度=1像素
        nudCaretWidth.Value = 1
        chkWheelScrollLines.Checked = True                           '滚动鼠标滚轮每次滚动(X)行=3
        nudWheelScrollLines.Value = 3
        chkMouseSensitivity.Checked = True                           '鼠标速度=10(中)
        ' Selects by value part, so "10" picks the "Mid(Default)" entry.
        CBMouseSensitivity.SelectedValue = "10"
        chkMouseHoverTime.Checked = True                             '鼠标悬停时间=400毫秒
        nudMouseHoverTime.Value = 400
        chkInitialKeyboardIndicators.Checked = True                  '初始键盘锁定=2（Num Lock打开，默认）
        ' "2" is Num Lock on, per the bit values used in InitSysPerSet.
        CBInitialKeyboardIndicators.SelectedValue = "2"
    End Sub

    '设置Windows源程序的位置
    Private Sub picOpenSetupPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOpenSetupPath.Click
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = My.Application.Info.ProductName
        ' Cancelling the dialog leaves txtSourcePath unchanged.
        If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        txtSourcePath.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    '填充窗口边框
    Private Sub chkPaddedBorderWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPaddedBorderWidth.CheckedChanged
        ' Each option checkbox enables only its own editor, so the value on screen can be edited
        ' only when SaveSystem is going to write it.
        nudPaddedBorderWidth.Enabled = chkPaddedBorderWidth.Checked
    End Sub

    '光标（插入符号方向）宽度
    Private Sub chkCaretWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCaretWidth.CheckedChanged
        nudCaretWidth.Enabled = chkCaretWidth.Checked
    End Sub
    Private Sub nudCaretWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudCaretWidth.ValueChanged
        ' The preview picture's width follows the caret width, one pixel per unit.
        picCaretWidth.Width = nudCaretWidth.Value
    End Sub

    '滚动鼠标滚轮每次滚动(X)行
    Private Sub chkWheelScrollLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWheelScrollLines.CheckedChanged
        ' The combo and the number box show the same setting, so both are enabled or disabled
        ' together.
        CBWheelScrollLines.Enabled = chkWheelScrollLines.Checked
        nudWheelScrollLines.Enabled = chkWheelScrollLines.Checked
    End Sub
    Private Sub CBWheelScrollLines_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBWheelScrollLines.SelectedValueChanged
        ' Without this guard, filling the combo during Load would raise this event and rewrite
        ' nudWheelScrollLines before the stored value is shown.
        If blnInitFinished Then
            Select Case CBWheelScrollLines.SelectedValue.ToString
                Case "Disable"
                    nudWheelScrollLines.Value = 0
                Case "ScrollLines"
                    ' Switching to Scroll Lines keeps an existing positive count and replaces only
                    ' the special values. For example, -1 (One Page) becomes 3, then
                    ' nudWheelScrollLines_ValueChanged sets the text back to "Scroll Lines".
                    If nudWheelScrollLines.Value = 0 OrElse nudWheelScrollLines.Value = -1 Then nudWheelScrollLines.Value = 3
                Case "OnePage"
                    nudWheelScrollLines.Value = -1
            End Select
        End If
    End Sub
    Private Sub nudWheelScrollLines_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWheelScrollLines.ValueChanged
        ' Maps the number to the combo text: 0 is Disable, -1 is One Page, any other value is
        ' Scroll Lines. Setting the text can raise SelectedValueChanged, but that handler writes
        ' the same value back, so the two handlers settle.
        Select Case nudWheelScrollLines.Value
            Case 0
                CBWheelScrollLines.Text = "Disable"
            Case -1
                CBWheelScrollLines.Text = "One Page"
            Case Else
                CBWheelScrollLines.Text = "Scroll Lines"
        End Select
    End Sub

    '鼠标速度
    Private Sub chkMouseSensitivity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMouseSensitivity.CheckedChanged
        CBMouseSensitivity.Enabled = chkMouseSensitivity.Checked
    End Sub

    '鼠标悬停时间
    Private Sub chkMouseHoverTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMouseHoverTime.CheckedChanged
        nudMouseHoverTime.Enabled = chkMouseHoverTime.Checked
    End Sub

    '键盘指示灯(初始)
    Private Sub chkInitialKeyboardIndicators_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInitialKeyboardIndicators.CheckedChanged
        CBInitialKeyboardIndicators.Enabled = chkInitialKeyboardIndicators.Checked
    End Sub

    ' 初始化资源管理器页面(1)
    Private Sub InitExplorer1()
        With ObjMyClsPersonalSet
            ' 选中项目时命令栏按钮
            Try
                ' Command-bar entries show localized verb names, which may be long, so the
                ' checkbox text is shortened with an ellipsis instead of wrapping.
                CBCBTasksItemsSelected.CheckBoxProperties.AutoEllipsis = True
                ' Each helper call has its own Try, so a command whose name cannot be resolved is
                ' skipped without stopping the rest of the list.
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.copy")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.cut")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.rename")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.delete")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.properties")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.removeproperties")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.email")
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.slideshow")
            Catch ex As Exception
            End Try
            ' 未选中项目时命令栏按钮
            Try
                CBCBTasksNoItemsSelected.CheckBoxProperties.AutoEllipsis = True
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.menubar")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.navpane")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.previewpane")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.readingpane")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.paste")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.redo")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.undo")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.selectall")
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.layout")
            Catch ex As Exception
            End Try
            ' The navigation-pane checkbox is set separately from the per-item removal list built
            ' below.
            chkTurnOffNavPane.Checked = .TurnOffNavPane                                             '关闭导航窗格
            ' 从导航窗格中删除项目
            Try
                CBCBRemoveNavPaneItems.CheckBoxProperties.AutoEllipsis = True
                ' The Tag keeps the property name beside the display text, and the current
                ' property value sets the initial tick.
                AddNavPaneRemoveItems("Remove Favorites", "NavPaneRemoveFavorites", .NavPaneRemoveFavorites)
                AddNavPaneRemoveItems("Remove Libraries", "NavPaneRemoveLibraries", .NavPaneRemoveLibraries)
                AddNavPaneRemoveItems("Remove HomeGroup", "NavPaneRemoveHomeGroup", .NavPaneRemoveHomeGroup)
                AddNavPaneRemoveItems("Remove Computer", "NavPaneRemoveComputer", .NavPaneRemoveComputer)
                AddNavPaneRemoveItems("RemoveNetwork", "NavPaneRemoveNetwork", .NavPaneRemoveNetwork)
            Catch ex As Exception
            End Try
            chkNavPaneExpandToCurrentFolder.Checked = .NavPaneExpandToCurrentFolder                 '自动扩展到当前文件夹
            chkNavPaneShowAllFolders.Checked = .NavPaneShowAllFolders                               '显示所有文件夹
            chkShellNoRoam.Checked = .ShellNoRoam
            ' 文件夹类型
            Try
                Dim ALCBFolderType As New ArrayList
                ' The first entry has an empty value part, and the match below also passes "". A
                ' folder type value that matches no other entry therefore falls back to this
                ' Default entry.
                ALCBFolderType.Add("Default#-#")
                ' Display text comes from GetFolderTypeName for each class ID, while the value
                ' part is a fixed word such as "Documents".
                ALCBFolderType.Add(.GetFolderTypeName("{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}") & "#-#NotSpecified")
                ALCBFolderType.Add(.GetFolderTypeName("{7D49D726-3C21-4F05-99AA-FDC2C9474656}") & "#-#Documents")
                ALCBFolderType.Add(.GetFolderTypeName("{B3690E58-E961-423B-B687-386EBFD83239}") & "#-#Pictures")
                ALCBFolderType.Add(.GetFolderTypeName("{94D6DDCC-4A68-4175-A374-BD584A510B78}") & "#-#Music")
                ALCBFolderType.Add(.GetFolderTypeName("{5FA96407-7E77-483C-AC93-691D05850DE8}") & "#-#Videos")
                ComboBoxSetting.AddDataToComboBox(CBFolderType, ALCBFolderType)
                ' GetSetFolderType returns the stored folder-type setting, which is matched
                ' against the value parts above.
                Dim FolderTypeValue As String = .GetSetFolderType
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBFolderType, True, False, FolderTypeValue, "")
            Catch ex As Exception
            End Try
            ' 禁用自动排列
            Try
                CBCBDisableAutoArrange.CheckBoxProperties.AutoEllipsis = True
                ' The same five class IDs as the folder-type list are used. Each item shows the
                ' folder type name and keeps the class ID in its Tag for reading back.
                AddDisableArrangeToCheckedComboBox(.GetFolderTypeName("{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}"), "{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}")
                AddDisableArrangeToCheckedComboBox(.GetFolderTypeName("{7D49D726-3C21-4F05-99AA-FDC2C9474656}"), "{7D49D726-3C21-4F05-99AA-FDC2C9474656}")
                AddDisableArrangeToCheckedComboBox(.GetFolderTypeName("{B3690E58-E961-423B-B687-386EBFD83239}"), "{B3690E58-E961-423B-B687-386EBFD83239}")
                AddDisableArrangeToCheckedComboBox(.GetFolderTypeName("{94D6DDCC-4A68-4175-A374-BD584A510B78}"), "{94D6DDCC-4A68-4175-A374-BD584A510B78}")
                AddDisableArrangeToCheckedComboBox(.GetFolderTypeName("{5FA96407-7E77-483C-AC93-691D05850DE8}"), "{5FA96407-7E77-483C-AC93-691D05850DE8}")
            Catch ex As Exception
            End Try
            chkNoStrCmpLogical.Checked = .NoStrCmpLogical
            chkDisableThumbnails.Checked = .DisableThumbnails
            chkDisableImageThumbnails.Checked = .DisableImageThumbnails
            chkDisableThumbnailsOnNetworkFolders.Checked = .DisableThumbnailsOnNetworkFolders
            chkNoThumbnailCache.Checked = .NoThumbnailCache
            ' 缩略图边框
            Try
                Dim ALCBThumbnailBorder As New ArrayList
                ALCBThumbnailBorder = New ArrayList
                ALCBThumbnailBorder.Add("No Border#-#0")
                ALCBThumbnailBorder.Add("Drop Shadow#-#1")
                ALCBThumbnailBorder.Add("Photo(Default)#-#2")
                ALCBThumbnailBorder.Add("Video Sprockets#-#3")
                ComboBoxSetting.AddDataToComboBox(CBThumbnailBorder, ALCBThumbnailBorder)
                Dim ThumbnailBorderValue As String = .ThumbnailBorder
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBThumbnailBorder, True, False, ThumbnailBorderValue, "2")
            Catch ex As Exception
            End Try
            ' 添加系统项目到“计算机”
            Try
                CBCBComputerAdd.CheckBoxProperties.AutoEllipsis = True
                ' Each class ID becomes one item whose text is resolved from the ID. An ID that
                ' fails to resolve is skipped by the helper's own Try.
                CheckedComboBoxAddItem("{26EE0668-A00A-44D7-9371-BEB064C98683}")
                CheckedComboBoxAddItem("{645FF040-5081-101B-9F08-00AA002F954E}")
                CheckedComboBoxAddItem("{36eef7db-88ad-4e81-ad49-0e313f0c35f8}")
                CheckedComboBoxAddItem("{025A5937-A6BE-4686-A844-36FE4BEC8B6D}")
                CheckedComboBoxAddItem("{D20EA4E1-3957-11d2-A40B-0C5020524153}")
                CheckedComboBoxAddItem("{74246bfc-4c96-11d0-abef-0020af6b0b7a}")
                CheckedComboBoxAddItem("{BB06C0E4-D293-4f75-8A90-CB05B6477EEE}")
                CheckedComboBoxAddItem("{ED834ED6-4B5A-4bfe-8F11-A626DCB6A921}")
                CheckedComboBoxAddItem("{D9EF8727-CAC2-4e60-809E-86F80A666C91}")
                CheckedComboBoxAddItem("{4026492F-2F69-46B8-B9BF-5654FC07E423}")
                CheckedComboBoxAddItem("{B98A2BEA-7D42-4558-8BD1-832F41BAC6FD}")
                CheckedComboBoxAddItem("{7b81be6a-ce2b-4676-a29e-eb907a5126c5}")
                CheckedComboBoxAddItem("{BB64F8A7-BEE7-4E1A-AB8D-7D8273F7FDB6}")
                CheckedComboBoxAddItem("{9FE63AFD-59CF-4419-9775-ABCC3849F861}")
                CheckedComboBoxAddItem("{0142e4d0-fb7a-11dc-ba4a-000ffe7ab428}")
                CheckedComboBoxAddItem("{67718415-c450-4f3c-bf8a-b487642dc39b}")
                CheckedComboBoxAddItem("{A8A91A66-3A7D-4424-8D24-04E180695C7A}")
                CheckedComboBoxAddItem("{C555438B-3C23-4769-A71F-B6D3D9B6053A}")
                CheckedComboBoxAddItem("{60632754-c523-4b62-b45c-4172da012619}")
                CheckedComboBoxAddItem("{7007ACC7-3202-11D1-AAD2-00805FC1270E}")
                CheckedComboBoxAddItem("{A3DD4F92-658A-410F-84FD-6FBBBEF2FFFE}")
                CheckedComboBoxAddItem("{67CA7650-96E6-4FDD-BB43-A8E774F73A57}")
                CheckedComboBoxAddItem("{1fa9085f-25a2-489b-85d4-86326eedcd87}")
            Catch ex As Exception
            End Try
        End With
    End Sub

    ' 选中项目时命令栏按钮
    Private Sub AddCommandBarTasksItemsSelectedToCheckedComboBox(ByVal CommandName As String)
        Try
            ' Commands that resolve to an empty verb name are not listed at all, so the list can
            ' be shorter than the calls in InitExplorer1.
            Dim MUIVerbName As String = ObjMyClsPersonalSet.GetMUIVerbName(CommandName)
            If Not MUIVerbName = "" Then
                CBCBTasksItemsSelected.Items.Add(MUIVerbName)
                ' The item is looked up by its display text, and the Tag keeps the command name so
                ' the setting can be rebuilt from ticked items.
                CBCBTasksItemsSelected.CheckBoxItems(MUIVerbName).Tag = CommandName
                ' Case-insensitive substring test against the whole stored button string. For
                ' example, "Windows.copy" is ticked if the stored text contains "windows.copy"
                ' anywhere.
                If ObjMyClsPersonalSet.CommandBarTasksItemsSelectedButton.ToLower.Contains(CommandName.ToLower) Then
                    CBCBTasksItemsSelected.CheckBoxItems(MUIVerbName).Checked = True
                Else
                    CBCBTasksItemsSelected.CheckBoxItems(MUIVerbName).Checked = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' 未选中项目时命令栏按钮
    Private Sub AddCommandBarTasksNoItemsSelectedToCheckedComboBox(ByVal CommandName As String)
        Try
            ' Same steps as the items-selected helper, but against the no-items-selected button
            ' list.
            Dim MUIVerbName As String = ObjMyClsPersonalSet.GetMUIVerbName(CommandName)
            If Not MUIVerbName = "" Then
                CBCBTasksNoItemsSelected.Items.Add(MUIVerbName)
                CBCBTasksNoItemsSelected.CheckBoxItems(MUIVerbName).Tag = CommandName
                ' Tick state comes from a case-insensitive substring test on
                ' CommandBarTasksNoItemsSelectedButton.
                If ObjMyClsPersonalSet.CommandBarTasksNoItemsSelectedButton.ToLower.Contains(CommandName.ToLower) Then
                    CBCBTasksNoItemsSelected.CheckBoxItems(MUIVerbName).Checked = True
                Else
                    CBCBTasksNoItemsSelected.CheckBoxItems(MUIVerbName).Checked = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' 从导航窗格中删除项目
    Private Sub AddNavPaneRemoveItems(ByVal RemovedName As String, ByVal Tag As String, ByVal Disabled As Boolean)
        Try
            ' No lookup is needed here: the caller supplies the display text, the property name
            ' for the Tag, and the current state.
            CBCBRemoveNavPaneItems.Items.Add(RemovedName)
            CBCBRemoveNavPaneItems.CheckBoxItems(RemovedName).Tag = Tag
            CBCBRemoveNavPaneItems.CheckBoxItems(RemovedName).Checked = Disabled
        Catch ex As Exception
        End Try
    End Sub

    ' 禁用自动排列
    Private Sub AddDisableArrangeToCheckedComboBox(ByVal ItemName As String, ByVal ClassID As String)
        Try
            CBCBDisableAutoArrange.Items.Add(ItemName)
            CBCBDisableAutoArrange.CheckBoxItems(ItemName).Tag = ClassID
            ' Uses ObjMyClsPersonalSet's default indexed member with the class ID string as the
            ' key; its result becomes the item's tick state.
            CBCBDisableAutoArrange.CheckBoxItems(ItemName).Checked = ObjMyClsPersonalSet(ClassID)
        Catch ex As Exception
        End Try
    End Sub

    ' 添加系统项目到“计算机”
    Private Sub CheckedComboBoxAddItem(ByVal TagValue As String)
        Try
            ' The visible name is resolved from the class ID. If two IDs resolved to the same
            ' name, the CheckBoxItems lookups below would address items by that shared text.
            Dim ClassName As String = GetClassInfoFromClassID.GetClassName(TagValue)
            CBCBComputerAdd.Items.Add(ClassName)
            CBCBComputerAdd.CheckBoxItems(ClassName).Tag = TagValue
            ' The Tag was just set to TagValue, so this passes the same class ID string to
            ' AddSystemItemToComputer and uses the Boolean result as the initial tick.
            CBCBComputerAdd.CheckBoxItems(ClassName).Checked = ObjMyClsPersonalSet.AddSystemItemToComputer(CStr(CBCBComputerAdd.CheckBoxItems(ClassName).Tag))
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
