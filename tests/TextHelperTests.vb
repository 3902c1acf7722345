''' <summary>
''' StringUtil's marker search, counting and grouping.
''' </summary>
Public Class TextHelperTests

    <Fact>
    Public Sub TextHelpersExtractCountAndGroup()
        Assert.Equal("y", StringUtil.ExtractBetween("a[x]b[y]", "[", "]", 2))
        Assert.Equal(2, StringUtil.CountOccurrences("aaa", "aa"))
        Assert.Equal("abcd-efgh-ij", StringUtil.InsertSeparatorEvery("abcdefghij", 4, "-"))
    End Sub

End Class
