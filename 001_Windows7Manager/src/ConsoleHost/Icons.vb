' The main window's tab and title-bar images. The art is not part of this code: each image is a
' blank placeholder of the size the window uses.
Namespace ConsoleHost
    Friend Module Icons
        Private Function Blank(ByVal side As Integer) As Bitmap
            Return New Bitmap(side, side)
        End Function

        Friend ReadOnly Property SystemInformation48 As Bitmap = Blank(48)
        Friend ReadOnly Property Optimizer48 As Bitmap = Blank(48)
        Friend ReadOnly Property Cleaner48 As Bitmap = Blank(48)
        Friend ReadOnly Property Customization48 As Bitmap = Blank(48)
        Friend ReadOnly Property Security48 As Bitmap = Blank(48)
        Friend ReadOnly Property Network48 As Bitmap = Blank(48)
        Friend ReadOnly Property MiscUtilities48 As Bitmap = Blank(48)
        Friend ReadOnly Property MinButtonNormal As Bitmap = Blank(24)
        Friend ReadOnly Property MinButtonEnter As Bitmap = Blank(24)
        Friend ReadOnly Property MinButtonDown As Bitmap = Blank(24)
        Friend ReadOnly Property CloseButtonNormal As Bitmap = Blank(24)
        Friend ReadOnly Property CloseButtonEnter As Bitmap = Blank(24)
        Friend ReadOnly Property CloseButtonDown As Bitmap = Blank(24)
    End Module
End Namespace
