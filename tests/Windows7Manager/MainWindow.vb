Imports Windows7Manager

''' <summary>Opens the Windows7Manager screens the way the program's start does.</summary>
Public Module MainWindow
    ''' <summary>Main's licence step: the trial state it finds, as Load.vb keeps it.</summary>
    Public Sub CheckLicence()
        Moudle_Other.RemainDays = W7MPCL.MyClsDetermineRegister.DetermineRegistered()
        Moudle_Other.IsRegistered = Moudle_Other.RemainDays = "UK"
    End Sub

    ''' <summary>
    ''' Try It's path: the splash opens the main window; the one-time restore-point question is
    ''' answered No. Gives the main window and the texts of the windows it asked with.
    ''' </summary>
    Public Function Open(Optional ByRef asked As List(Of String) = Nothing) As frmMain
        CheckLicence()
        Dim splash As New frmSplash
        asked = Answering(Sub()
                              splash.Show()
                              PumpUntil(Function() Application.OpenForms.OfType(Of frmMain)().Any(Function(f) f.Visible))
                          End Sub, Press("No"))
        Return Loaded(Application.OpenForms.OfType(Of frmMain)().Last())
    End Function

    ''' <summary>Load ends by starting the update helper and the licence check on workers: waits for both.</summary>
    Public Function Loaded(ByVal main As frmMain) As frmMain
        PumpUntil(Function() main.btnXUpdates.Enabled AndAlso Not main.LoadWorker.IsBusy)
        Return main
    End Function
End Module
