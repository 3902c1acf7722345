''' <summary>
''' frmTooltip.Prepare: the form's size follows its text, and the arrow is cut on the chosen side.
''' </summary>
Public Class TooltipTests

    Private Shared Function PrepareTooltip(ByVal text As String, ByVal flipToLeft As Boolean) As frmTooltip
        Dim tooltip As New frmTooltip With {.TooltipTitle = "Title", .TooltipText = text, .TooltipWidth = 200}
        tooltip.Prepare(flipToLeft)
        Return tooltip
    End Function

    <Fact>
    Public Sub PrepareSizesToTheTextAndShapesTheArrow()
        Using shortTip As frmTooltip = PrepareTooltip("One line", False), longTip As frmTooltip = PrepareTooltip(String.Join(" ", Enumerable.Repeat("many words", 30)), False)
            Assert.Equal(200, shortTip.Width)
            Assert.InRange(shortTip.Height, 39 + 13 + 5, 39 + 13 + 30)
            Assert.True(longTip.Height > shortTip.Height + 30)

            ' Arrow on the left: its point at x 0 on the middle row, the strip cut above it.
            Dim middle As Integer = CInt(Int((shortTip.Height - 11) / 2)) + 5
            Using g As Graphics = shortTip.CreateGraphics()
                Assert.True(shortTip.Region.IsVisible(0, middle, g))
                Assert.False(shortTip.Region.IsVisible(0, 2, g))
                Assert.False(shortTip.Region.IsVisible(3, middle - 4, g))
                Assert.True(shortTip.Region.IsVisible(shortTip.Width - 1, middle, g))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FlippedTooltipHasItsArrowOnTheRight()
        Using tip As frmTooltip = PrepareTooltip("One line", True)
            Dim middle As Integer = CInt(Int((tip.Height - 11) / 2)) + 5
            Using g As Graphics = tip.CreateGraphics()
                Assert.True(tip.Region.IsVisible(tip.Width - 1, middle, g))
                Assert.False(tip.Region.IsVisible(tip.Width - 1, 2, g))
                Assert.True(tip.Region.IsVisible(0, middle, g))
                ' The body's corners are cut just inside the arrow strip.
                Assert.False(tip.Region.IsVisible(tip.Width - 7, 0, g))
            End Using
        End Using
    End Sub

End Class
