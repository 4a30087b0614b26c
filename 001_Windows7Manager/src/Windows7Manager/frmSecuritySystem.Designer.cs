namespace Windows7Manager
{
    public partial class frmSecuritySystem : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _lblPassword;
internal virtual System.Windows.Forms.Label lblPassword
{
    get
    {
        return _lblPassword;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _lblPassword = value;
    }
}

private System.Windows.Forms.Label _lblUserName;
internal virtual System.Windows.Forms.Label lblUserName
{
    get
    {
        return _lblUserName;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _lblUserName = value;
    }
}

private System.Windows.Forms.CheckBox _chkAutoLogonCount;
internal virtual System.Windows.Forms.CheckBox chkAutoLogonCount
{
    get
    {
        return _chkAutoLogonCount;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = chkAutoLogonCount_CheckedChanged;

        if (_chkAutoLogonCount != null)
        {
            _chkAutoLogonCount.CheckedChanged -= obj;
        }

        _chkAutoLogonCount = value;

        if (_chkAutoLogonCount != null)
        {
            _chkAutoLogonCount.CheckedChanged += obj;
        }
    }

}

private System.Windows.Forms.PictureBox _PictureBox3;
internal virtual System.Windows.Forms.PictureBox PictureBox3
{
    get
    {
        return _PictureBox3;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _PictureBox3 = value;
    }
}

private System.Windows.Forms.PictureBox _PictureBox5;
internal virtual System.Windows.Forms.PictureBox PictureBox5
{
    get
    {
        return _PictureBox5;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _PictureBox5 = value;
    }
}

private System.Windows.Forms.Label _Label1;

internal virtual System.Windows.Forms.Label Label1
{
    get
    {
        return _Label1;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _Label1 = value;
    }
}

private System.Windows.Forms.PictureBox _PictureBox4;
internal virtual System.Windows.Forms.PictureBox PictureBox4
{
    get
    {
        return _PictureBox4;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _PictureBox4 = value;
    }
}

private System.Windows.Forms.LinkLabel _lilScreenSaverSettings;
internal virtual System.Windows.Forms.LinkLabel lilScreenSaverSettings
{
    get
    {
        return _lilScreenSaverSettings;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.Windows.Forms.LinkLabelLinkClickedEventHandler obj = lilScreenSaverSettings_LinkClicked;

        if (_lilScreenSaverSettings != null)
        {
            _lilScreenSaverSettings.LinkClicked -= obj;
        }

        _lilScreenSaverSettings = value;

        if (_lilScreenSaverSettings != null)
        {
            _lilScreenSaverSettings.LinkClicked += obj;
        }
    }

}

private System.Windows.Forms.GroupBox _GroupBox3;
internal virtual System.Windows.Forms.GroupBox GroupBox3
{
    get
    {
        return _GroupBox3;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _GroupBox3 = value;
    }
}

private System.Windows.Forms.PictureBox _picWinDefenderStatusManager;
internal virtual System.Windows.Forms.PictureBox picWinDefenderStatusManager
{
    get
    {
        return _picWinDefenderStatusManager;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _picWinDefenderStatusManager = value;
    }
}

private System.Windows.Forms.CheckBox _chbWDSMWithWindows;
internal virtual System.Windows.Forms.CheckBox chbWDSMWithWindows
{
    get
    {
        return _chbWDSMWithWindows;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = chbWDSMWithWindows_CheckedChanged;

        if (_chbWDSMWithWindows != null)
        {
            _chbWDSMWithWindows.CheckedChanged -= obj;
        }

        _chbWDSMWithWindows = value;

        if (_chbWDSMWithWindows != null)
        {
            _chbWDSMWithWindows.CheckedChanged += obj;
        }
    }

}

private System.Windows.Forms.CheckBox _chbWDSMContextMenu;
internal virtual System.Windows.Forms.CheckBox chbWDSMContextMenu
{
    get
    {
        return _chbWDSMContextMenu;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = chbWDSMContextMenu_CheckedChanged;

        if (_chbWDSMContextMenu != null)
        {
            _chbWDSMContextMenu.CheckedChanged -= obj;
        }

        _chbWDSMContextMenu = value;

        if (_chbWDSMContextMenu != null)
        {
            _chbWDSMContextMenu.CheckedChanged += obj;
        }
    }

}

private System.Windows.Forms.PictureBox _PictureBox6;
internal virtual System.Windows.Forms.PictureBox PictureBox6
{
    get
    {
        return _PictureBox6;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _PictureBox6 = value;
    }
}

private DevComponents.DotNetBar.BalloonTip _BalloonTip1;
internal virtual DevComponents.DotNetBar.BalloonTip BalloonTip1
{
    get
    {
        return _BalloonTip1;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _BalloonTip1 = value;
    }
}

private DevComponents.DotNetBar.ButtonX _btnXEnableWDSM;
internal virtual DevComponents.DotNetBar.ButtonX btnXEnableWDSM
{
    get
    {
        return _btnXEnableWDSM;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = btnXEnableWDSM_Click;

        if (_btnXEnableWDSM != null)
        {
            _btnXEnableWDSM.Click -= obj;
        }

        _btnXEnableWDSM = value;

        if (_btnXEnableWDSM != null)
        {
            _btnXEnableWDSM.Click += obj;
        }
    }

}

private DevComponents.DotNetBar.ButtonX _btnXWindowsUACSettings;
internal virtual DevComponents.DotNetBar.ButtonX btnXWindowsUACSettings
{
    get
    {
        return _btnXWindowsUACSettings;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = btnXWindowsUACSettings_Click;

        if (_btnXWindowsUACSettings != null)
        {
            _btnXWindowsUACSettings.Click -= obj;
        }

        _btnXWindowsUACSettings = value;

        if (_btnXWindowsUACSettings != null)
        {
            _btnXWindowsUACSettings.Click += obj;
        }
    }

}

private DevComponents.DotNetBar.ButtonX _btnXRestore;
internal virtual DevComponents.DotNetBar.ButtonX btnXRestore
{
    get
    {
        return _btnXRestore;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = btnXRestore_Click;

        if (_btnXRestore != null)
        {
            _btnXRestore.Click -= obj;
        }

        _btnXRestore = value;

        if (_btnXRestore != null)
        {
            _btnXRestore.Click += obj;
        }
    }

}


private DevComponents.DotNetBar.ButtonX _btnXSave;
internal virtual DevComponents.DotNetBar.ButtonX btnXSave
{
    get
    {
        return _btnXSave;
    }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = btnXSave_Click;

        if (_btnXSave != null)
        {
            _btnXSave.Click -= obj;
        }

        _btnXSave = value;

        if (_btnXSave != null)
        {
            _btnXSave.Click += obj;
        }
    }

}


private DevComponents.DotNetBar.ButtonX _btnXCancel;
internal virtual DevComponents.DotNetBar.ButtonX btnXCancel
{
    get
    {
        return _btnXCancel;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        System.EventHandler obj = btnXCancel_Click;

        if (_btnXCancel != null)
        {
            _btnXCancel.Click -= obj;
        }

        _btnXCancel = value;

        if (_btnXCancel != null)
        {
            _btnXCancel.Click += obj;
        }
    }

}

private System.Windows.Forms.CheckBox _chkEnableNonTPM;
internal virtual System.Windows.Forms.CheckBox chkEnableNonTPM
{
    get
    {
        return _chkEnableNonTPM;
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    set
    {
        _chkEnableNonTPM = value;
    }
}

        }
}
