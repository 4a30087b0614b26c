/*
 * Exposes the security settings form's controls as properties, each backed by a private field, so
 * the rest of the partial class reaches checkboxes, numeric boxes, text boxes, combo boxes,
 * panels, group boxes and link labels through one accessor. Every setter is marked Synchronized,
 * so assignments on one form instance are serialized under a lock on that instance. Setters for
 * controls whose events the form reacts to first detach the form's handler from the control
 * currently held, then store the new control, then attach the handler to it. Replacing a control
 * therefore moves the subscription instead of leaving the old control subscribed or adding a
 * second one. The remaining controls are stored with no event wiring.
 */
using System;
using System.Management;
using System.Runtime.CompilerServices;
using System.Security.Principal;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using System.ServiceProcess;
namespace Windows7Manager
{
    public partial class frmSecuritySystem : Form
    {

        #region Properties

        /// <summary>
        /// Wraps the checkbox with CheckedChanged routed to
        /// chkDontDisplayLockedUserId_CheckedChanged. The property is internal and virtual, so code
        /// in the same assembly, including a derived form, can read it or replace it, and an
        /// override may change how the control is stored.
        /// </summary>
        internal virtual CheckBox chkDontDisplayLockedUserId
        {
            // The getter takes no lock and returns whatever the field holds at that moment, which
            // is null until a control has been assigned. Only writes go through the synchronized
            // path.
            get
            {
                return _chkDontDisplayLockedUserId;
            }

            // Synchronized on an instance setter locks on the form object for the whole call. Two
            // threads assigning at once cannot interleave the detach, store and attach steps and
            // leave a handler on the wrong control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is rebuilt on each set. Event removal matches delegates by target
                // and method rather than by reference, so this new delegate still detaches the one
                // added by an earlier assignment.
                EventHandler handler = chkDontDisplayLockedUserId_CheckedChanged;
                // On the first assignment the field is still null, so there is nothing to detach,
                // and skipping the removal avoids a NullReferenceException.
                if (_chkDontDisplayLockedUserId != null)
                {
                    // Detaching before the field is overwritten matters, because afterwards the
                    // old control can no longer be reached. A replaced checkbox would otherwise
                    // keep calling the handler when it is toggled.
                    _chkDontDisplayLockedUserId.CheckedChanged -= handler;
                }

                // After this store the getter returns the new control, even if the value is null.
                _chkDontDisplayLockedUserId = value;
                // Assigning null leaves the form with no checkbox and no subscription, which
                // clears the control and its wiring in one step.
                if (_chkDontDisplayLockedUserId != null)
                {
                    // Attaching happens only after the store, so when the handler reads this
                    // property it finds the control that raised the event.
                    _chkDontDisplayLockedUserId.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds a picture box with no events wired. Only the stored reference changes on
        /// assignment.
        /// </summary>
        internal virtual PictureBox PictureBox1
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

        /// <summary>
        /// Holds the numeric box for the lockout threshold count. The setter subscribes to none of
        /// its events, so code reads its Value directly. Its minimum, maximum and increment come
        /// from the control's own settings and are not checked here.
        /// </summary>
        internal virtual NumericUpDown nudAccountLockoutThreshold
        {
            get
            {
                return _nudAccountLockoutThreshold;
            }

            // The lock here guards only the field write, because there is no handler to move.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _nudAccountLockoutThreshold = value;
            }
        }

        /// <summary>
        /// Wraps the checkbox paired with nudAccountLockoutThreshold. Its CheckedChanged goes to
        /// chkAccountLockoutThreshold_CheckedChanged, moved across assignments with the same
        /// detach, store and attach sequence.
        /// </summary>
        internal virtual CheckBox chkAccountLockoutThreshold
        {
            get
            {
                return _chkAccountLockoutThreshold;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkAccountLockoutThreshold_CheckedChanged;
                // A null field means no control has been assigned yet, so the removal is skipped.
                if (_chkAccountLockoutThreshold != null)
                {
                    _chkAccountLockoutThreshold.CheckedChanged -= handler;
                }

                _chkAccountLockoutThreshold = value;
                if (_chkAccountLockoutThreshold != null)
                {
                    _chkAccountLockoutThreshold.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkHideUser_CheckedChanged.
        /// </summary>
        internal virtual CheckBox chkHideUser
        {
            get
            {
                return _chkHideUser;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkHideUser_CheckedChanged;
                if (_chkHideUser != null)
                {
                    _chkHideUser.CheckedChanged -= handler;
                }

                _chkHideUser = value;
                if (_chkHideUser != null)
                {
                    _chkHideUser.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds a multi-select combo box from PresentationControls. Its setter wires the handler
        /// cbcbComputerAdd_Click, as named, to the control's Click event.
        /// </summary>
        internal virtual PresentationControls.CheckBoxComboBox cbcbHideUser
        {
            get
            {
                return _cbcbHideUser;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler type is EventHandler, which matches the Click event declared on
                // Control.
                EventHandler handler = cbcbComputerAdd_Click;
                // The removal and the later addition both cast to Control. That cast binds them to
                // the Click event declared on Control, even if CheckBoxComboBox hides it with a
                // member of the same name.
                if (_cbcbHideUser != null)
                {
                    ((Control)_cbcbHideUser).Click -= handler;
                }

                _cbcbHideUser = value;
                if (_cbcbHideUser != null)
                {
                    ((Control)_cbcbHideUser).Click += handler;
                }
            }
        }

        /// <summary>
        /// Holds a checkbox stored without wiring, so its state is only read when other code
        /// inspects Checked.
        /// </summary>
        internal virtual CheckBox chkEnableDisableCAD
        {
            get
            {
                return _chkEnableDisableCAD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkEnableDisableCAD = value;
            }
        }

        internal virtual CheckBox chkDisplayLastLogonInfo
        {
            get
            {
                return _chkDisplayLastLogonInfo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisplayLastLogonInfo = value;
            }
        }

        internal virtual CheckBox chkDisableShutdownWithoutLogon
        {
            get
            {
                return _chkDisableShutdownWithoutLogon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableShutdownWithoutLogon = value;
            }
        }

        /// <summary>
        /// Holds the combo box that sits beside chkAdministrator. This setter attaches no selection
        /// handler.
        /// </summary>
        internal virtual ComboBox cboAdministrator
        {
            get
            {
                return _cboAdministrator;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAdministrator = value;
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkAdministrator_CheckedChanged, using
        /// the same swap pattern as the other wired checkboxes.
        /// </summary>
        internal virtual CheckBox chkAdministrator
        {
            get
            {
                return _chkAdministrator;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkAdministrator_CheckedChanged;
                if (_chkAdministrator != null)
                {
                    _chkAdministrator.CheckedChanged -= handler;
                }

                _chkAdministrator = value;
                if (_chkAdministrator != null)
                {
                    _chkAdministrator.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wraps a link label whose LinkClicked event goes to llSyskey_LinkClicked.
        /// </summary>
        internal virtual LinkLabel llSyskey
        {
            get
            {
                return _llSyskey;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // LinkClicked needs a LinkLabelLinkClickedEventHandler rather than EventHandler,
                // because its arguments carry the clicked Link. The delegate type therefore
                // differs from the checkbox setters.
                LinkLabelLinkClickedEventHandler handler = llSyskey_LinkClicked;
                if (_llSyskey != null)
                {
                    _llSyskey.LinkClicked -= handler;
                }

                // As with the checkboxes, the store sits between removal and addition, so a
                // replaced label stops triggering the handler.
                _llSyskey = value;
                if (_llSyskey != null)
                {
                    _llSyskey.LinkClicked += handler;
                }
            }
        }

        internal virtual CheckBox chkDontDisplayLastUserName
        {
            get
            {
                return _chkDontDisplayLastUserName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDontDisplayLastUserName = value;
            }
        }

        /// <summary>
        /// Holds a panel with no event wiring. Its child controls are reached through their own
        /// properties, not through this panel.
        /// </summary>
        internal virtual Panel panUAC
        {
            get
            {
                return _panUAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _panUAC = value;
            }
        }

        /// <summary>
        /// Wraps a link label whose LinkClicked event goes to llCompatibleManager_LinkClicked.
        /// </summary>
        internal virtual LinkLabel llCompatibleManager
        {
            get
            {
                return _llCompatibleManager;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler handler = llCompatibleManager_LinkClicked;
                if (_llCompatibleManager != null)
                {
                    _llCompatibleManager.LinkClicked -= handler;
                }

                _llCompatibleManager = value;
                if (_llCompatibleManager != null)
                {
                    _llCompatibleManager.LinkClicked += handler;
                }
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkDisableUAC_CheckedChanged. It is the
        /// only UAC-area checkbox in this set with a handler.
        /// </summary>
        internal virtual CheckBox chkDisableUAC
        {
            get
            {
                return _chkDisableUAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkDisableUAC_CheckedChanged;
                if (_chkDisableUAC != null)
                {
                    _chkDisableUAC.CheckedChanged -= handler;
                }

                _chkDisableUAC = value;
                if (_chkDisableUAC != null)
                {
                    _chkDisableUAC.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds the group box that contains UAC-related checkboxes, stored without events.
        /// </summary>
        internal virtual GroupBox grbUAC
        {
            get
            {
                return _grbUAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbUAC = value;
            }
        }

        /// <summary>
        /// Holds a checkbox with no handler. Like the other UAC checkboxes below, its Checked value
        /// is only read on demand.
        /// </summary>
        internal virtual CheckBox chkConsentPromptBehaviorAdmin
        {
            get
            {
                return _chkConsentPromptBehaviorAdmin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkConsentPromptBehaviorAdmin = value;
            }
        }

        internal virtual CheckBox chkDisableEnableInstallerDetection
        {
            get
            {
                return _chkDisableEnableInstallerDetection;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableEnableInstallerDetection = value;
            }
        }

        internal virtual CheckBox chkPromptOnSecureDesktop
        {
            get
            {
                return _chkPromptOnSecureDesktop;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkPromptOnSecureDesktop = value;
            }
        }

        internal virtual PictureBox PictureBox2
        {
            get
            {
                return _PictureBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox2 = value;
            }
        }

        /// <summary>
        /// Holds a panel stored without wiring. The capital P in its name differs from panUAC and
        /// panSystemSecurity, and callers must use the name exactly as it stands.
        /// </summary>
        internal virtual Panel PanSystemComponent
        {
            get
            {
                return _PanSystemComponent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PanSystemComponent = value;
            }
        }

        /// <summary>
        /// Holds a checkbox with no handler attached by this setter.
        /// </summary>
        internal virtual CheckBox chkDisableUAR
        {
            get
            {
                return _chkDisableUAR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableUAR = value;
            }
        }

        internal virtual CheckBox chkTurnOffSideShow
        {
            get
            {
                return _chkTurnOffSideShow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkTurnOffSideShow = value;
            }
        }

        internal virtual CheckBox chkDisableAntiSpyware
        {
            get
            {
                return _chkDisableAntiSpyware;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableAntiSpyware = value;
            }
        }

        internal virtual CheckBox chkNoMobilityCenter
        {
            get
            {
                return _chkNoMobilityCenter;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoMobilityCenter = value;
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkNoWindowsFeatures_CheckedChanged.
        /// Among the checkboxes near llTurnOnOffFeatures, it is the only one with a handler.
        /// </summary>
        internal virtual CheckBox chkNoWindowsFeatures
        {
            get
            {
                return _chkNoWindowsFeatures;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same swap sequence as the other wired checkboxes. Assigning the same control
                // again detaches and then reattaches, which leaves exactly one subscription.
                EventHandler handler = chkNoWindowsFeatures_CheckedChanged;
                if (_chkNoWindowsFeatures != null)
                {
                    _chkNoWindowsFeatures.CheckedChanged -= handler;
                }

                _chkNoWindowsFeatures = value;
                if (_chkNoWindowsFeatures != null)
                {
                    _chkNoWindowsFeatures.CheckedChanged += handler;
                }
            }
        }

        internal virtual CheckBox chkDisableBackupUI
        {
            get
            {
                return _chkDisableBackupUI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableBackupUI = value;
            }
        }

        internal virtual CheckBox chkDisableTaskMgr
        {
            get
            {
                return _chkDisableTaskMgr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableTaskMgr = value;
            }
        }

        internal virtual CheckBox chkDisableRegistryTools
        {
            get
            {
                return _chkDisableRegistryTools;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableRegistryTools = value;
            }
        }

        internal virtual CheckBox chkNoCDBurning
        {
            get
            {
                return _chkNoCDBurning;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoCDBurning = value;
            }
        }

        /// <summary>
        /// Wraps a link label whose LinkClicked event goes to llTurnOnOffFeatures_LinkClicked.
        /// </summary>
        internal virtual LinkLabel llTurnOnOffFeatures
        {
            get
            {
                return _llTurnOnOffFeatures;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler handler = llTurnOnOffFeatures_LinkClicked;
                if (_llTurnOnOffFeatures != null)
                {
                    _llTurnOnOffFeatures.LinkClicked -= handler;
                }

                _llTurnOnOffFeatures = value;
                if (_llTurnOnOffFeatures != null)
                {
                    _llTurnOnOffFeatures.LinkClicked += handler;
                }
            }
        }

        internal virtual CheckBox chkTurnOffSidebar
        {
            get
            {
                return _chkTurnOffSidebar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkTurnOffSidebar = value;
            }
        }

        internal virtual CheckBox chkSoundrec
        {
            get
            {
                return _chkSoundrec;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkSoundrec = value;
            }
        }

        internal virtual CheckBox chkMediaCenter
        {
            get
            {
                return _chkMediaCenter;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkMediaCenter = value;
            }
        }

        /// <summary>
        /// Holds a panel with no event wiring.
        /// </summary>
        internal virtual Panel panSystemSecurity
        {
            get
            {
                return _panSystemSecurity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _panSystemSecurity = value;
            }
        }

        /// <summary>
        /// Wraps a link label whose LinkClicked event goes to llAutoPlay_LinkClicked.
        /// </summary>
        internal virtual LinkLabel llAutoPlay
        {
            get
            {
                return _llAutoPlay;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler handler = llAutoPlay_LinkClicked;
                if (_llAutoPlay != null)
                {
                    _llAutoPlay.LinkClicked -= handler;
                }

                _llAutoPlay = value;
                if (_llAutoPlay != null)
                {
                    _llAutoPlay.LinkClicked += handler;
                }
            }
        }

        /// <summary>
        /// Holds a group box stored without events.
        /// </summary>
        internal virtual GroupBox gbSys
        {
            get
            {
                return _gbSys;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _gbSys = value;
            }
        }

        /// <summary>
        /// Holds a checkbox with no handler. The block of plain checkboxes from here to
        /// chkNoDispScrSavPage all follow the store-only setter shape.
        /// </summary>
        internal virtual CheckBox chkDisableOpenFileSecurityWarning
        {
            get
            {
                return _chkDisableOpenFileSecurityWarning;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableOpenFileSecurityWarning = value;
            }
        }

        internal virtual CheckBox chkTurnOffUserInstalledGadgets
        {
            get
            {
                return _chkTurnOffUserInstalledGadgets;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkTurnOffUserInstalledGadgets = value;
            }
        }

        internal virtual CheckBox chkDisableMSI
        {
            get
            {
                return _chkDisableMSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableMSI = value;
            }
        }

        internal virtual CheckBox chkNtfsDisableCompression
        {
            get
            {
                return _chkNtfsDisableCompression;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNtfsDisableCompression = value;
            }
        }

        internal virtual CheckBox chkNtfsDisableEncryption
        {
            get
            {
                return _chkNtfsDisableEncryption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNtfsDisableEncryption = value;
            }
        }

        internal virtual CheckBox chkNoDispAppearancePage
        {
            get
            {
                return _chkNoDispAppearancePage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoDispAppearancePage = value;
            }
        }

        internal virtual CheckBox chkRestrictToPermittedSnapins
        {
            get
            {
                return _chkRestrictToPermittedSnapins;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkRestrictToPermittedSnapins = value;
            }
        }

        internal virtual CheckBox chkDisableConfig
        {
            get
            {
                return _chkDisableConfig;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableConfig = value;
            }
        }

        /// <summary>
        /// Holds a checkbox spelled chkIgnoreShiftOveride. It has its own backing field, separate
        /// from chkIgnoreShiftOverride further down, so each name reaches a different stored
        /// control.
        /// </summary>
        internal virtual CheckBox chkIgnoreShiftOveride
        {
            get
            {
                return _chkIgnoreShiftOveride;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkIgnoreShiftOveride = value;
            }
        }

        internal virtual CheckBox chkDisableCMDAndBAT
        {
            get
            {
                return _chkDisableCMDAndBAT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkDisableCMDAndBAT = value;
            }
        }

        internal virtual CheckBox chkNoRegFile
        {
            get
            {
                return _chkNoRegFile;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoRegFile = value;
            }
        }

        internal virtual CheckBox chkClearPageFileAtShutdown
        {
            get
            {
                return _chkClearPageFileAtShutdown;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkClearPageFileAtShutdown = value;
            }
        }

        internal virtual CheckBox chkNoChangingWallPaper
        {
            get
            {
                return _chkNoChangingWallPaper;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoChangingWallPaper = value;
            }
        }

        /// <summary>
        /// Holds a group box with no event wiring.
        /// </summary>
        internal virtual GroupBox GBVisualization
        {
            get
            {
                return _GBVisualization;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GBVisualization = value;
            }
        }

        internal virtual CheckBox chkNoThemesTab
        {
            get
            {
                return _chkNoThemesTab;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoThemesTab = value;
            }
        }

        internal virtual CheckBox chkNoChangingSoundScheme
        {
            get
            {
                return _chkNoChangingSoundScheme;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoChangingSoundScheme = value;
            }
        }

        internal virtual CheckBox chkNoDispScrSavPage
        {
            get
            {
                return _chkNoDispScrSavPage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkNoDispScrSavPage = value;
            }
        }

        /// <summary>
        /// Holds the group box for logon options. Like the other containers here, assigning it
        /// moves no handlers from or onto child controls.
        /// </summary>
        internal virtual GroupBox grbLogonOptions
        {
            get
            {
                return _grbLogonOptions;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbLogonOptions = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        /// <summary>
        /// Holds a label, stored without events.
        /// </summary>
        internal virtual Label lblMessage
        {
            get
            {
                return _lblMessage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblMessage = value;
            }
        }

        /// <summary>
        /// Holds the text box for the legal notice body. No TextChanged handler is attached, so
        /// edits are only seen when Text is read.
        /// </summary>
        internal virtual TextBox txtLegalNoticeText
        {
            get
            {
                return _txtLegalNoticeText;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLegalNoticeText = value;
            }
        }

        internal virtual Label lblTitle
        {
            get
            {
                return _lblTitle;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblTitle = value;
            }
        }

        /// <summary>
        /// Holds the text box for the legal notice caption, stored without events, the same as
        /// txtLegalNoticeText.
        /// </summary>
        internal virtual TextBox txtLegalNoticeCaption
        {
            get
            {
                return _txtLegalNoticeCaption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLegalNoticeCaption = value;
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkWinlogonLegalNotice_CheckedChanged.
        /// It is the only wired control among the legal notice caption and text fields.
        /// </summary>
        internal virtual CheckBox chkWinlogonLegalNotice
        {
            get
            {
                return _chkWinlogonLegalNotice;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkWinlogonLegalNotice_CheckedChanged;
                if (_chkWinlogonLegalNotice != null)
                {
                    _chkWinlogonLegalNotice.CheckedChanged -= handler;
                }

                _chkWinlogonLegalNotice = value;
                if (_chkWinlogonLegalNotice != null)
                {
                    _chkWinlogonLegalNotice.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds an ExpandablePanel from DevComponents.DotNetBar, stored without wiring any of its
        /// expand or collapse events.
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

        /// <summary>
        /// Holds a group box with no event wiring.
        /// </summary>
        internal virtual GroupBox grbLogonUsers
        {
            get
            {
                return _grbLogonUsers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbLogonUsers = value;
            }
        }

        internal virtual GroupBox grbLocked
        {
            get
            {
                return _grbLocked;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbLocked = value;
            }
        }

        /// <summary>
        /// Holds a checkbox stored without events. The chb prefix used here and in the next few
        /// properties is part of the names, and callers must use it as it stands.
        /// </summary>
        internal virtual CheckBox chbNoProgramsAndFeatures
        {
            get
            {
                return _chbNoProgramsAndFeatures;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chbNoProgramsAndFeatures = value;
            }
        }

        internal virtual CheckBox chbDisablePasswordProtectionOnWakeup
        {
            get
            {
                return _chbDisablePasswordProtectionOnWakeup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chbDisablePasswordProtectionOnWakeup = value;
            }
        }

        internal virtual CheckBox chbEnableSecureCredentialPrompting
        {
            get
            {
                return _chbEnableSecureCredentialPrompting;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chbEnableSecureCredentialPrompting = value;
            }
        }

        internal virtual CheckBox chbDenyUnspecified
        {
            get
            {
                return _chbDenyUnspecified;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chbDenyUnspecified = value;
            }
        }

        /// <summary>
        /// Holds the combo box paired with chbEnablePasswordExpiration. This setter wires none of
        /// its selection events.
        /// </summary>
        internal virtual ComboBox cmbEnablePasswordExpiration
        {
            get
            {
                return _cmbEnablePasswordExpiration;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cmbEnablePasswordExpiration = value;
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to
        /// chbEnablePasswordExpiration_CheckedChanged, using the same detach, store and attach
        /// order.
        /// </summary>
        internal virtual CheckBox chbEnablePasswordExpiration
        {
            get
            {
                return _chbEnablePasswordExpiration;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chbEnablePasswordExpiration_CheckedChanged;
                if (_chbEnablePasswordExpiration != null)
                {
                    _chbEnablePasswordExpiration.CheckedChanged -= handler;
                }

                _chbEnablePasswordExpiration = value;
                if (_chbEnablePasswordExpiration != null)
                {
                    _chbEnablePasswordExpiration.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wraps the checkbox whose CheckedChanged goes to chkAutoAdminLogon_CheckedChanged. It is
        /// the only wired checkbox in the automatic logon group.
        /// </summary>
        internal virtual CheckBox chkAutoAdminLogon
        {
            get
            {
                return _chkAutoAdminLogon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkAutoAdminLogon_CheckedChanged;
                if (_chkAutoAdminLogon != null)
                {
                    _chkAutoAdminLogon.CheckedChanged -= handler;
                }

                _chkAutoAdminLogon = value;
                if (_chkAutoAdminLogon != null)
                {
                    _chkAutoAdminLogon.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds the group box for automatic logon, stored without events.
        /// </summary>
        internal virtual GroupBox grbAutoLogon
        {
            get
            {
                return _grbAutoLogon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbAutoLogon = value;
            }
        }

        /// <summary>
        /// Holds a text box with no handler. Its Text is read directly when needed.
        /// </summary>
        internal virtual TextBox txtDefaultDomainName
        {
            get
            {
                return _txtDefaultDomainName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDefaultDomainName = value;
            }
        }

        /// <summary>
        /// Wraps the button whose Click event goes to btnViewPWD_Click. The same swap pattern keeps
        /// a single subscription per assigned button.
        /// </summary>
        internal virtual Button btnViewPWD
        {
            get
            {
                return _btnViewPWD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnViewPWD_Click;
                if (_btnViewPWD != null)
                {
                    _btnViewPWD.Click -= handler;
                }

                _btnViewPWD = value;
                if (_btnViewPWD != null)
                {
                    _btnViewPWD.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wraps the password text box whose TextChanged goes to txtDefaultPassword_TextChanged.
        /// TextChanged fires on user edits and also when code assigns Text, so filling the box from
        /// stored data runs the handler too.
        /// </summary>
        internal virtual TextBox txtDefaultPassword
        {
            get
            {
                return _txtDefaultPassword;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is attached after the new box is stored, so text set on the box
                // before this assignment raises nothing through this subscription.
                EventHandler handler = txtDefaultPassword_TextChanged;
                if (_txtDefaultPassword != null)
                {
                    _txtDefaultPassword.TextChanged -= handler;
                }

                _txtDefaultPassword = value;
                if (_txtDefaultPassword != null)
                {
                    _txtDefaultPassword.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Holds a text box stored without events, unlike txtDefaultPassword next to it.
        /// </summary>
        internal virtual TextBox txtDefaultUserName
        {
            get
            {
                return _txtDefaultUserName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDefaultUserName = value;
            }
        }

        /// <summary>
        /// Holds a numeric box with no ValueChanged handler attached here. Its range is whatever
        /// the control itself allows.
        /// </summary>
        internal virtual NumericUpDown nudLogonCount
        {
            get
            {
                return _nudLogonCount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _nudLogonCount = value;
            }
        }

        /// <summary>
        /// Holds a label, stored without events.
        /// </summary>
        internal virtual Label lblDomainName
        {
            get
            {
                return _lblDomainName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblDomainName = value;
            }
        }

        /// <summary>
        /// Holds a checkbox spelled chkIgnoreShiftOverride, with its own backing field separate
        /// from chkIgnoreShiftOveride. Code in the automatic logon area must reference this exact
        /// name to reach this control.
        /// </summary>
        internal virtual CheckBox chkIgnoreShiftOverride
        {
            get
            {
                return _chkIgnoreShiftOverride;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkIgnoreShiftOverride = value;
            }
        }

        /// <summary>
        /// Holds a checkbox with no handler. Its Checked value is only read on demand.
        /// </summary>
        internal virtual CheckBox chkForceAutoLogon
        {
            get
            {
                return _chkForceAutoLogon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkForceAutoLogon = value;
            }
        }


        #endregion

    }
}
