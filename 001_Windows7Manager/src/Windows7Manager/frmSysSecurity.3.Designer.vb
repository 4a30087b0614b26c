Namespace Windows7Manager
Partial Class frmSysSecurity
    Inherits System.Windows.Forms.Form

End Class
End Namespace
