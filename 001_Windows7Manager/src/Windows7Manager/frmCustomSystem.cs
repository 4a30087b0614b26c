/*
 * Exposes the form's child controls as internal virtual properties over backing fields, so the
 * form reads and replaces controls through them. Each setter carries
 * MethodImplOptions.Synchronized, which for an instance member locks on the form object, so two
 * threads setting properties on the same form run one at a time; getters take no lock. Where a
 * control drives behaviour, its setter moves the event subscription: it removes the named handler
 * from the control being replaced, stores the new control and adds the handler to it. The handler
 * therefore follows whatever control the property currently holds, while the remaining properties
 * only store and return the reference.
 */
using System;
using System.Management;
using System.Media;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.Win32;
namespace Windows7Manager
{
public partial class frmCustomSystem : System.Windows.Forms.Form
{

	/// <summary>
	/// Plain pass-through pair: the getter returns the field and the setter only stores the new
	/// reference, attaching no events; every group box and picture box below has this same shape.
	/// </summary>
	internal virtual System.Windows.Forms.CheckBox chkUserDuckingPreference
	{
		get
		{
			return _chkUserDuckingPreference;
		}
		// The lock covers only the body of this setter, so it orders writers and nothing else; a
		// reader calling the getter at the same moment sees either the old or the new reference,
		// since a reference assignment is atomic.
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkUserDuckingPreference = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkVerboseStatus
	{
		get
		{
			return _chkVerboseStatus;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkVerboseStatus = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkMaterialGlass
	{
		get
		{
			return _chkMaterialGlass;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkMaterialGlass = value;
		}
	}
	/// <summary>
	/// Because the property is virtual, an override of this setter that does not call the base
	/// setter would skip the Click wiring below and leave the new control without its handler.
	/// </summary>
	internal virtual PresentationControls.CheckBoxComboBox CBCBDisableNotificationIcon
	{
		get
		{
			return _CBCBDisableNotificationIcon;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Builds a delegate for cbcbComputerAdd_Click; delegates made from the same method on
			// the same instance compare equal, so the -= below removes the one added by an earlier
			// set even though it is a different delegate object.
			System.EventHandler handler = cbcbComputerAdd_Click;
			// The null check covers the first assignment, when the field is still null; removing
			// before storing stops a replaced control from still calling the handler after it
			// leaves the form's properties.
			if (_CBCBDisableNotificationIcon != null)
			{
				_CBCBDisableNotificationIcon.Click -= handler;
			}
			_CBCBDisableNotificationIcon = value;
			// Assigning null detaches the old control and adds nothing; assigning the same control
			// again removes and then re-adds, so repeated sets of one control do not stack
			// duplicate calls.
			if (_CBCBDisableNotificationIcon != null)
			{
				_CBCBDisableNotificationIcon.Click += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkDisableNotificationIcon
	{
		get
		{
			return _chkDisableNotificationIcon;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Same detach, store, attach sequence, but on CheckedChanged, which fires for user
			// clicks and for code that sets Checked alike, so any code toggling this box also runs
			// chkDisableNotificationIcon_CheckedChanged.
			System.EventHandler handler = chkDisableNotificationIcon_CheckedChanged;
			if (_chkDisableNotificationIcon != null)
			{
				_chkDisableNotificationIcon.CheckedChanged -= handler;
			}
			_chkDisableNotificationIcon = value;
			if (_chkDisableNotificationIcon != null)
			{
				_chkDisableNotificationIcon.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.GroupBox GBNoTaskGrouping
	{
		get
		{
			return _GBNoTaskGrouping;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_GBNoTaskGrouping = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkNoTaskGrouping
	{
		get
		{
			return _chkNoTaskGrouping;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Routes CheckedChanged to chkNoTaskGrouping_CheckedChanged for whichever checkbox is
			// current; the GBNoTaskGrouping group box above gets no event of its own.
			System.EventHandler handler = chkNoTaskGrouping_CheckedChanged;
			if (_chkNoTaskGrouping != null)
			{
				_chkNoTaskGrouping.CheckedChanged -= handler;
			}
			_chkNoTaskGrouping = value;
			if (_chkNoTaskGrouping != null)
			{
				_chkNoTaskGrouping.CheckedChanged += handler;
			}
		}
	}
	/// <summary>
	/// The four ButtonItem properties from here on only store references; no Click handler is
	/// attached through these setters.
	/// </summary>
	internal virtual DevComponents.DotNetBar.ButtonItem BIRefreshDesktopIcon
	{
		get
		{
			return _BIRefreshDesktopIcon;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BIRefreshDesktopIcon = value;
		}
	}
	internal virtual DevComponents.DotNetBar.ButtonItem BIGotoFolder
	{
		get
		{
			return _BIGotoFolder;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BIGotoFolder = value;
		}
	}
	internal virtual DevComponents.DotNetBar.ButtonItem BIAddIEDesktopIcon
	{
		get
		{
			return _BIAddIEDesktopIcon;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BIAddIEDesktopIcon = value;
		}
	}
	internal virtual DevComponents.DotNetBar.ButtonItem BIDeleteDesktopIcon
	{
		get
		{
			return _BIDeleteDesktopIcon;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BIDeleteDesktopIcon = value;
		}
	}
	/// <summary>
	/// Unlike CBCBDisableNotificationIcon and cbcbFilePropertiesTab, this CheckBoxComboBox setter
	/// attaches no Click handler, so clicking it runs nothing through this property.
	/// </summary>
	internal virtual PresentationControls.CheckBoxComboBox cbcbOpenRealLocation
	{
		get
		{
			return _cbcbOpenRealLocation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cbcbOpenRealLocation = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox cbOpenRealLocation
	{
		get
		{
			return _cbOpenRealLocation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Wires CheckedChanged to cbOpenRealLocation_CheckedChanged; only this checkbox is
			// wired, not the combo box cbcbOpenRealLocation that sits beside it.
			System.EventHandler handler = cbOpenRealLocation_CheckedChanged;
			if (_cbOpenRealLocation != null)
			{
				_cbOpenRealLocation.CheckedChanged -= handler;
			}
			_cbOpenRealLocation = value;
			if (_cbOpenRealLocation != null)
			{
				_cbOpenRealLocation.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox cbNoSearchEverywhereLinkInStartMenu
	{
		get
		{
			return _cbNoSearchEverywhereLinkInStartMenu;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cbNoSearchEverywhereLinkInStartMenu = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox GroupBox2
	{
		get
		{
			return _GroupBox2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_GroupBox2 = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbExtractedZIPNotShowFiles
	{
		get
		{
			return _chbExtractedZIPNotShowFiles;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbExtractedZIPNotShowFiles = value;
		}
	}
	/// <summary>
	/// Selection changes in cmbAutoArrange raise nothing through this property; only
	/// chkDisableAutoArrange below carries a handler.
	/// </summary>
	internal virtual System.Windows.Forms.ComboBox cmbAutoArrange
	{
		get
		{
			return _cmbAutoArrange;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cmbAutoArrange = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkDisableAutoArrange
	{
		get
		{
			return _chkDisableAutoArrange;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Moves the chkDisableAutoArrange_CheckedChanged subscription to the new checkbox;
			// setting Checked from code fires it just as a click does.
			System.EventHandler handler = chkDisableAutoArrange_CheckedChanged;
			if (_chkDisableAutoArrange != null)
			{
				_chkDisableAutoArrange.CheckedChanged -= handler;
			}
			_chkDisableAutoArrange = value;
			if (_chkDisableAutoArrange != null)
			{
				_chkDisableAutoArrange.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbExplorerSecurity
	{
		get
		{
			return _grbExplorerSecurity;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbExplorerSecurity = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkNoFolderOptions
	{
		get
		{
			return _chkNoFolderOptions;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkNoFolderOptions_CheckedChanged to the current checkbox;
			// chkRemoveShowHiddenFileOption below stores its reference only and raises nothing.
			System.EventHandler handler = chkNoFolderOptions_CheckedChanged;
			if (_chkNoFolderOptions != null)
			{
				_chkNoFolderOptions.CheckedChanged -= handler;
			}
			_chkNoFolderOptions = value;
			if (_chkNoFolderOptions != null)
			{
				_chkNoFolderOptions.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkRemoveShowHiddenFileOption
	{
		get
		{
			return _chkRemoveShowHiddenFileOption;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkRemoveShowHiddenFileOption = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbExplorerOthers
	{
		get
		{
			return _grbExplorerOthers;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbExplorerOthers = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkShowInfoTip
	{
		get
		{
			return _chkShowInfoTip;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkShowInfoTip = value;
		}
	}
	/// <summary>
	/// A DotNetBar ExpandablePanel held by reference only; nothing is subscribed to its expand or
	/// collapse events here.
	/// </summary>
	internal virtual ExpandablePanel ExpandablePanel1
	{
		get
		{
			return _ExpandablePanel1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ExpandablePanel1 = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbMetadataRetrieval
	{
		get
		{
			return _chbMetadataRetrieval;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbMetadataRetrieval = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbNtfsEnableLastAccessUpdate
	{
		get
		{
			return _chbNtfsEnableLastAccessUpdate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbNtfsEnableLastAccessUpdate = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbShowSuperHidden
	{
		get
		{
			return _chbShowSuperHidden;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbShowSuperHidden = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkShowHidden
	{
		get
		{
			return _chkShowHidden;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkShowHidden = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbDisableFolderOption
	{
		get
		{
			return _grbDisableFolderOption;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbDisableFolderOption = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbDisableTaskbarCM
	{
		get
		{
			return _grbDisableTaskbarCM;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbDisableTaskbarCM = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbLockTaskbar
	{
		get
		{
			return _grbLockTaskbar;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbLockTaskbar = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbLockTaskbar
	{
		get
		{
			return _chbLockTaskbar;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// The handler attached to chbLockTaskbar is chbUnlockTaskbar_CheckedChanged; the same
			// detach-then-attach order keeps exactly that method on the current checkbox.
			System.EventHandler handler = chbUnlockTaskbar_CheckedChanged;
			if (_chbLockTaskbar != null)
			{
				_chbLockTaskbar.CheckedChanged -= handler;
			}
			_chbLockTaskbar = value;
			if (_chbLockTaskbar != null)
			{
				_chbLockTaskbar.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbDisallowFlip3D
	{
		get
		{
			return _chbDisallowFlip3D;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbDisallowFlip3D = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox GroupBox3
	{
		get
		{
			return _GroupBox3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_GroupBox3 = value;
		}
	}
	/// <summary>
	/// Both keyboard combo boxes here store references only; their selection changes are not wired
	/// through these setters.
	/// </summary>
	internal virtual System.Windows.Forms.ComboBox cboDisableSystemKeys
	{
		get
		{
			return _cboDisableSystemKeys;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboDisableSystemKeys = value;
		}
	}
	internal virtual System.Windows.Forms.ComboBox cboInitialKeyboardIndicators
	{
		get
		{
			return _cboInitialKeyboardIndicators;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboInitialKeyboardIndicators = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkNoWinKeys
	{
		get
		{
			return _chkNoWinKeys;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkNoWinKeys = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbDisableSystemKeys
	{
		get
		{
			return _chbDisableSystemKeys;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chbDisableSystemKeys_CheckedChanged; the combo box cboDisableSystemKeys and
			// the chkNoWinKeys checkbox have no handlers set here.
			System.EventHandler handler = chbDisableSystemKeys_CheckedChanged;
			if (_chbDisableSystemKeys != null)
			{
				_chbDisableSystemKeys.CheckedChanged -= handler;
			}
			_chbDisableSystemKeys = value;
			if (_chbDisableSystemKeys != null)
			{
				_chbDisableSystemKeys.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkInitialKeyboardIndicators
	{
		get
		{
			return _chkInitialKeyboardIndicators;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkInitialKeyboardIndicators_CheckedChanged, while
			// cboInitialKeyboardIndicators above stays unwired.
			System.EventHandler handler = chkInitialKeyboardIndicators_CheckedChanged;
			if (_chkInitialKeyboardIndicators != null)
			{
				_chkInitialKeyboardIndicators.CheckedChanged -= handler;
			}
			_chkInitialKeyboardIndicators = value;
			if (_chkInitialKeyboardIndicators != null)
			{
				_chkInitialKeyboardIndicators.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.GroupBox grpMouse
	{
		get
		{
			return _grpMouse;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grpMouse = value;
		}
	}
	internal virtual System.Windows.Forms.LinkLabel lilSystemMouse
	{
		get
		{
			return _lilSystemMouse;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// LinkLabel events use LinkLabelLinkClickedEventHandler rather than EventHandler, so
			// the delegate type differs, but the detach, store, attach order is the same.
			LinkLabelLinkClickedEventHandler handler = lilSystemMouse_LinkClicked;
			if (_lilSystemMouse != null)
			{
				_lilSystemMouse.LinkClicked -= handler;
			}
			_lilSystemMouse = value;
			if (_lilSystemMouse != null)
			{
				_lilSystemMouse.LinkClicked += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.ComboBox cboMouseSensitivity
	{
		get
		{
			return _cboMouseSensitivity;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboMouseSensitivity = value;
		}
	}
	/// <summary>
	/// Unlike nudWheelScrollLines below, this NumericUpDown gets no ValueChanged handler, so
	/// changing the hover time triggers nothing through this property.
	/// </summary>
	internal virtual System.Windows.Forms.NumericUpDown nudMouseHoverTime
	{
		get
		{
			return _nudMouseHoverTime;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_nudMouseHoverTime = value;
		}
	}
	internal virtual System.Windows.Forms.NumericUpDown nudWheelScrollLines
	{
		get
		{
			return _nudWheelScrollLines;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// ValueChanged fires whenever Value changes, whether by the spin buttons, typed input
			// once committed, or code that assigns Value, so code setting it also runs
			// nudWheelScrollLines_ValueChanged.
			System.EventHandler handler = nudWheelScrollLines_ValueChanged;
			if (_nudWheelScrollLines != null)
			{
				_nudWheelScrollLines.ValueChanged -= handler;
			}
			_nudWheelScrollLines = value;
			if (_nudWheelScrollLines != null)
			{
				_nudWheelScrollLines.ValueChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.ComboBox cboWheelScrollLines
	{
		get
		{
			return _cboWheelScrollLines;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Hooks SelectedValueChanged rather than SelectedIndexChanged; it fires when the
			// SelectedValue property changes, including when code changes the selection.
			System.EventHandler handler = cboWheelScrollLines_SelectedValueChanged;
			if (_cboWheelScrollLines != null)
			{
				_cboWheelScrollLines.SelectedValueChanged -= handler;
			}
			_cboWheelScrollLines = value;
			if (_cboWheelScrollLines != null)
			{
				_cboWheelScrollLines.SelectedValueChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkMouseHoverTime
	{
		get
		{
			return _chkMouseHoverTime;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkMouseHoverTime_CheckedChanged; lblMouseMS below is a plain label with no
			// events.
			System.EventHandler handler = chkMouseHoverTime_CheckedChanged;
			if (_chkMouseHoverTime != null)
			{
				_chkMouseHoverTime.CheckedChanged -= handler;
			}
			_chkMouseHoverTime = value;
			if (_chkMouseHoverTime != null)
			{
				_chkMouseHoverTime.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.Label lblMouseMS
	{
		get
		{
			return _lblMouseMS;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblMouseMS = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkWheelScrollLines
	{
		get
		{
			return _chkWheelScrollLines;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkWheelScrollLines_CheckedChanged, the third handler tied to wheel
			// scrolling alongside the NumericUpDown and combo box handlers above.
			System.EventHandler handler = chkWheelScrollLines_CheckedChanged;
			if (_chkWheelScrollLines != null)
			{
				_chkWheelScrollLines.CheckedChanged -= handler;
			}
			_chkWheelScrollLines = value;
			if (_chkWheelScrollLines != null)
			{
				_chkWheelScrollLines.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkMouseSensitivity
	{
		get
		{
			return _chkMouseSensitivity;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkMouseSensitivity_CheckedChanged; the combo box cboMouseSensitivity has
			// no handler set through its property.
			System.EventHandler handler = chkMouseSensitivity_CheckedChanged;
			if (_chkMouseSensitivity != null)
			{
				_chkMouseSensitivity.CheckedChanged -= handler;
			}
			_chkMouseSensitivity = value;
			if (_chkMouseSensitivity != null)
			{
				_chkMouseSensitivity.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbEnablePowerSettings
	{
		get
		{
			return _chbEnablePowerSettings;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chbEnablePowerSettings_CheckedChanged; grbPowerSettings and the away mode
			// and hibernate checkboxes that follow store references only.
			System.EventHandler handler = chbEnablePowerSettings_CheckedChanged;
			if (_chbEnablePowerSettings != null)
			{
				_chbEnablePowerSettings.CheckedChanged -= handler;
			}
			_chbEnablePowerSettings = value;
			if (_chbEnablePowerSettings != null)
			{
				_chbEnablePowerSettings.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbPowerSettings
	{
		get
		{
			return _grbPowerSettings;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbPowerSettings = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbAwayModeEnabled
	{
		get
		{
			return _chbAwayModeEnabled;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbAwayModeEnabled = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbDisableHibernate
	{
		get
		{
			return _chbDisableHibernate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbDisableHibernate = value;
		}
	}
	internal virtual System.Windows.Forms.LinkLabel llDragFileAction
	{
		get
		{
			return _llDragFileAction;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Another LinkLabel wired on LinkClicked, here to llDragFileAction_LinkClicked;
			// replacing the label moves the subscription to the new one.
			LinkLabelLinkClickedEventHandler handler = llDragFileAction_LinkClicked;
			if (_llDragFileAction != null)
			{
				_llDragFileAction.LinkClicked -= handler;
			}
			_llDragFileAction = value;
			if (_llDragFileAction != null)
			{
				_llDragFileAction.LinkClicked += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.LinkLabel lnlRestorePowerPlan
	{
		get
		{
			return _lnlRestorePowerPlan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches lnlRestorePowerPlan_LinkClicked to the current link label, with null
			// handled the same way as the other setters.
			LinkLabelLinkClickedEventHandler handler = lnlRestorePowerPlan_LinkClicked;
			if (_lnlRestorePowerPlan != null)
			{
				_lnlRestorePowerPlan.LinkClicked -= handler;
			}
			_lnlRestorePowerPlan = value;
			if (_lnlRestorePowerPlan != null)
			{
				_lnlRestorePowerPlan.LinkClicked += handler;
			}
		}
	}
	internal virtual PresentationControls.CheckBoxComboBox cbcbFilePropertiesTab
	{
		get
		{
			return _cbcbFilePropertiesTab;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Uses the same cbcbComputerAdd_Click method as CBCBDisableNotificationIcon, so a
			// click on either combo runs one handler, and the sender argument is what tells the
			// two controls apart.
			System.EventHandler handler = cbcbComputerAdd_Click;
			if (_cbcbFilePropertiesTab != null)
			{
				_cbcbFilePropertiesTab.Click -= handler;
			}
			_cbcbFilePropertiesTab = value;
			if (_cbcbFilePropertiesTab != null)
			{
				_cbcbFilePropertiesTab.Click += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbFilePropertiesTab
	{
		get
		{
			return _chbFilePropertiesTab;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chbFilePropertiesTab_CheckedChanged to the checkbox paired with
			// cbcbFilePropertiesTab.
			System.EventHandler handler = chbFilePropertiesTab_CheckedChanged;
			if (_chbFilePropertiesTab != null)
			{
				_chbFilePropertiesTab.CheckedChanged -= handler;
			}
			_chbFilePropertiesTab = value;
			if (_chbFilePropertiesTab != null)
			{
				_chbFilePropertiesTab.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkNoViewContextMenu
	{
		get
		{
			return _chkNoViewContextMenu;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Attaches chkNoViewContextMenu_CheckedChanged; grbContextMenu and
			// chkMultipleInvokePromptMinimum below store references only.
			System.EventHandler handler = chkNoViewContextMenu_CheckedChanged;
			if (_chkNoViewContextMenu != null)
			{
				_chkNoViewContextMenu.CheckedChanged -= handler;
			}
			_chkNoViewContextMenu = value;
			if (_chkNoViewContextMenu != null)
			{
				_chkNoViewContextMenu.CheckedChanged += handler;
			}
		}
	}
	internal virtual System.Windows.Forms.GroupBox grbContextMenu
	{
		get
		{
			return _grbContextMenu;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_grbContextMenu = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chkMultipleInvokePromptMinimum
	{
		get
		{
			return _chkMultipleInvokePromptMinimum;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkMultipleInvokePromptMinimum = value;
		}
	}
	internal virtual System.Windows.Forms.PictureBox PictureBox3
	{
		get
		{
			return _PictureBox3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PictureBox3 = value;
		}
	}
	internal virtual System.Windows.Forms.PictureBox PictureBox4
	{
		get
		{
			return _PictureBox4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PictureBox4 = value;
		}
	}
	internal virtual System.Windows.Forms.PictureBox PictureBox1
	{
		get
		{
			return _PictureBox1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PictureBox1 = value;
		}
	}
	internal virtual System.Windows.Forms.GroupBox GroupBox7
	{
		get
		{
			return _GroupBox7;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_GroupBox7 = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbSystemFolders
	{
		get
		{
			return _chbSystemFolders;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbSystemFolders = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbSearchOnly
	{
		get
		{
			return _chbSearchOnly;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbSearchOnly = value;
		}
	}
	internal virtual System.Windows.Forms.CheckBox chbHideIcons
	{
		get
		{
			return _chbHideIcons;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chbHideIcons = value;
		}
	}

	/// <summary>
	/// A DotNetBar BalloonTip held by reference only; no events are attached to it here.
	/// </summary>
	internal virtual BalloonTip BalloonTip1
	{
		get
		{
			return _BalloonTip1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BalloonTip1 = value;
		}
	}

	internal virtual DevComponents.DotNetBar.ButtonX btnXRestore
	{
		get
		{
			return _btnXRestore;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// ButtonX raises Click like a standard button, so it takes a plain EventHandler;
			// btnXRestore_Click follows the current button through the same detach, store, attach
			// order.
			System.EventHandler handler = btnXRestore_Click;
			if (_btnXRestore != null)
			{
				_btnXRestore.Click -= handler;
			}
			_btnXRestore = value;
			if (_btnXRestore != null)
			{
				_btnXRestore.Click += handler;
			}
		}
	}
	internal virtual DevComponents.DotNetBar.ButtonX btnXCancel
	{
		get
		{
			return _btnXCancel;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Wires btnXCancel_Click; assigning null removes it from the old button and leaves the
			// field null.
			System.EventHandler handler = btnXCancel_Click;
			if (_btnXCancel != null)
			{
				_btnXCancel.Click -= handler;
			}
			_btnXCancel = value;
			if (_btnXCancel != null)
			{
				_btnXCancel.Click += handler;
			}
		}
	}
	internal virtual DevComponents.DotNetBar.ButtonX btnXSave
	{
		get
		{
			return _btnXSave;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Wires btnXSave_Click; setting the same button twice still leaves one subscription,
			// because the removal runs before the add.
			System.EventHandler handler = btnXSave_Click;
			if (_btnXSave != null)
			{
				_btnXSave.Click -= handler;
			}
			_btnXSave = value;
			if (_btnXSave != null)
			{
				_btnXSave.Click += handler;
			}
		}
	}
}
}
