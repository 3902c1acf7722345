Imports System.Drawing.Text

Partial Public NotInheritable Class CustomTitleForm

    ''' <summary>
    ''' Pairs a legend label with the point where its legend tag is drawn. Paint finds an
    ''' entry by comparing Label with the hovered cell's text.
    ''' </summary>
    Public Structure LabeledPoint
        Dim Label As String
        Dim Location As System.Drawing.Point
    End Structure

#Region "Private Variables"

    ''' <summary>
    ''' Client-space area treated as the title bar. WndProc reports it as caption so dragging it
    ''' moves the window, and ignores double-clicks inside it.
    ''' </summary>
    Private mouseRect As Rectangle
    ''' <summary>
    ''' cellCodes and cellLocations share one indexing: index 0 in either dimension holds
    ''' header entries and cells start at 1, so hover indices are used plus one.
    ''' </summary>
    Private cellCodes(,) As String
    Private cellLocations(,) As Point
    Private legendTags() As LabeledPoint
    Private backgroundBitmap As Bitmap
    Private xOver As Integer
    Private yOver As Integer
    ''' <summary>
    ''' Dealer-card column hit-test areas, of which the mouse handler scans the first 10, while the
    ''' player-hand row array below is scanned for 35. Both arrays must be at least that long.
    ''' </summary>
    Private columnHitAreas() As Rectangle
    Private rowHitAreas() As Rectangle
    ''' <summary>
    ''' Hovered row and column, where -1 means none. A cell is highlighted only when both are 0 or
    ''' more.
    ''' </summary>
    Private cYOver As Integer
    Private cXOver As Integer
    Private sfFormat As StringFormat
    Private fFont As Font
    Private sbHighLight As SolidBrush
    Private sbHighlightFont As SolidBrush

#End Region

#Region "Chart Functions"

    ''' <summary>
    ''' Builds the chart for table: one 19 by 11 tag per cell on a 30 by 13 pixel grid, with the
    ''' dealer-card headers on top, the player-hand labels on the left and the legend, one tag per
    ''' cell code, under the grid.
    ''' </summary>
    Public Sub New(ByVal table As LookupTable)
        InitializeComponent()

        cellCodes = table.Cells
        Dim lastRow As Integer = cellCodes.GetUpperBound(0)
        Dim lastColumn As Integer = cellCodes.GetUpperBound(1)
        ReDim cellLocations(lastRow, lastColumn)
        For x As Integer = 0 To lastRow
            For y As Integer = 0 To lastColumn
                cellLocations(x, y) = New Point(30 + y * 30, 36 + x * 13)
            Next
        Next

        ' Hit areas fill the grid without gaps: one full-height strip per dealer-card column and
        ' one full-width strip per player-hand row.
        Dim gridLeft As Integer = cellLocations(1, 1).X - 5, gridTop As Integer = cellLocations(1, 1).Y - 1
        ReDim columnHitAreas(lastColumn - 1)
        For y As Integer = 1 To lastColumn
            columnHitAreas(y - 1) = New Rectangle(cellLocations(1, y).X - 5, gridTop, 30, lastRow * 13)
        Next
        ReDim rowHitAreas(lastRow - 1)
        For x As Integer = 1 To lastRow
            rowHitAreas(x - 1) = New Rectangle(gridLeft, cellLocations(x, 1).Y - 1, lastColumn * 30, 13)
        Next

        Dim codes As New List(Of String)
        For x As Integer = 1 To lastRow
            For y As Integer = 1 To lastColumn
                If Not codes.Contains(cellCodes(x, y)) Then codes.Add(cellCodes(x, y))
            Next
        Next
        ReDim legendTags(codes.Count - 1)
        For index As Integer = 0 To codes.Count - 1
            legendTags(index).Label = codes(index)
            legendTags(index).Location = New Point(30 + index * 30, 36 + (lastRow + 2) * 13)
        Next

        sfFormat = New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        fFont = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Regular, GraphicsUnit.Pixel)
        mouseRect = New Rectangle(0, 0, Me.Width, 30)
        cXOver = -1
        cYOver = -1
        CreateTheRegion()

        backgroundBitmap = New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(backgroundBitmap)
        g.Clear(Me.BackColor)
        For x As Integer = 0 To lastRow
            For y As Integer = 0 To lastColumn
                If x > 0 Or y > 0 Then DrawStringCustom(g, cellLocations(x, y), cellCodes(x, y), ButtonState.Normal)
            Next
        Next
        For index As Integer = 0 To legendTags.GetUpperBound(0)
            DrawStringCustom(g, legendTags(index).Location, legendTags(index).Label, ButtonState.Normal)
        Next
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same stepped corner cut as the popup frame, but with no hole, so the whole rectangle stays
    ''' part of the window.
    ''' </summary>
    Private Sub CreateTheRegion()

        Dim myRegion As New Region(New Rectangle(0, 0, Me.Width, Me.Height))

        '==== TOP ====
        myRegion.Exclude(New Rectangle(0, 0, 5, 1))
        myRegion.Exclude(New Rectangle(0, 1, 3, 1))
        myRegion.Exclude(New Rectangle(0, 2, 2, 1))
        myRegion.Exclude(New Rectangle(0, 3, 1, 2))

        myRegion.Exclude(New Rectangle(Me.Width - 5, 0, 5, 1))         'Top-Right Corner
        myRegion.Exclude(New Rectangle(Me.Width - 3, 1, 3, 1))
        myRegion.Exclude(New Rectangle(Me.Width - 2, 2, 2, 1))
        myRegion.Exclude(New Rectangle(Me.Width - 1, 3, 1, 2))

        '==== BOTTOM ====
        myRegion.Exclude(New Rectangle(0, Me.Height - 5, 1, 2))          'Bottom-Left Corner
        myRegion.Exclude(New Rectangle(0, Me.Height - 3, 2, 1))
        myRegion.Exclude(New Rectangle(0, Me.Height - 2, 3, 1))
        myRegion.Exclude(New Rectangle(0, Me.Height - 1, 5, 1))

        myRegion.Exclude(New Rectangle(Me.Width - 1, Me.Height - 5, 1, 2))   'Bottom-Right Corner
        myRegion.Exclude(New Rectangle(Me.Width - 2, Me.Height - 3, 2, 1))
        myRegion.Exclude(New Rectangle(Me.Width - 3, Me.Height - 2, 3, 1))
        myRegion.Exclude(New Rectangle(Me.Width - 5, Me.Height - 1, 5, 1))

        Me.Region = myRegion
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        'Ignore double-clicks on the title area
        If (m.Msg = &HA3) Then
            ' &HA3 is a double-click in the non-client area. Returning without calling the base
            ' skips its default action when the click falls inside mouseRect. LParam packs the
            ' screen position with x in the low word and y in the high word.
            Dim mousePosition As Point = Me.PointToClient(New Point(m.LParam.ToInt32()))
            If Me.mouseRect.Contains(mousePosition) Then
                Return
            End If
        End If

        'Let the title area drag the form around
        If m.Msg = &H84 Then
            ' &H84 is the hit-test message. The answer is 2 (caption) inside mouseRect so a drag
            ' moves the window, and 1 (client) everywhere else. The base handler never sees this
            ' message.
            Dim mousePosition As New System.Drawing.Point(m.LParam.ToInt32())
            'translate the mouse position from screen coordinates to form-relative coordinates
            mousePosition = Me.PointToClient(mousePosition)
            If Me.mouseRect.Contains(mousePosition) Then
                m.Result = CType(2, IntPtr)
            Else
                m.Result = CType(1, IntPtr)
            End If
        Else
            MyBase.WndProc(m)
        End If

    End Sub

    Private Sub PaintChart(ByVal s As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim g As Graphics = e.Graphics
        g.DrawImageUnscaled(backgroundBitmap, New Point(0, 0))
        If Not cYOver = -1 And Not cXOver = -1 Then
            ' Example: cursor in row area 3 and column area 7 gives cell (8,4), with row header
            ' (0,4) and column header (8,0). Badges are drawn 10 pixels up-left of their points,
            ' and the cell image 15 pixels.
            g.DrawImageUnscaled(ImageResources.GetColumnHeaderHighlight(), cellLocations(0, cYOver + 1) - New Size(10, 10))
            g.DrawImageUnscaled(ImageResources.GetRowLabelHighlight(), cellLocations(cXOver + 1, 0) - New Size(10, 10))
            g.DrawImageUnscaled(ImageResources.GetCellHighlight(), cellLocations(cXOver + 1, cYOver + 1) - New Size(15, 15))

            DrawStringCustom(g, cellLocations(cXOver + 1, cYOver + 1), cellCodes(cXOver + 1, cYOver + 1), ButtonState.Selected)

            ' Only the first legend tag whose label matches the hovered cell's text is
            ' highlighted as well.
            For x As Integer = 0 To UBound(legendTags)

                If legendTags(x).Label = cellCodes(cXOver + 1, cYOver + 1) Then

                    g.DrawImageUnscaled(ImageResources.GetLegendHighlight(), legendTags(x).Location - New Size(10, 10))
                    DrawStringCustom(g, legendTags(x).Location, legendTags(x).Label, ButtonState.Selected)

                    Exit For
                End If
            Next

        End If

    End Sub

    Private Sub HighlightHoveredCell(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        Dim oldX As Integer = cXOver, oldY As Integer = cYOver

        ' Each miss sets -1 until a hit exits the loop, so the index ends at the hit or at -1.
        For x As Integer = 0 To 9
            If columnHitAreas(x).Contains(e.Location) Then
                cYOver = x
                Exit For
            Else
                cYOver = -1
            End If
        Next

        For x As Integer = 0 To 34
            If rowHitAreas(x).Contains(e.Location) Then
                cXOver = x
                Exit For
            Else
                cXOver = -1
            End If
        Next

        ' Repaints only when the hovered cell changes, not on every mouse move.
        If Not cXOver = oldX Or Not cYOver = oldY Then
            Me.Invalidate()
        End If
    End Sub

    Private Sub ClearHoveredCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        ' Resets only when both indices were set. A half-set pair is left as it is, and Paint
        ' ignores it anyway.
        If Not cYOver = -1 And Not cXOver = -1 Then
            cXOver = -1
            cYOver = -1
            Me.Invalidate()
        End If
    End Sub

    Private Function GetTagColor(ByVal Word As String, ByVal Level As ButtonState) As Color

        Dim cColor As Color

        ' A word that matches no case leaves cColor as the default Color, so it is drawn as
        ' transparent black at the chosen alpha.
        Select Case Word
            Case StringResources.GetString(2086022035)
                cColor = Color.FromArgb(128, 51, 51)
            Case StringResources.GetString(2086021709)
                cColor = Color.FromArgb(128, 128, 51)
            Case StringResources.GetString(2086021788)
                cColor = Color.FromArgb(51, 128, 96)
            Case StringResources.GetString(2086022059)
                cColor = Color.FromArgb(51, 51, 128)
            Case StringResources.GetString(2086021869)
                cColor = Color.FromArgb(51, 51, 128)
            Case StringResources.GetString(2086021770)
                cColor = Color.FromArgb(128, 89, 51)
            Case StringResources.GetString(2086021742)
                cColor = Color.FromArgb(128, 89, 51)
            Case StringResources.GetString(2086021464)
                cColor = Color.FromArgb(128, 89, 51)
            Case StringResources.GetString(2086021746)
                cColor = Color.FromArgb(128, 89, 51)
        End Select

        ' Only the alpha changes: Normal gives 128 and Selected gives 255, so (128,51,51) in
        ' Normal becomes ARGB (128,128,51,51). Other states return cColor as it is.
        Select Case Level
            Case ButtonState.Normal
                Return Color.FromArgb(128, cColor)
            Case ButtonState.Selected
                Return Color.FromArgb(255, cColor)
        End Select
        Return cColor

    End Function

    Private Sub DrawStringCustom(ByVal g As Graphics, ByVal TextPoint As Point, ByVal Text As String, ByVal sColor As ButtonState)

        ' Draws unsmoothed glyphs fitted to the pixel grid, which keeps small text crisp over the
        ' tag box.
        g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit

        ' Fills a 19 by 11 tag box. The text is laid out in a box of the same size, lifted one
        ' pixel, so it stays within the tag.
        Using tagBrush As New SolidBrush(GetTagColor(Text, sColor))
            g.FillRectangle(tagBrush, New Rectangle(TextPoint, New Size(19, 11)))
        End Using

        Dim iSpace As Integer = 0
        Dim cColorText As Color = Nothing

        ' Text containing this resource string is shifted one pixel left inside the tag.
        If Text.Contains(StringResources.GetString(2086037441)) Then
            iSpace = 1
        End If

        Select Case sColor
            Case ButtonState.Normal
                cColorText = Color.FromArgb(128, 255, 255, 255)
            Case ButtonState.Selected
                cColorText = Color.FromArgb(255, 255, 255)
        End Select

        Using textBrush As New SolidBrush(cColorText)
            g.DrawString(Text, fFont, textBrush, New Rectangle(TextPoint.X - iSpace, TextPoint.Y - 1, 19, 11), sfFormat)
        End Using

    End Sub

    Private Sub MinimizeWindow() Handles tbMinimize.tbClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CloseWindow() Handles tbClose.tbClick
        ' Disposing the form releases its window and its designer components.
        Me.Dispose()
    End Sub

#End Region

End Class
