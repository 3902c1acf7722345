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

    <Fact>
    Public Sub ExtractBetweenHandlesMissingAndEmptyMarkers()
        ' No start marker, or too few of them, gives empty text, however far the count goes.
        Assert.Equal(String.Empty, StringUtil.ExtractBetween("a[x]", "{", "]", 1))
        Assert.Equal(String.Empty, StringUtil.ExtractBetween("a[x]", "[", "]", 2))
        Assert.Equal(String.Empty, StringUtil.ExtractBetween("a[x]", "[", "]", 3))
        ' A missing end marker, or an empty one, runs to the end; an empty start begins at 0.
        Assert.Equal("x|y", StringUtil.ExtractBetween("a[x|y", "[", "]", 1))
        Assert.Equal("x]", StringUtil.ExtractBetween("a[x]", "[", String.Empty, 1))
        Assert.Equal("name", StringUtil.ExtractBetween("name|3|4", String.Empty, "|", 1))
    End Sub

    <Fact>
    Public Sub CountOccurrencesFindsNone()
        Assert.Equal(0, StringUtil.CountOccurrences("abc", "x"))
    End Sub

    <Fact>
    Public Sub InsertSeparatorEveryLeavesNoTrailingSeparator()
        Assert.Equal("abcd-efgh", StringUtil.InsertSeparatorEvery("abcdefgh", 4, "-"))
        Assert.Equal("abc", StringUtil.InsertSeparatorEvery("abc", 4, "-"))
        Assert.Equal(String.Empty, StringUtil.InsertSeparatorEvery(String.Empty, 4, "-"))
    End Sub

End Class
