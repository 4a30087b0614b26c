' Enumerates the WinINet URL cache and fills a ListView with one checked row for each matching
' entry, tagging each row with its raw source URL. PopulateCacheList first calls
' FindFirstUrlCacheEntry with no buffer to learn the size it needs, then allocates unmanaged
' memory and walks the entries with FindNextUrlCacheEntry, growing the buffer when an entry needs
' more room. The four Boolean flags choose one view mode. Each mode filters entries by URL prefix
' and fills different columns. Sdecode and DateTimeConvertEx format the column text, and the
' ListView stays frozen between BeginUpdate and EndUpdate for the whole walk.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports PrivacyProtector

Namespace CacheCleanup
Module CacheListPopulator
    Declare Function DeleteUrlCacheEntryA Lib "wininet" (ByVal lpszUrlName As String) As Long
    ''' <summary>
    ''' Closes the enumeration handle returned by FindFirstUrlCacheEntry; it is called once, after
    ''' the loop ends.
    ''' </summary>
    Private Declare Function FindCloseUrlCache Lib "wininet" (ByVal hEnumHandle As IntPtr) As Boolean


    ''' <summary>
    ''' 搜尋來源網站,哪一家搜尋引擎,搜尋關鍵字
    ''' </summary>
    Public Sub PopulateCacheList(ByVal LSEx As ListView, ByVal lsChSearch As Boolean, ByVal fileSearch As Boolean, ByVal otherSearch As Boolean, ByVal lsChVis As Boolean)
        ' Every exit path reaches an EndUpdate, including the early return on an empty cache and
        ' any swallowed exception, so the control is never left frozen.
        LSEx.BeginUpdate()

        Try
            Dim dwEntrySize As Integer = 0
            Dim buffersize As Integer = 0
            Dim cachefileinfo As IntPtr = IntPtr.Zero
            Dim hFile As IntPtr = IntPtr.Zero
            Dim succeeded As Boolean = False
            Dim strtolog() As String
            Dim logfileinfo As DeleteHistoryAPI.INTERNET_CACHE_ENTRY_INFOA

            'First we need to get the size of the cache file info
            'Check for First File
            hFile = DeleteHistoryAPI.FindFirstUrlCacheEntry(1, IntPtr.Zero, dwEntrySize)

            'If no entries and cache is empty
            If hFile.Equals(IntPtr.Zero) And 259 = Marshal.GetLastWin32Error Then
                ' The first call passes a null buffer, so a zero handle with this error code means
                ' there is nothing to list; on any other failure, dwEntrySize holds the size the
                ' first entry needs.
                LSEx.EndUpdate()
                Exit Sub
            End If
            'Now when we know the size, we should first create our buffer.
            buffersize = dwEntrySize
            'create buffer
            cachefileinfo = Marshal.AllocHGlobal(buffersize)
            'populate the cache struct
            hFile = DeleteHistoryAPI.FindFirstUrlCacheEntry(1, cachefileinfo, dwEntrySize)
            ' Five slots cover the widest mode: the file view fills indices 0 to 4.
            ReDim strtolog(4)
            'Because the cache may be very large, we might need to load another structure
            'To make things easy lets run the FindNext method to test
            LSEx.Items.Clear()
            ' Lets the form process pending messages after the clear, before the possibly long
            ' walk starts.
            System.Windows.Forms.Application.DoEvents()
            Do
                ' Copies only the fixed 80-byte header; its string pointers still point into the
                ' unmanaged buffer, so they must be read before the next FindNext call overwrites
                ' it.
                logfileinfo =
                CType(Marshal.PtrToStructure(cachefileinfo,
                GetType(DeleteHistoryAPI.INTERNET_CACHE_ENTRY_INFOA)),
                DeleteHistoryAPI.INTERNET_CACHE_ENTRY_INFOA)

                ' The size argument is in/out: on input it must be the buffer's current capacity,
                ' and a failed call writes back the size the next entry needs, so it is reset on
                ' every pass.
                dwEntrySize = buffersize
                ' Entries without a source URL add no row but still advance the enumeration.
                If Not IntPtr.Zero.Equals(logfileinfo.lpszSourceUrlName) Then
                    Try
                        Dim SOUURL As String = Marshal.PtrToStringAnsi(logfileinfo.lpszSourceUrlName)
                        ' Only the first true flag is used, in the order search, file, other,
                        ' visited search.
                        If lsChSearch = True Then
                            '搜尋紀錄
                            If SOUURL.StartsWith("#app") Then
                                ' Takes the text between the first and second '@'; a URL with no
                                ' '@' throws here, and the inner Catch drops only this entry while
                                ' the walk continues.
                                strtolog(0) = SOUURL.Split("@"c)(1)
                                ' A row is added only when WhatSearchEngine returns an empty
                                ' string for this text.
                                If WhatSearchEngine(strtolog(0)) = "" Then
                                    strtolog(0) = Sdecode(strtolog(0))
                                    strtolog(1) = DateTimeConvertEx(logfileinfo.LastAccessTime)
                                    strtolog(2) = logfileinfo.dwHitRate
                                    Dim searchfile As New ListViewItem(strtolog)
                                    searchfile.Tag = SOUURL
                                    searchfile.Checked = True
                                    Dim lvi As ListViewItem = LSEx.Items.Add(searchfile)
                                End If
                            End If
                        ElseIf fileSearch = True Then

                            '檔案、檔案資料夾紀錄
                            If SOUURL.StartsWith("#file") Then
                                ' Drops the first seven characters, which include the
                                ' five-character "#file" prefix.
                                strtolog(0) = SOUURL.Remove(0, 7)
                                strtolog(1) = DateTimeConvertEx(logfileinfo.LastAccessTime)
                                strtolog(2) = DateTimeConvertEx(logfileinfo.ExpireTime)
                                strtolog(3) = logfileinfo.dwHitRate
                                strtolog(4) = Marshal.PtrToStringAnsi(logfileinfo.lpszLocalFileName)
                                Dim searchfile As New ListViewItem(strtolog)
                                searchfile.Tag = SOUURL
                                searchfile.Checked = True
                                Dim lvi As ListViewItem = LSEx.Items.Add(searchfile)
                            End If
                        ElseIf otherSearch = True Then
                            ' Collects every URL that matches neither the "#app" prefix nor the
                            ' "#file" prefix.
                            If Not (SOUURL.StartsWith("#app") OrElse SOUURL.StartsWith("#file")) Then
                                strtolog(0) = SOUURL
                                strtolog(1) = DateTimeConvertEx(logfileinfo.LastAccessTime)
                                strtolog(2) = logfileinfo.dwHitRate
                                Dim searchfile As New ListViewItem(strtolog)
                                searchfile.Tag = SOUURL
                                searchfile.Checked = True
                                Dim lvi As ListViewItem = LSEx.Items.Add(searchfile)
                            End If
                        ElseIf lsChVis = True Then
                            If SOUURL.StartsWith("#app") Then
                                Dim NewSt As String = SOUURL.Split("@"c)(1)
                                Dim SearchRe As String = GetSearchEngineKeywords(NewSt)
                                ' The GetSearchEngineKeywords result is split on "q=": the piece
                                ' after the first "q=" becomes column 0 and the piece before it
                                ' becomes column 1; with no "q=", index 1 throws and the entry is
                                ' skipped.
                                strtolog(0) = Regex.Split(SearchRe, "q=")(1)
                                If strtolog(0) <> "" Then
                                    strtolog(1) = Regex.Split(SearchRe, "q=")(0)
                                    strtolog(2) = DateTimeConvertEx(logfileinfo.LastAccessTime)
                                    strtolog(3) = NewSt
                                    Dim searchfile As New ListViewItem(strtolog)
                                    searchfile.Tag = SOUURL
                                    searchfile.Checked = True
                                    Dim lvi As ListViewItem = LSEx.Items.Add(searchfile)
                                End If
                            End If
                        End If

                    Catch ex As Exception
                    End Try
                End If
                ' Reuses the same buffer; on success it now holds the next entry, which the top of
                ' the loop parses again.
                succeeded = DeleteHistoryAPI.FindNextUrlCacheEntry(hFile, cachefileinfo, dwEntrySize)
                'Check to see if we failed due to insufficient buffer
                'and reallocate before searching for the next entry.
                If Not succeeded And 259 = Marshal.GetLastWin32Error Then

                    ' This is the normal end of the walk, after the last entry.
                    Exit Do

                End If

                ' Failure with a larger requested size means the buffer is too small, so it grows
                ' to exactly that size and the call is retried; for example, a 512-byte buffer
                ' with an entry needing 700 becomes 700 bytes.
                If Not succeeded And dwEntrySize > buffersize Then

                    'The entry requires a larger buffer
                    buffersize = dwEntrySize
                    ' ReAllocHGlobal takes the new byte count as an IntPtr, so the count is
                    ' wrapped in one here.
                    Dim newptr As New IntPtr(buffersize)
                    cachefileinfo = Marshal.ReAllocHGlobal(cachefileinfo, newptr)
                    succeeded = DeleteHistoryAPI.FindNextUrlCacheEntry(hFile, cachefileinfo, dwEntrySize)
                End If
            Loop
            ' Frees the latest pointer, because ReAllocHGlobal may have moved the block.
            Marshal.FreeHGlobal(cachefileinfo)
            If Not hFile.Equals(IntPtr.Zero) Then FindCloseUrlCache(hFile)
        Catch ex As Exception
        End Try

        LSEx.EndUpdate()
    End Sub
    ''' <summary>
    ''' Repeatedly asks GetEncodingString for a substring and replaces every occurrence of it with
    ''' the ConvertEncodingToPlainString result, stopping when an empty string comes back.
    ''' </summary>
    Private Function Sdecode(ByVal chi As String) As String
        Dim TXTDe As String = ""
        Do
            Dim EncodingString As String = GetEncodingString(chi)
            If EncodingString = "" Then
                Exit Do
            Else
                TXTDe = ConvertEncodingToPlainString(EncodingString)
                chi = chi.Replace(EncodingString, TXTDe)
            End If
        Loop
        Sdecode = chi
    End Function
    ''' <summary>
    ''' Converts a FILETIME to local time; a FILETIME is a 64-bit count of 100-nanosecond ticks from
    ''' the epoch used below, split into two signed Int32 halves.
    ''' </summary>
    Private Function DateTimeConvertEx(ByVal lpFileTime As System.Runtime.InteropServices.ComTypes.FILETIME) As DateTime
        Try

            Dim dtTemp As DateTime
            Dim dblHigh As Double
            Dim dblHours As Double
            Dim dblLow As Double

            ' Reads the half as unsigned: a negative Int32 keeps its low 31 bits and gains 2^31,
            ' so -1 becomes 2147483647 + 2147483648 = 4294967295.
            If lpFileTime.dwLowDateTime < 0 Then
                dblLow = 2147483648.0 + (lpFileTime.dwLowDateTime And &H7FFFFFFF)
            Else
                dblLow = CDbl(lpFileTime.dwLowDateTime)
            End If
            If lpFileTime.dwHighDateTime < 0 Then
                dblHigh = 2147483648.0 + (lpFileTime.dwHighDateTime And &H7FFFFFFF)
            Else
                dblHigh = CDbl(lpFileTime.dwHighDateTime)
            End If

            'Adjust Low To Contain Value Of High In Proper Scale
            'This Adds 32 Bits Worth Of Value In The Low
            dblLow += (dblHigh * 2 ^ 32)

            'Convert To DateTime Scale from FileTime
            dblLow /= 10000000


            'Calculate the Hours, Minutes and Seconds
            'There Are 3600 Seconds In An Hour
            dblHours = CLng(dblLow / 3600)
            ' CLng rounds to the nearest whole number (halves go to even), so the remainder can be
            ' negative; for example, 5400 s gives 1.5 h, which rounds to 2, leaving -1800 s, and
            ' the next DateAdd subtracts it to reach 1 h 30 min.
            dblLow = dblLow - (dblHours * 3600)

            dtTemp = DateAdd("h", dblHours, "1/1/1601")
            dtTemp = DateAdd("s", dblLow, dtTemp)
            ' The tick count is UTC, so the kind is set before converting to the machine's local
            ' zone.
            Return DateTime.SpecifyKind(dtTemp, DateTimeKind.Utc).ToLocalTime()
        Catch ex As Exception
        End Try
        ' Any failure yields Nothing, which for a DateTime is its default value, the minimum.
        Return Nothing
    End Function

End Module
End Namespace
