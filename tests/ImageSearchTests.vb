''' <summary>
''' ImageMatcher's template search and PixelGrid's pixel reading.
''' </summary>
Public Class ImageSearchTests

    ''' <summary>
    ''' A dark source with a 3 by 2 coloured patch whose top-left pixel is at (x, y).
    ''' </summary>
    Private Shared Function MakeSource(ByVal x As Integer, ByVal y As Integer) As Bitmap
        Dim source As New Bitmap(21, 11)
        Using g As Graphics = Graphics.FromImage(source)
            g.Clear(Color.FromArgb(10, 10, 10))
        End Using
        Dim template As Bitmap = MakeTemplate(0)
        For row As Integer = 0 To 1
            For column As Integer = 0 To 2
                source.SetPixel(x + column, y + row, template.GetPixel(column, row))
            Next
        Next
        Return source
    End Function

    ''' <summary>
    ''' Six distinct colours, each channel raised by shift.
    ''' </summary>
    Private Shared Function MakeTemplate(ByVal shift As Integer) As Bitmap
        Dim template As New Bitmap(3, 2)
        For row As Integer = 0 To 1
            For column As Integer = 0 To 2
                template.SetPixel(column, row, Color.FromArgb(100 + column * 40 + shift, 60 + row * 90 + shift, 200 - column * 30 + shift))
            Next
        Next
        Return template
    End Function

    <Fact>
    Public Sub FindsTheTemplateWithinToleranceAndRegion()
        Dim matcher As New ImageMatcher
        Assert.True(matcher.MatchImages(MakeSource(7, 3), MakeTemplate(0), 0))
        Assert.Equal(7, matcher.GetFoundX())
        Assert.Equal(3, matcher.GetFoundY())

        ' Every channel five off: found at tolerance 5, not at 4.
        Assert.False(matcher.MatchTemplateWithTolerance(MakeTemplate(5), 4))
        Assert.Equal(-1, matcher.GetFoundX())
        Assert.True(matcher.MatchTemplateWithTolerance(MakeTemplate(5), 5))

        ' A region that holds the whole patch finds it; one that cuts it off does not.
        Assert.True(matcher.MatchTemplateInRegion(MakeTemplate(0), 0, New Rectangle(5, 2, 6, 4)))
        Assert.False(matcher.MatchTemplateInRegion(MakeTemplate(0), 0, New Rectangle(5, 2, 4, 4)))
        Assert.False(matcher.MatchTemplateInRegion(MakeTemplate(0), 0, New Rectangle(0, 4, 21, 7)))
    End Sub

    <Fact>
    Public Sub FindsTheTemplateAtTheImageEdges()
        Dim matcher As New ImageMatcher
        Assert.True(matcher.MatchImages(MakeSource(18, 9), MakeTemplate(0), 0))
        Assert.Equal(New Point(18, 9), New Point(matcher.GetFoundX(), matcher.GetFoundY()))
        Assert.True(matcher.MatchImages(MakeSource(0, 0), MakeTemplate(0), 0))
        Assert.Equal(New Point(0, 0), New Point(matcher.GetFoundX(), matcher.GetFoundY()))
    End Sub

    <Fact>
    Public Sub TemplateLargerThanTheSourceIsNotFound()
        Dim matcher As New ImageMatcher
        Assert.False(matcher.MatchImages(MakeTemplate(0), MakeSource(0, 0), 0))
        Assert.False(matcher.GetFound())
        Assert.Equal(-1, matcher.GetFoundY())
    End Sub

    <Fact>
    Public Sub PixelGridReadsEveryPixel()
        Dim source As Bitmap = MakeSource(4, 6)
        Dim grid As New PixelGrid(source)
        Assert.Equal(21, grid.GetWidth())
        Assert.Equal(11, grid.GetHeight())
        For y As Integer = 0 To 10
            For x As Integer = 0 To 20
                Assert.Equal(source.GetPixel(x, y).ToArgb(), grid.GetPixel(x, y).ToArgb())
            Next
        Next
    End Sub

End Class
