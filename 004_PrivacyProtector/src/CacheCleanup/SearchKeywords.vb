Imports System.Text
Imports System.Text.RegularExpressions

Namespace CacheCleanup
''' <summary>
''' Recognises the search addresses of the common search engines and reads the words searched for;
''' decodes the %XX escapes of addresses.
''' </summary>
Module SearchKeywords
    ''' <summary>Each engine: its name, a part of its host name and the query field of the words.</summary>
    Private ReadOnly Engines(,) As String = {
        {"Google", "google.", "q"}, {"Bing", "bing.com", "q"}, {"Yahoo", "search.yahoo.", "p"},
        {"Baidu", "baidu.com", "wd"}, {"Ask", "ask.com", "q"}, {"DuckDuckGo", "duckduckgo.com", "q"}}

    ''' <summary>The name of the search engine whose search address this is, or "".</summary>
    Public Function WhatSearchEngine(ByVal url As String) As String
        Dim index As Integer = EngineOf(url)
        Return If(index < 0, "", Engines(index, 0))
    End Function

    ''' <summary>The engine's name and the words searched for, as "Google" & "q=" & "words"; "" when the address is no search.</summary>
    Public Function GetSearchEngineKeywords(ByVal url As String) As String
        Dim index As Integer = EngineOf(url)
        If index < 0 Then Return ""
        Dim words As String = QueryValue(url, Engines(index, 2)).Replace("+", " ")
        words = Regex.Replace(words, "(%[0-9A-Fa-f]{2})+", Function(m) ConvertEncodingToPlainString(m.Value))
        Return Engines(index, 0) & "q=" & words
    End Function

    ''' <summary>The first run of %XX escapes in the text, or "" when there is none.</summary>
    Public Function GetEncodingString(ByVal text As String) As String
        Return Regex.Match(text, "(%[0-9A-Fa-f]{2})+").Value
    End Function

    ''' <summary>The text that a run of %XX escapes stands for, read as UTF-8.</summary>
    Public Function ConvertEncodingToPlainString(ByVal encoded As String) As String
        Dim bytes(encoded.Length \ 3 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = Convert.ToByte(encoded.Substring(i * 3 + 1, 2), 16)
        Next
        Return Encoding.UTF8.GetString(bytes)
    End Function

    Private Function EngineOf(ByVal url As String) As Integer
        Dim address As Uri = Nothing
        If Not Uri.TryCreate(url, UriKind.Absolute, address) AndAlso Not Uri.TryCreate("http://" & url, UriKind.Absolute, address) Then Return -1
        For i As Integer = 0 To Engines.GetUpperBound(0)
            If address.Host.ToLowerInvariant().Contains(Engines(i, 1)) AndAlso QueryValue(url, Engines(i, 2)) IsNot Nothing Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The raw value of a field of the address's query, or Nothing when it has none.</summary>
    Private Function QueryValue(ByVal url As String, ByVal field As String) As String
        Dim start As Integer = url.IndexOf("?"c)
        If start < 0 Then Return Nothing
        For Each pair As String In url.Substring(start + 1).Split("&"c, "#"c)
            If pair.StartsWith(field & "=") Then Return pair.Substring(field.Length + 1)
        Next
        Return Nothing
    End Function
End Module
End Namespace
