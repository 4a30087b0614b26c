Imports CacheCleanup

''' <summary>The rules the keyword and history views rest on: search engines, keywords and %XX decoding.</summary>
Public Class SearchKeywordsTests
    <Fact>
    Public Sub SearchAddresses_GiveTheEngineAndTheDecodedWords()
        Assert.Equal("Google", WhatSearchEngine("http://www.google.com/search?hl=en&q=red+shoes"))
        Assert.Equal("Googleq=red shoes", GetSearchEngineKeywords("http://www.google.com/search?hl=en&q=red+shoes"))
        Assert.Equal("Baiduq=中文", GetSearchEngineKeywords("www.baidu.com/s?wd=%E4%B8%AD%E6%96%87"))
        Assert.Equal("Yahooq=a&b", GetSearchEngineKeywords("https://search.yahoo.com/search?p=a%26b"))
    End Sub

    <Fact>
    Public Sub OtherAddresses_AreNoSearch()
        Assert.Equal("", WhatSearchEngine("http://www.google.com/maps"))
        Assert.Equal("", WhatSearchEngine("http://www.example.com/?q=shoes"))
        Assert.Equal("", GetSearchEngineKeywords("not an address"))
    End Sub

    <Fact>
    Public Sub EncodedRuns_AreFoundOneAtATime_AndDecodedAsUtf8()
        Assert.Equal("%E4%B8%AD", GetEncodingString("a%E4%B8%ADb%20c"))
        Assert.Equal("", GetEncodingString("plain%2"))
        Assert.Equal("中", ConvertEncodingToPlainString("%E4%B8%AD"))
        Assert.Equal("a中b c", CallPrivate(GetType(CacheListPopulator), "Sdecode", "a%E4%B8%ADb%20c"))
        ' An escape that is no UTF-8 still shrinks to one character, so decoding always ends.
        Assert.Equal("x" & ChrW(&HFFFD), CallPrivate(GetType(CacheListPopulator), "Sdecode", "x%FF"))
    End Sub
End Class
