''' <summary>
''' Sparkline's three drawing paths, read from the screen where a shown form holds the graph.
''' </summary>
Public Class SparklineTests

    Private Shared ReadOnly Guide As Color = Color.FromArgb(71, 71, 71)
    Private Shared ReadOnly Back As Color = Color.FromArgb(25, 25, 25)

    Private Shared Function Draw(ByVal values As Single()) As Bitmap
        Using host As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(20, 20, 200, 100)}
            Dim graph As New Sparkline With {.Size = New Size(200, 100)}
            host.Controls.Add(graph)
            host.Show()
            graph.BackColor = Back
            graph.SetLineColor(Color.FromArgb(140, 140, 140))
            graph.SetLabelColor(Guide)
            graph.SetValues(values)
            For pass As Integer = 1 To 10
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            Dim screen As New Bitmap(200, 100)
            Using copy As Graphics = Graphics.FromImage(screen)
                copy.CopyFromScreen(graph.PointToScreen(Point.Empty), Point.Empty, screen.Size)
            End Using
            Return screen
        End Using
    End Function

    ''' <summary>
    ''' Pixels in area that are neither background nor guide line: the drawn line, dots and labels.
    ''' </summary>
    Private Shared Function Ink(ByVal picture As Bitmap, ByVal area As Rectangle) As Integer
        Dim found As Integer = 0
        For y As Integer = area.Top To area.Bottom - 1
            For x As Integer = area.Left To area.Right - 1
                Dim colour As Integer = picture.GetPixel(x, y).ToArgb()
                If colour <> Back.ToArgb() And colour <> Guide.ToArgb() Then found += 1
            Next
        Next
        Return found
    End Function

    <Fact>
    Public Sub DrawsNoOneEqualAndVaryingValues()
        ' No values: only the two guide lines over the background.
        Dim empty As Bitmap = Draw(New Single() {})
        Assert.Equal(Guide.ToArgb(), empty.GetPixel(100, 3).ToArgb())
        Assert.Equal(Guide.ToArgb(), empty.GetPixel(100, 96).ToArgb())
        Assert.Equal(0, Ink(empty, New Rectangle(0, 0, 200, 100)))

        ' One value: its label pill at the left, at mid-height, and nothing further right.
        Dim one As Bitmap = Draw(New Single() {5})
        Assert.True(Ink(one, New Rectangle(0, 44, 25, 12)) > 20)
        Assert.Equal(0, Ink(one, New Rectangle(40, 0, 160, 100)))

        ' Equal values: a flat line at mid-height joining both labels.
        Dim flat As Bitmap = Draw(New Single() {3, 3, 3})
        Assert.True(Ink(flat, New Rectangle(60, 48, 80, 4)) >= 80)
        Assert.Equal(0, Ink(flat, New Rectangle(40, 5, 120, 40)))
        Assert.True(Ink(flat, New Rectangle(175, 44, 25, 12)) > 20)

        ' Rising values: the line climbs from the bottom left to the top right.
        Dim rising As Bitmap = Draw(New Single() {10, 30})
        Assert.True(Ink(rising, New Rectangle(40, 60, 40, 30)) > 0)
        Assert.True(Ink(rising, New Rectangle(120, 10, 40, 30)) > 0)
        Assert.Equal(0, Ink(rising, New Rectangle(120, 60, 40, 30)))
        Assert.Equal(0, Ink(rising, New Rectangle(40, 10, 40, 30)))
    End Sub

End Class
