using System;
using System.Runtime.CompilerServices;
using DevComponents.DotNetBar;
using System.Management;
using System.Windows.Forms;
using System.ServiceProcess;
namespace Windows7Manager
{
    	public partial class frmSecurityDriveProgram : System.Windows.Forms.Form
    	{
    		
    		internal virtual ColumnHeader CHCurrentUserNoView
    		{
    			get
    			{
    				return _CHCurrentUserNoView;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHCurrentUserNoView = value;
    			}
    		}
    		
    		internal virtual ColumnHeader CHAllUserHide
    		{
    			get
    			{
    				return _CHAllUserHide;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHAllUserHide = value;
    			}
    		}
    		
    		internal virtual ColumnHeader CHAllUserNoView
    		{
    			get
    			{
    				return _CHAllUserNoView;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHAllUserNoView = value;
    			}
    		}
    		
    		internal virtual PictureBox picAppCanRunHelp
    		{
    			get
    			{
    				return _picAppCanRunHelp;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_picAppCanRunHelp = value;
    			}
    		}
    		
    		internal virtual PictureBox picRestrictAppHelp
    		{
    			get
    			{
    				return _picRestrictAppHelp;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_picRestrictAppHelp = value;
    			}
    		}
    		
    		internal virtual PictureBox picHideRestrictDriveHelp
    		{
    			get
    			{
    				return _picHideRestrictDriveHelp;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_picHideRestrictDriveHelp = value;
    			}
    		}
    		
    		internal virtual Panel PanImmunity
    		{
    			get
    			{
    				return _PanImmunity;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_PanImmunity = value;
    			}
    		}
    		
    		internal virtual PictureBox picImmunityHelp
    		{
    			get
    			{
    				return _picImmunityHelp;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_picImmunityHelp = value;
    			}
    		}
    		
    		internal virtual LinkLabel llSystemAutoPlay
    		{
    			get
    			{
    				return _llSystemAutoPlay;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				LinkLabelLinkClickedEventHandler value2 = new LinkLabelLinkClickedEventHandler(this.llSystemAutoPlay_LinkClicked);
    				if (this._llSystemAutoPlay != null)
    				{
    					this._llSystemAutoPlay.LinkClicked -= value2;
    				}
    				this._llSystemAutoPlay = value;
    				if (this._llSystemAutoPlay != null)
    				{
    					this._llSystemAutoPlay.LinkClicked += value2;
    				}
    			}
    		}
    		
    		internal virtual ListView livImmunityDrive
    		{
    			get
    			{
    				return _livImmunityDrive;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				ItemCheckedEventHandler value2 = new ItemCheckedEventHandler(this.livImmunityDrive_ItemChecked);
    				if (this._livImmunityDrive != null)
    				{
    					this._livImmunityDrive.ItemChecked -= value2;
    				}
    				this._livImmunityDrive = value;
    				if (this._livImmunityDrive != null)
    				{
    					this._livImmunityDrive.ItemChecked += value2;
    				}
    			}
    		}
    		
    		internal virtual ColumnHeader CHDirveName
    		{
    			get
    			{
    				return _CHDirveName;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHDirveName = value;
    			}
    		}
    		
    		internal virtual ColumnHeader ColumnHeader1
    		{
    			get
    			{
    				return _ColumnHeader1;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_ColumnHeader1 = value;
    			}
    		}
    		
    		internal virtual ColumnHeader CHDriveType
    		{
    			get
    			{
    				return _CHDriveType;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHDriveType = value;
    			}
    		}
    		
    		internal virtual ColumnHeader CHFileSystem
    		{
    			get
    			{
    				return _CHFileSystem;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHFileSystem = value;
    			}
    		}
    		
    		internal virtual ColumnHeader CHImmunity
    		{
    			get
    			{
    				return _CHImmunity;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_CHImmunity = value;
    			}
    		}
    		
    		internal virtual CheckBox chbImmunitySelectAll
    		{
    			get
    			{
    				return _chbImmunitySelectAll;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.chbImmunitySelectAll_CheckedChanged);
    				if (this._chbImmunitySelectAll != null)
    				{
    					this._chbImmunitySelectAll.CheckedChanged -= value2;
    				}
    				this._chbImmunitySelectAll = value;
    				if (this._chbImmunitySelectAll != null)
    				{
    					this._chbImmunitySelectAll.CheckedChanged += value2;
    				}
    			}
    		}
    		
    		internal virtual ImageList ilImmunityDrive
    		{
    			get
    			{
    				return _ilImmunityDrive;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_ilImmunityDrive = value;
    			}
    		}
    		
    		internal virtual CheckBox chbDisableOnSoftRemove
    		{
    			get
    			{
    				return _chbDisableOnSoftRemove;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_chbDisableOnSoftRemove = value;
    			}
    		}
    		
    		internal virtual GroupBox grbDeny_All
    		{
    			get
    			{
    				return _grbDeny_All;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_grbDeny_All = value;
    			}
    		}
    		
    		internal virtual CheckBox chbDeny_All
    		{
    			get
    			{
    				return _chbDeny_All;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.chbDeny_All_CheckedChanged);
    				if (this._chbDeny_All != null)
    				{
    					this._chbDeny_All.CheckedChanged -= value2;
    				}
    				this._chbDeny_All = value;
    				if (this._chbDeny_All != null)
    				{
    					this._chbDeny_All.CheckedChanged += value2;
    				}
    			}
    		}
    		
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
    		
    		internal virtual ButtonX btnXCancel
    		{
    			get
    			{
    				return _btnXCancel;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXCancel_Click);
    				if (this._btnXCancel != null)
    				{
    					((Control)this._btnXCancel).Click -= value2;
    				}
    				this._btnXCancel = value;
    				if (this._btnXCancel != null)
    				{
    					((Control)this._btnXCancel).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXUnHide
    		{
    			get
    			{
    				return _btnXUnHide;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_btnXUnHide = value;
    			}
    		}
    		
    		internal virtual ButtonItem biUnHideAllUsers
    		{
    			get
    			{
    				return _biUnHideAllUsers;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biUnHideAllUsers_Click);
    				if (this._biUnHideAllUsers != null)
    				{
    					((BaseItem)this._biUnHideAllUsers).Click -= value2;
    				}
    				this._biUnHideAllUsers = value;
    				if (this._biUnHideAllUsers != null)
    				{
    					((BaseItem)this._biUnHideAllUsers).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonItem biUnHideCurrentUser
    		{
    			get
    			{
    				return _biUnHideCurrentUser;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biUnHideCurrentUser_Click);
    				if (this._biUnHideCurrentUser != null)
    				{
    					((BaseItem)this._biUnHideCurrentUser).Click -= value2;
    				}
    				this._biUnHideCurrentUser = value;
    				if (this._biUnHideCurrentUser != null)
    				{
    					((BaseItem)this._biUnHideCurrentUser).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXHide
    		{
    			get
    			{
    				return _btnXHide;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_btnXHide = value;
    			}
    		}
    		
    		internal virtual ButtonItem biHideAllUsers
    		{
    			get
    			{
    				return _biHideAllUsers;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biHideAllUsers_Click);
    				if (this._biHideAllUsers != null)
    				{
    					((BaseItem)this._biHideAllUsers).Click -= value2;
    				}
    				this._biHideAllUsers = value;
    				if (this._biHideAllUsers != null)
    				{
    					((BaseItem)this._biHideAllUsers).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonItem biHideCurrentUser
    		{
    			get
    			{
    				return _biHideCurrentUser;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biHideCurrentUser_Click);
    				if (this._biHideCurrentUser != null)
    				{
    					((BaseItem)this._biHideCurrentUser).Click -= value2;
    				}
    				this._biHideCurrentUser = value;
    				if (this._biHideCurrentUser != null)
    				{
    					((BaseItem)this._biHideCurrentUser).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXRestrict
    		{
    			get
    			{
    				return _btnXRestrict;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_btnXRestrict = value;
    			}
    		}
    		
    		internal virtual ButtonItem biRestrictAllUsers
    		{
    			get
    			{
    				return _biRestrictAllUsers;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biRestrictAllUsers_Click);
    				if (this._biRestrictAllUsers != null)
    				{
    					((BaseItem)this._biRestrictAllUsers).Click -= value2;
    				}
    				this._biRestrictAllUsers = value;
    				if (this._biRestrictAllUsers != null)
    				{
    					((BaseItem)this._biRestrictAllUsers).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonItem biRestrictCurrentUser
    		{
    			get
    			{
    				return _biRestrictCurrentUser;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biRestrictCurrentUser_Click);
    				if (this._biRestrictCurrentUser != null)
    				{
    					((BaseItem)this._biRestrictCurrentUser).Click -= value2;
    				}
    				this._biRestrictCurrentUser = value;
    				if (this._biRestrictCurrentUser != null)
    				{
    					((BaseItem)this._biRestrictCurrentUser).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXUnRestrict
    		{
    			get
    			{
    				return _btnXUnRestrict;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				_btnXUnRestrict = value;
    			}
    		}
    		
    		internal virtual ButtonItem biUnRestrictAllUsers
    		{
    			get
    			{
    				return _biUnRestrictAllUsers;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biUnRestrictAllUsers_Click);
    				if (this._biUnRestrictAllUsers != null)
    				{
    					((BaseItem)this._biUnRestrictAllUsers).Click -= value2;
    				}
    				this._biUnRestrictAllUsers = value;
    				if (this._biUnRestrictAllUsers != null)
    				{
    					((BaseItem)this._biUnRestrictAllUsers).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonItem biUnRestrictCurrentUser
    		{
    			get
    			{
    				return _biUnRestrictCurrentUser;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.biUnRestrictCurrentUser_Click);
    				if (this._biUnRestrictCurrentUser != null)
    				{
    					((BaseItem)this._biUnRestrictCurrentUser).Click -= value2;
    				}
    				this._biUnRestrictCurrentUser = value;
    				if (this._biUnRestrictCurrentUser != null)
    				{
    					((BaseItem)this._biUnRestrictCurrentUser).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXApplyHideDrive
    		{
    			get
    			{
    				return _btnXApplyHideDrive;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXApplyHideDrive_Click);
    				if (this._btnXApplyHideDrive != null)
    				{
    					((Control)this._btnXApplyHideDrive).Click -= value2;
    				}
    				this._btnXApplyHideDrive = value;
    				if (this._btnXApplyHideDrive != null)
    				{
    					((Control)this._btnXApplyHideDrive).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXRestoreRemovableStorage
    		{
    			get
    			{
    				return _btnXRestoreRemovableStorage;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXRestoreRemovableStorage_Click);
    				if (this._btnXRestoreRemovableStorage != null)
    				{
    					((Control)this._btnXRestoreRemovableStorage).Click -= value2;
    				}
    				this._btnXRestoreRemovableStorage = value;
    				if (this._btnXRestoreRemovableStorage != null)
    				{
    					((Control)this._btnXRestoreRemovableStorage).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXSaveRemovableStorage
    		{
    			get
    			{
    				return _btnXSaveRemovableStorage;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXSaveRemovableStorage_Click);
    				if (this._btnXSaveRemovableStorage != null)
    				{
    					((Control)this._btnXSaveRemovableStorage).Click -= value2;
    				}
    				this._btnXSaveRemovableStorage = value;
    				if (this._btnXSaveRemovableStorage != null)
    				{
    					((Control)this._btnXSaveRemovableStorage).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXSaveRestrictExe
    		{
    			get
    			{
    				return _btnXSaveRestrictExe;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXSaveRestrictExe_Click);
    				if (this._btnXSaveRestrictExe != null)
    				{
    					((Control)this._btnXSaveRestrictExe).Click -= value2;
    				}
    				this._btnXSaveRestrictExe = value;
    				if (this._btnXSaveRestrictExe != null)
    				{
    					((Control)this._btnXSaveRestrictExe).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXRemoveRestrictExe
    		{
    			get
    			{
    				return _btnXRemoveRestrictExe;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXRemoveRestrictExe_Click);
    				if (this._btnXRemoveRestrictExe != null)
    				{
    					((Control)this._btnXRemoveRestrictExe).Click -= value2;
    				}
    				this._btnXRemoveRestrictExe = value;
    				if (this._btnXRemoveRestrictExe != null)
    				{
    					((Control)this._btnXRemoveRestrictExe).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXAddRestrictEXE
    		{
    			get
    			{
    				return _btnXAddRestrictEXE;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXAddRestrictExe_Click);
    				if (this._btnXAddRestrictEXE != null)
    				{
    					((Control)this._btnXAddRestrictEXE).Click -= value2;
    				}
    				this._btnXAddRestrictEXE = value;
    				if (this._btnXAddRestrictEXE != null)
    				{
    					((Control)this._btnXAddRestrictEXE).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXSaveRunExe
    		{
    			get
    			{
    				return _btnXSaveRunExe;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXSaveRunExe_Click);
    				if (this._btnXSaveRunExe != null)
    				{
    					((Control)this._btnXSaveRunExe).Click -= value2;
    				}
    				this._btnXSaveRunExe = value;
    				if (this._btnXSaveRunExe != null)
    				{
    					((Control)this._btnXSaveRunExe).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXRemoveRunExe
    		{
    			get
    			{
    				return _btnXRemoveRunExe;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXRemoveRunExe_Click);
    				if (this._btnXRemoveRunExe != null)
    				{
    					((Control)this._btnXRemoveRunExe).Click -= value2;
    				}
    				this._btnXRemoveRunExe = value;
    				if (this._btnXRemoveRunExe != null)
    				{
    					((Control)this._btnXRemoveRunExe).Click += value2;
    				}
    			}
    		}
    		
    		internal virtual ButtonX btnXAddRunExe
    		{
    			get
    			{
    				return _btnXAddRunExe;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXAddRunExe_Click);
    				if (this._btnXAddRunExe != null)
    				{
    					((Control)this._btnXAddRunExe).Click -= value2;
    				}
    				this._btnXAddRunExe = value;
    				if (this._btnXAddRunExe != null)
    				{
    					((Control)this._btnXAddRunExe).Click += value2;
    				}
    			}
    		}

    		internal virtual ButtonX btnXImmunize
    		{
    			get
    			{
    				return this._btnXImmunize;
    			}
    			[MethodImpl(MethodImplOptions.Synchronized)]
    			set
    			{
    				EventHandler value2 = new EventHandler(this.btnXImmunize_Click);
    				if (this._btnXImmunize != null)
    				{
    					((Control)this._btnXImmunize).Click -= value2;
    				}
    				this._btnXImmunize = value;
    				if (this._btnXImmunize != null)
    				{
    					((Control)this._btnXImmunize).Click += value2;
    				}
    			}
    		}
            internal virtual PictureBox picDiskWriteProtection
            {
                get
                {
                    return this._picDiskWriteProtection;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._picDiskWriteProtection = value;
                }
            }

            internal virtual GroupBox grbDiskWriteProtection
            {
                get
                {
                    return this._grbDiskWriteProtection;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._grbDiskWriteProtection = value;
                }
            }
            internal virtual ButtonX btnXEnableDiskWriteProtecion
            {
                get
                {
                    return this._btnXEnableDiskWriteProtecion;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    EventHandler value2 = new EventHandler(btnXEnableDiskWriteProtecion_Click);
                    if (this._btnXEnableDiskWriteProtecion != null)
                    {
                        ((Control)_btnXEnableDiskWriteProtecion).Click -= value2;
                    }
                    this._btnXEnableDiskWriteProtecion = value;
                    if (this._btnXEnableDiskWriteProtecion != null)
                    {
                        ((Control)_btnXEnableDiskWriteProtecion).Click += value2;
                    }
                }
            }
            internal virtual ButtonX btnXRestoreDiskWriteProtection
            {
                get
                {
                    return this._btnXRestoreDiskWriteProtection;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    EventHandler value2 = new EventHandler(btnXRestore_Click);
                    if (this._btnXRestoreDiskWriteProtection != null)
                    {
                        ((Control)_btnXRestoreDiskWriteProtection).Click -= value2;
                    }
                    this._btnXRestoreDiskWriteProtection = value;
                    if (this._btnXRestoreDiskWriteProtection != null)
                    {
                        ((Control)_btnXRestoreDiskWriteProtection).Click += value2;
                    }
                }
            }
            internal virtual ListView livDiskWriteProtection
            {
                get
                {
                    return this._livDiskWriteProtection;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    EventHandler value2 = new EventHandler(livDiskWriteProtection_SelectedIndexChanged);
                    if (this._livDiskWriteProtection != null)
                    {
                        this._livDiskWriteProtection.SelectedIndexChanged -= value2;
                    }
                    this._livDiskWriteProtection = value;
                    if (this._livDiskWriteProtection != null)
                    {
                        this._livDiskWriteProtection.SelectedIndexChanged += value2;
                    }
                }
            }

            internal virtual ColumnHeader chDriveName
            {
                get
                {
                    return this._chDriveName;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._chDriveName = value;
                }
            }

            internal virtual ColumnHeader chType
            {
                get
                {
                    return this._chType;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._chType = value;
                }
            }

            internal virtual ColumnHeader chSize
            {
                get
                {
                    return this._chSize;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._chSize = value;
                }
            }

            internal virtual ColumnHeader chIncludePartitions
            {
                get
                {
                    return this._chIncludePartitions;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    this._chIncludePartitions = value;
                }
            }
            internal virtual ButtonX btnXUnimmunition
            {
                get
                {
                    return this._btnXUnimmunition;
                }
                [MethodImpl(MethodImplOptions.Synchronized)]
                set
                {
                    EventHandler value2 = new EventHandler(this.btnXUnimmunition_Click);
                    if (this._btnXUnimmunition != null)
                    {
                        ((Control)this._btnXUnimmunition).Click -= value2;
                    }
                    this._btnXUnimmunition = value;
                    if (this._btnXUnimmunition != null)
                    {
                        ((Control)this._btnXUnimmunition).Click += value2;
                    }
                }
            }
		
	}
}
