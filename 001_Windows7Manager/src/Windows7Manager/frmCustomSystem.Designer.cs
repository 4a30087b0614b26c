using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using W7MPCL;
using System.ServiceProcess;
using System.Management;
using System.Security.AccessControl;
using System.Security.Principal;


namespace Windows7Manager {
    public partial class frmCustomSystem : System.Windows.Forms.Form {
        internal virtual System.Windows.Forms.NumericUpDown nudStart_JumpListItems {
            get {
                return _nudStart_JumpListItems;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _nudStart_JumpListItems = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStart_JumpListItems {
            get {
                return _chkStart_JumpListItems;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkStart_JumpListItems_CheckedChanged;
                if ((_chkStart_JumpListItems != null)) {
                    _chkStart_JumpListItems.CheckedChanged -= click;
                }
                _chkStart_JumpListItems = value;
                if ((_chkStart_JumpListItems != null)) {
                    _chkStart_JumpListItems.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.Panel panStartMenu {
            get {
                return _panStartMenu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _panStartMenu = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStart_AutoCascade {
            get {
                return _chkStart_AutoCascade;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkStart_AutoCascade = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableStart_SortByName {
            get {
                return _chkDisableStart_SortByName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkDisableStart_SortByName = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAddHibernate {
            get {
                return _chkAddHibernate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAddHibernate = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpSMEntries {
            get {
                return _grpSMEntries;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpSMEntries = value;
            }
        }

        internal virtual System.Windows.Forms.ListView livStartMenu {
            get {
                return _livStartMenu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler selectedIndexChanged = this.livStartMenu_SelectedIndexChanged;
                ItemCheckedEventHandler itemChecked = this.livStartMenu_ItemChecked;
                if ((_livStartMenu != null)) {
                    _livStartMenu.SelectedIndexChanged -= selectedIndexChanged;
                    _livStartMenu.ItemChecked -= itemChecked;
                }
                _livStartMenu = value;
                if ((_livStartMenu != null)) {
                    _livStartMenu.SelectedIndexChanged += selectedIndexChanged;
                    _livStartMenu.ItemChecked += itemChecked;
                }
            }
        }

        internal virtual System.Windows.Forms.ColumnHeader CHName {
            get {
                return _CHName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CHName = value;
            }
        }

        internal virtual System.Windows.Forms.ColumnHeader CHCurrentValue {
            get {
                return _CHCurrentValue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CHCurrentValue = value;
            }
        }

        internal virtual System.Windows.Forms.ColumnHeader CHHaveSubItem {
            get {
                return _CHHaveSubItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CHHaveSubItem = value;
            }
        }

        internal virtual System.Windows.Forms.ColumnHeader CHDefaultShownItem {
            get {
                return _CHDefaultShownItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CHDefaultShownItem = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkShowSubItem {
            get {
                return _chkShowSubItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkShowSubItem_CheckedChanged;
                if ((_chkShowSubItem != null)) {
                    _chkShowSubItem.CheckedChanged -= click;
                }
                _chkShowSubItem = value;
                if ((_chkShowSubItem != null)) {
                    _chkShowSubItem.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox CBSearchExtensions {
            get {
                return _CBSearchExtensions;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBSearchExtensions = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkSearchExtensions {
            get {
                return _chkSearchExtensions;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkSearchExtensions_CheckedChanged;
                if ((_chkSearchExtensions != null)) {
                    _chkSearchExtensions.CheckedChanged -= click;
                }
                _chkSearchExtensions = value;
                if ((_chkSearchExtensions != null)) {
                    _chkSearchExtensions.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoStartMenuPinnedList {
            get {
                return _chkNoStartMenuPinnedList;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoStartMenuPinnedList = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox CBStart_PowerButtonAction {
            get {
                return _CBStart_PowerButtonAction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBStart_PowerButtonAction = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStart_PowerButtonAction {
            get {
                return _chkStart_PowerButtonAction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkStart_PowerButtonAction_CheckedChanged;
                if ((_chkStart_PowerButtonAction != null)) {
                    _chkStart_PowerButtonAction.CheckedChanged -= click;
                }
                _chkStart_PowerButtonAction = value;
                if ((_chkStart_PowerButtonAction != null)) {
                    _chkStart_PowerButtonAction.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.NumericUpDown nudStart_MinMFU {
            get {
                return _nudStart_MinMFU;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _nudStart_MinMFU = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStart_MinMFU {
            get {
                return _chkStart_MinMFU;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkStart_MinMFU_CheckedChanged;
                if ((_chkStart_MinMFU != null)) {
                    _chkStart_MinMFU.CheckedChanged -= click;
                }
                _chkStart_MinMFU = value;
                if ((_chkStart_MinMFU != null)) {
                    _chkStart_MinMFU.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAddSearchInternetLinkInStartMenu {
            get {
                return _chkAddSearchInternetLinkInStartMenu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAddSearchInternetLinkInStartMenu = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStart_LargeMFUIcons {
            get {
                return _chkStart_LargeMFUIcons;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkStart_LargeMFUIcons = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpMenuShowSpeed {
            get {
                return _grpMenuShowSpeed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpMenuShowSpeed = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblMenuSlow {
            get {
                return _lblMenuSlow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _lblMenuSlow = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblMenuFast {
            get {
                return _lblMenuFast;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _lblMenuFast = value;
            }
        }

        internal virtual System.Windows.Forms.TrackBar trkbarMenuShowTime {
            get {
                return _trkbarMenuShowTime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _trkbarMenuShowTime = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoSMBalloonTip {
            get {
                return _chkNoSMBalloonTip;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoSMBalloonTip = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableNotifyNewApps {
            get {
                return _chkDisableNotifyNewApps;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkDisableNotifyNewApps = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoChangeStartMenu {
            get {
                return _chkNoChangeStartMenu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoChangeStartMenu = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoStartMenuMFUprogramsList {
            get {
                return _chkNoStartMenuMFUprogramsList;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoStartMenuMFUprogramsList = value;
            }
        }

        internal virtual System.Windows.Forms.Panel panDesktop {
            get {
                return _panDesktop;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _panDesktop = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAltTabSettings {
            get {
                return _chkAltTabSettings;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAltTabSettings = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoWindowMinimizingShortcuts {
            get {
                return _chkNoWindowMinimizingShortcuts;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoWindowMinimizingShortcuts = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkWindowArrangementActive {
            get {
                return _chkWindowArrangementActive;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkWindowArrangementActive_CheckedChanged;
                if ((_chkWindowArrangementActive != null)) {
                    _chkWindowArrangementActive.CheckedChanged -= click;
                }
                _chkWindowArrangementActive = value;
                if ((_chkWindowArrangementActive != null)) {
                    _chkWindowArrangementActive.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkLink {
            get {
                return _chkLink;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkLink = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoIsShortcut {
            get {
                return _chkNoIsShortcut;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoIsShortcut = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPaintDesktopVersion {
            get {
                return _chkPaintDesktopVersion;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkPaintDesktopVersion = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoDesktop {
            get {
                return _chkNoDesktop;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoDesktop = value;
            }
        }

        internal virtual System.Windows.Forms.Panel panExplorer2 {
            get {
                return _panExplorer2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _panExplorer2 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoInternetOpenWith {
            get {
                return _chkNoInternetOpenWith;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoInternetOpenWith = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpAppearance {
            get {
                return _grpAppearance;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpAppearance = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkShowCompColor {
            get {
                return _chkShowCompColor;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkShowCompColor = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkStatusBarOther {
            get {
                return _chkStatusBarOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkStatusBarOther = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox CBShowDriveLettersFirst {
            get {
                return _CBShowDriveLettersFirst;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBShowDriveLettersFirst = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkShowDriveLettersFirst {
            get {
                return _chkShowDriveLettersFirst;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkShowDriveLettersFirst_CheckedChanged;
                if ((_chkShowDriveLettersFirst != null)) {
                    _chkShowDriveLettersFirst.CheckedChanged -= click;
                }
                _chkShowDriveLettersFirst = value;
                if ((_chkShowDriveLettersFirst != null)) {
                    _chkShowDriveLettersFirst.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAlwaysShowClassicMenu {
            get {
                return _chkAlwaysShowClassicMenu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAlwaysShowClassicMenu = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkShowDrivesWithNoMedia {
            get {
                return _chkShowDrivesWithNoMedia;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkShowDrivesWithNoMedia = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkShowFileExt {
            get {
                return _chkShowFileExt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkShowFileExt = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAutoCheckSelect {
            get {
                return _chkAutoCheckSelect;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAutoCheckSelect = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableExplorerNavigationSound {
            get {
                return _chkDisableExplorerNavigationSound;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkDisableExplorerNavigationSound = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkSeparateProcess {
            get {
                return _chkSeparateProcess;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkSeparateProcess = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPersistBrowsers {
            get {
                return _chkPersistBrowsers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkPersistBrowsers = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAppendCompletion {
            get {
                return _chkAppendCompletion;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkAppendCompletion = value;
            }
        }

        internal virtual System.Windows.Forms.Panel panExplorer1 {
            get {
                return _panExplorer1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _panExplorer1 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkTurnOffNavPane {
            get {
                return _chkTurnOffNavPane;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkTurnOffNavPane_CheckedChanged;
                if ((_chkTurnOffNavPane != null)) {
                    _chkTurnOffNavPane.CheckedChanged -= click;
                }
                _chkTurnOffNavPane = value;
                if ((_chkTurnOffNavPane != null)) {
                    _chkTurnOffNavPane.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpCommandBar {
            get {
                return _grpCommandBar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpCommandBar = value;
            }
        }

        internal virtual PresentationControls.CheckBoxComboBox CBCBTasksNoItemsSelected {
            get {
                return _CBCBTasksNoItemsSelected;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBCBTasksNoItemsSelected = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkTasksNoItemsSelected {
            get {
                return _chkTasksNoItemsSelected;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkTasksNoItemsSelected_CheckedChanged;
                if ((_chkTasksNoItemsSelected != null)) {
                    _chkTasksNoItemsSelected.CheckedChanged -= click;
                }
                _chkTasksNoItemsSelected = value;
                if ((_chkTasksNoItemsSelected != null)) {
                    _chkTasksNoItemsSelected.CheckedChanged += click;
                }
            }
        }

        internal virtual PresentationControls.CheckBoxComboBox CBCBTasksItemsSelected {
            get {
                return _CBCBTasksItemsSelected;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBCBTasksItemsSelected = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkTasksItemsSelected {
            get {
                return _chkTasksItemsSelected;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkTasksItemsSelected_CheckedChanged;
                if ((_chkTasksItemsSelected != null)) {
                    _chkTasksItemsSelected.CheckedChanged -= click;
                }
                _chkTasksItemsSelected = value;
                if ((_chkTasksItemsSelected != null)) {
                    _chkTasksItemsSelected.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableThumbnails {
            get {
                return _chkDisableThumbnails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkDisableThumbnails_CheckedChanged;
                if ((_chkDisableThumbnails != null)) {
                    _chkDisableThumbnails.CheckedChanged -= click;
                }
                _chkDisableThumbnails = value;
                if ((_chkDisableThumbnails != null)) {
                    _chkDisableThumbnails.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbDisableThumbnails {
            get {
                return _grbDisableThumbnails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grbDisableThumbnails = value;

            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoThumbnailCache {
            get {
                return _chkNoThumbnailCache;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoThumbnailCache = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableThumbnailsOnNetworkFolders {
            get {
                return _chkDisableThumbnailsOnNetworkFolders;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkDisableThumbnailsOnNetworkFolders = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox CBThumbnailBorder {
            get {
                return _CBThumbnailBorder;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBThumbnailBorder = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkThumbnailBorder {
            get {
                return _chkThumbnailBorder;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkThumbnailBorder_CheckedChanged;
                if ((_chkThumbnailBorder != null)) {
                    _chkThumbnailBorder.CheckedChanged -= click;
                }
                _chkThumbnailBorder = value;
                if ((_chkThumbnailBorder != null)) {
                    _chkThumbnailBorder.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkDisableImageThumbnails {
            get {
                return _chkDisableImageThumbnails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkDisableImageThumbnails = value;

            }
        }

        internal virtual System.Windows.Forms.GroupBox grpFolderView {
            get {
                return _grpFolderView;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpFolderView = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNoStrCmpLogical {
            get {
                return _chkNoStrCmpLogical;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNoStrCmpLogical = value;
            }
        }

        internal virtual System.Windows.Forms.LinkLabel llResetAllFolders {
            get {
                return _llResetAllFolders;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                LinkLabelLinkClickedEventHandler linkClicked = llResetAllFolders_LinkClicked;
                if ((_llResetAllFolders != null)) {
                    _llResetAllFolders.LinkClicked -= linkClicked;
                }
                _llResetAllFolders = value;
                if ((_llResetAllFolders != null)) {
                    _llResetAllFolders.LinkClicked += linkClicked;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkFolderType {
            get {
                return _chkFolderType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkFolderType_CheckedChanged;
                if ((_chkFolderType != null)) {
                    _chkFolderType.CheckedChanged -= click;
                }
                _chkFolderType = value;
                if ((_chkFolderType != null)) {
                    _chkFolderType.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox CBFolderType {
            get {
                return _CBFolderType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _CBFolderType = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpNavigatePane {
            get {
                return _grpNavigatePane;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grpNavigatePane = value;
            }
        }

        internal virtual PresentationControls.CheckBoxComboBox CBCBRemoveNavPaneItems {
            get {
                return _CBCBRemoveNavPaneItems;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = cbcbComputerAdd_Click;
                if ((_CBCBRemoveNavPaneItems != null)) {
                    _CBCBRemoveNavPaneItems.Click -= click;
                }
                _CBCBRemoveNavPaneItems = value;
                if ((_CBCBRemoveNavPaneItems != null)) {
                    _CBCBRemoveNavPaneItems.Click += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkRemoveNavPaneItems {
            get {
                return _chkRemoveNavPaneItems;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler click = chkRemoveNavPaneItems_CheckedChanged;
                if ((_chkRemoveNavPaneItems != null)) {
                    _chkRemoveNavPaneItems.CheckedChanged -= click;
                }
                _chkRemoveNavPaneItems = value;
                if ((_chkRemoveNavPaneItems != null)) {
                    _chkRemoveNavPaneItems.CheckedChanged += click;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNavPaneShowAllFolders {
            get {
                return _chkNavPaneShowAllFolders;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNavPaneShowAllFolders = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkNavPaneExpandToCurrentFolder {
            get {
                return _chkNavPaneExpandToCurrentFolder;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkNavPaneExpandToCurrentFolder = value;
            }
        }

        internal virtual System.Windows.Forms.Panel panSystem {
            get {
                return _panSystem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _panSystem = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbSystem {
            get {
                return _grbSystem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _grbSystem = value;
            }
        }
    }
}
