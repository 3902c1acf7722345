''' <summary>
''' ScrollingTextBox and its ItemScrollBar: the bar follows the content, the wheel scrolls by
''' 13-pixel lines, the caret is kept in view and the height snaps to whole lines.
''' </summary>
Public Class ScrollingTextBoxTests

    ''' <summary>
    ''' Turns the wheel over the box as a user's mouse would.
    ''' </summary>
    Private Class WheelBox
        Inherits ScrollingTextBox
        Public Sub Wheel(ByVal delta As Integer)
            Me.OnMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 10, 10, delta))
        End Sub
    End Class

    Private Shared Sub Settle()
        For pass As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' A 100-pixel box holding 40 lines, shown in host.
    ''' </summary>
    Private Shared Function ShowLongText(ByVal host As Form) As WheelBox
        Dim box As New WheelBox With {.Size = New Size(178, 100)}
        host.Controls.Add(box)
        host.Show()
        box.SetText(String.Join(vbLf, Enumerable.Range(1, 40).Select(Function(n) "Line " & n)))
        Settle()
        Return box
    End Function

    <Fact>
    Public Sub ScrollsLongTextByLinesAndKeepsTheCaretInView()
        Using host As New Form With {.ClientSize = New Size(300, 300)}
            Dim box As WheelBox = ShowLongText(host)

            ' 100 snaps to 7 lines of 13 plus 12 pixels of padding.
            Assert.Equal(103, box.Height)
            Assert.Equal(box.Panel1.Height, box.SB.ViewportSize)
            Assert.Equal(40 * 13, box.RTB.Height)
            Assert.Equal(box.RTB.Height, box.SB.ThumbSize)

            box.SB.Value = 0
            box.Wheel(-120)
            Assert.Equal(13, box.SB.Value)
            Assert.Equal(-13, box.RTB.Top)
            box.Wheel(-120)
            box.Wheel(120)
            Assert.Equal(13, box.SB.Value)

            ' Moving the caret to the end scrolls it into view, and back to the start returns.
            box.RTB.Select(box.RTB.TextLength, 0)
            Settle()
            Assert.Equal(40 * 13 - box.Panel1.Height, box.SB.Value)
            box.RTB.Select(0, 0)
            Settle()
            Assert.Equal(0, box.SB.Value)
            Assert.Equal(0, box.RTB.Top)
        End Using
    End Sub

    <Fact>
    Public Sub WrappedTextAndANewHeightReachTheBar()
        Using host As New Form With {.ClientSize = New Size(300, 300)}
            Dim box As New ScrollingTextBox With {.Size = New Size(160, 100)}
            box.SetText("The quick brown fox jumps over the lazy dog and keeps running along the river bank until the evening comes and the light fades away")
            host.Controls.Add(box)
            host.Show()
            Settle()
            ' Set before the box was shown, the paragraph is wrapped and measured once shown.
            Dim lines As Integer = box.RTB.GetLineFromCharIndex(box.RTB.TextLength) + 1
            Assert.True(lines > 3, "the paragraph wraps")
            Assert.Equal(lines * 13, box.SB.ThumbSize)

            ' Shrunk, the bar gets the new view, and the caret at the end shows the last line.
            box.Height = 64
            Settle()
            Assert.Equal(box.Panel1.Height, box.SB.ViewportSize)
            box.RTB.Select(box.RTB.TextLength, 0)
            Settle()
            Assert.Equal(lines * 13 - box.Panel1.Height, box.SB.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ValueStaysWithinTheContentAndFollowsItsShrinking()
        Using host As New Form With {.ClientSize = New Size(300, 300)}
            Dim box As WheelBox = ShowLongText(host)

            box.SB.Value = 100000
            Assert.Equal(box.SB.ThumbSize - box.SB.ViewportSize, box.SB.Value)
            box.SB.Value = -5
            Assert.Equal(0, box.SB.Value)
            box.Wheel(120)
            Assert.Equal(0, box.SB.Value)

            ' Content that fits brings the text back to the top.
            box.SB.Value = 26
            box.SetText("Short")
            Settle()
            Assert.Equal(0, box.SB.Value)
            Assert.Equal(0, box.RTB.Top)
        End Using
    End Sub

    <Fact>
    Public Sub DraggingTheThumbMovesTheView()
        Using host As New Form With {.ClientSize = New Size(300, 300)}
            Dim box As WheelBox = ShowLongText(host)
            box.SB.Value = 0

            ' Press on the thumb at the top and drag it to the bottom of the track.
            Dim bar As ItemScrollBar = box.SB
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            GetType(Control).GetMethod("OnMouseDown", flags).Invoke(bar, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
            GetType(Control).GetMethod("OnMouseMove", flags).Invoke(bar, New Object() {New MouseEventArgs(MouseButtons.Left, 0, 2, bar.Height, 0)})
            GetType(Control).GetMethod("OnMouseUp", flags).Invoke(bar, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 2, bar.Height, 0)})

            Assert.Equal(bar.ThumbSize - bar.ViewportSize, bar.Value)
            Assert.Equal(-bar.Value, box.RTB.Top)
        End Using
    End Sub

End Class
