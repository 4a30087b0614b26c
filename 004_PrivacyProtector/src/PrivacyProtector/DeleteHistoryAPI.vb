' Declares the WinINet functions for enumerating and deleting URL cache entries and cache groups,
' along with the entry record they fill. Each import sets SetLastError, so callers can read the
' failure code with Marshal.GetLastWin32Error, as the enumeration loop does to detect the end of
' the cache. The entry functions are bound explicitly to the ANSI exports, which matches the ANSI
' record whose string pointers are read with PtrToStringAnsi.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Namespace PrivacyProtector
Public Class DeleteHistoryAPI
    <DllImport("wininet.dll", SetLastError:=True, CharSet:=CharSet.Auto, _
    CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function FindFirstUrlCacheGroup(ByVal dwFlags As Integer, _
        ByVal dwFilter As Integer, _
        ByVal lpSearchCondition As IntPtr, _
        ByVal dwSearchCondition As Integer, _
        ByRef lpGroupId As Int64, _
        ByVal lpReserved As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Advances a group enumeration handle, writing the next group id through lpGroupId.
    ''' </summary>
    <DllImport("wininet.dll", SetLastError:=True, CharSet:=CharSet.Auto, _
        CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function _
    FindNextUrlCacheGroup(ByVal hFind As IntPtr, _
        ByRef lpGroupId As Int64, ByVal lpReserved As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Deletes a cache group by the 64-bit id that the group enumeration returns.
    ''' </summary>
    <DllImport("wininet.dll", SetLastError:=True, CharSet:=CharSet.Auto, _
        CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function DeleteUrlCacheGroup(ByVal GroupId As Int64, _
        ByVal dwFlags As Integer, _
        ByVal lpReserved As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The pattern is marshalled as an ANSI string; the size argument is in/out, so a call with a
    ''' null buffer fails and writes back the byte count the first entry needs.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="FindFirstUrlCacheEntryA", SetLastError:=True, CharSet:=CharSet.Auto, _
     CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function _
    FindFirstUrlCacheEntry(<MarshalAs(UnmanagedType.LPStr)> ByVal _
    lpszUrlSearchPattern As String, _
        ByVal lpFirstCacheEntryInfo As IntPtr, _
        ByRef lpdwFirstCacheEntryInfoBufferSize As Integer) As IntPtr
    End Function


    ''' <summary>
    ''' Uses the same in/out size contract as the first call; it returns False at the end of the
    ''' cache or when the buffer is too small.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="FindNextUrlCacheEntryA", SetLastError:=True, CharSet:=CharSet.Auto, _
    CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function FindNextUrlCacheEntry(ByVal hFind As IntPtr, _
         ByVal lpNextCacheEntryInfo As IntPtr, _
         ByRef lpdwNextCacheEntryInfoBufferSize As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Takes the URL as a raw pointer, so the caller must pass an unmanaged ANSI string, such as an
    ''' entry's lpszSourceUrlName.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="DeleteUrlCacheEntryA", CharSet:=CharSet.Auto, SetLastError:=True, _
        CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function DeleteUrlCacheEntry(ByVal lpszUrlName As _
        IntPtr) As Int32
    End Function

    ''' <summary>
    ''' The offsets assume 4-byte pointers, so this layout matches the native record only in a
    ''' 32-bit process; the size of 80 covers just the fixed header, while the buffer the API fills
    ''' also holds the strings the pointers reference.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, size:=80)> _
      Structure INTERNET_CACHE_ENTRY_INFOA
        <FieldOffset(0)> Public dwStructSize As Int32
        ''' <summary>
        ''' Points into the same unmanaged buffer as the record, so it stays valid only until that
        ''' buffer is refilled or freed.
        ''' </summary>
        <FieldOffset(4)> Public lpszSourceUrlName As IntPtr
        <FieldOffset(8)> Public lpszLocalFileName As IntPtr
        <FieldOffset(12)> Public CacheEntryType As Int32
        <FieldOffset(16)> Public dwUseCount As Int32
        <FieldOffset(20)> Public dwHitRate As Int32
        <FieldOffset(24)> Public dwSizeLow As Int32
        <FieldOffset(28)> Public dwSizeHigh As Int32
        ''' <summary>
        ''' Each FILETIME is two Int32 halves, or eight bytes, so the four timestamps occupy offsets
        ''' 32 to 63.
        ''' </summary>
        <FieldOffset(32)> Public LastModifiedTime As System.Runtime.InteropServices.ComTypes.FILETIME
        <FieldOffset(40)> Public ExpireTime As System.Runtime.InteropServices.ComTypes.FILETIME
        <FieldOffset(48)> Public LastAccessTime As System.Runtime.InteropServices.ComTypes.FILETIME
        <FieldOffset(56)> Public LastSyncTime As System.Runtime.InteropServices.ComTypes.FILETIME
        <FieldOffset(64)> Public lpHeaderInfo As IntPtr
        <FieldOffset(68)> Public dwHeaderInfoSize As Int32
        <FieldOffset(72)> Public lpszFileExtension As IntPtr

        ''' <summary>
        ''' Both fields share offset 76 as a union, so either name reads the same four bytes.
        ''' </summary>
        <FieldOffset(76)> Public dwReserved As Int32
        <FieldOffset(76)> Public dwExemptDelta As Int32
    End Structure

End Class
End Namespace
