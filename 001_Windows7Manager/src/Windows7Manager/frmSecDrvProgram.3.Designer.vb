Namespace Windows7Manager
Partial Class frmSecDrvProgram
    Inherits System.Windows.Forms.Form

End Class
End Namespace
