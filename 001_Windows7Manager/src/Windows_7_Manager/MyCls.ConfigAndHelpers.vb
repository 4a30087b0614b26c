Imports System.Management
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.IO
Imports Microsoft.Win32

Namespace Windows_7_Manager
Partial Module MyCls

    Partial Public Class MyClsRegConfig

        Public Shared Property DisableBallboonTip() As Boolean
            Get
                Dim isDisabled As Boolean = W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "DisableBallboonTip")
                Return isDisabled
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "DisableBallboonTip", value)
            End Set
        End Property

        Public Shared Property OriginalNicNameDNS() As String
            Get
                ' A missing value reads as an empty string.
                Dim OriginalNicName As String = W7MPCL.MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "NICDNS", "")
                Return OriginalNicName
            End Get
            Set(ByVal value As String)
                W7MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "NICDNS", value)
            End Set
        End Property
        Public Shared Property NetworkType() As String
            Get
                Dim networkTypeValue As String = W7MPCL.MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "NetworkType", "")
                Return networkTypeValue
            End Get
            Set(ByVal value As String)
                W7MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "NetworkType", value)
            End Set
        End Property
    End Class

    Public Enum EnumCopyMoveDoNothing
        Copy
        Move
        DoNothing
    End Enum
    Public Enum PowerButtonActions
        Sleep
        Hibernate
        Shutdown
    End Enum
End Module

Module publicVarFun

    Public IsRegistered As Boolean 'Sofware is registered or not
    Public RemainDays As String
    Public OpenFolderIcon As Bitmap

    Private Declare Function GetKeyboardState Lib "user32" (ByRef pbKeyState As Byte) As Integer

    Private Declare Auto Function PathCompactPath Lib "shlwapi.dll" (ByVal hDC As IntPtr, ByVal lpszPath As String, ByVal dx As Integer) As Boolean

    Public W7TradeLogo As Bitmap
    Public Line As Bitmap

    Public Sub CloseAsk()
        Dim p As Process
        ' Every Explorer process is ended; failures such as an already exited process are ignored.
        For Each p In Process.GetProcessesByName("EXPLORER")
            Try
                p.Kill()
            Catch
            End Try
        Next
    End Sub
    Public Sub SaveAsk()
        Dim yy As DialogResult = MessageBox.Show("The settings have been saved, do you want settings to take effect immediately without restarting Windows (Explorer windows will be closed only)? ", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (yy = System.Windows.Forms.DialogResult.Yes) Then
            CloseAsk()
        End If
    End Sub

    Public Sub refreshRegistry()
        Registry.ClassesRoot.Close()
        Registry.CurrentUser.Close()
        Registry.LocalMachine.Close()
        Registry.Users.Close()
        Registry.CurrentConfig.Close()
    End Sub

    Public Function CapsLockOpen() As Boolean
        ' 256 entries, one for each virtual-key code, which is the buffer GetKeyboardState fills.
        Dim NewB(255) As Byte
        GetKeyboardState(NewB(0))
        ' Entry 20 is the Caps Lock virtual key; its low bit is the toggle state.
        Return (NewB(20) And 1) <> 0
    End Function

    Public Function CompactPath(ByVal Path As String, ByVal Destination As Graphics, _
                                     ByVal MaxWidth As Integer) As String
        Dim lp1 As Integer
        Dim lPath2 As String

        Dim hdc As IntPtr

        ' Save the path into a temp string
        lPath2 = Path

        ' Get the device context from the Graphics object
        hdc = Destination.GetHdc()

        ' Return a string from the API that has been compacted
        Dim compacted As Boolean = PathCompactPath(hdc, Path, MaxWidth)

        ' GetHdc locks the Graphics object until ReleaseHdc, so it is released right after the API
        ' call.
        Destination.ReleaseHdc(hdc)

        If compacted Then

            ' The API writes the shortened path back into the same buffer and ends it with a null
            ' character, so the text is cut at the first Chr(0). When there is no text before a
            ' null, Path is returned as it is.
            lp1 = InStr(Path, Chr(0)) - 1

            If lp1 > 0 Then

                CompactPath = Microsoft.VisualBasic.Left(Path, lp1)

            Else

                CompactPath = Path

            End If

        Else

            ' When the API fails, the copy taken before the call is returned.
            CompactPath = lPath2

        End If
    End Function

    Public Function CreateSystemPoint() As Boolean
        Dim Plzrezz As String = ""

        Try
            Dim objshadowcopy As Object

            objshadowcopy = GetObject("WinMgmts:/root/default:SystemRestore")
            ' Restore point type 12 with event type 100 marks the start of a settings change; the
            ' call returns "0" on success.
            Plzrezz = objshadowcopy.CreateRestorePoint(My.Application.Info.ProductName & " " & W7MPCL.SoftwareInfo.ProductVersion & " System-Restore Point",
                                             12, 100)
            If Plzrezz = "0" Then
                Return True
            End If
        Catch ex As Exception

        End Try

        ' A WMI error or any nonzero status gives False.
        Return False

    End Function
    Public Function GetOSVersion() As String
        Dim PlzResult As String = ""
        Try
            Dim objWMIService, colItems, objItem As Object
            Dim getImageType As String

            objWMIService = GetObject("WinMgmts:/root/cimv2")
            colItems = objWMIService.ExecQuery("SELECT * From Win32_OperatingSystem")
            For Each objItem In colItems
                getImageType = ""
                Try
                    ' CSDVersion is null when no service pack is installed, so ToString throws and
                    ' the caption is used alone.
                    getImageType = objItem.CSDVersion.ToString() ' Failed on Windows98
                Catch ex As Exception

                End Try

                If getImageType <> "" Then
                    PlzResult = objItem.Caption & " (" & objItem.CSDVersion & ")"
                Else
                    PlzResult = objItem.Caption
                End If
            Next

            If W7MPCL.DetectWindowsVersion.OSIs64bit() Then
                PlzResult = PlzResult & " 64bit"
            Else
                PlzResult = PlzResult & " 32bit"
            End If
        Catch ex As Exception

        End Try

        ' If WMI fails, the result is an empty string with no bitness suffix.
        Return PlzResult

    End Function

End Module

End Namespace
