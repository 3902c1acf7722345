''' <summary>
''' Callers set the three public fields, then call Prepare. Prepare sizes the form and has ShapeForm
''' cut the window Region, and the Paint handler draws into that shape. ShapeForm and RenderForm
''' repeat the same geometry: a 6-pixel strip on one side for the arrow, 5-pixel corner steps, and
''' text inset 20 pixels from the body. A change to any of these numbers must be made in both
''' methods.
''' </summary>
Public Class frmTooltip

    ''' <summary>
    ''' Read only when painting; Prepare never measures the title, so it always gets the fixed band
    ''' between y 13 and y 39.
    ''' </summary>
    Public TooltipTitle As String
    Public TooltipText As String
    ''' <summary>
    ''' Total window width including the 6-pixel arrow strip. It must be set before Prepare, because
    ''' both the height and the text wrap width depend on it.
    ''' </summary>
    Public TooltipWidth As Integer

    ''' <summary>
    ''' Set only by Prepare. When False the arrow is on the left edge; when True it is on the right
    ''' edge.
    ''' </summary>
    Private ArrowFlip As Boolean

    ''' <summary>
    ''' Measures the body text with the same font and wrap width that RenderForm uses, so the
    ''' measured height matches what is drawn.
    ''' </summary>
    Public Sub Prepare(ByVal FlipToLeft As Boolean)
        Dim fntG As Graphics = Me.CreateGraphics
        ' The wrap width is TooltipWidth minus 46: the 6-pixel arrow strip plus 20 pixels of
        ' padding on each side. The body starts at y 39, below the title, and 13 pixels are added
        ' under it.
        Dim textFont As New Font(FontFamily.GenericSansSerif, 11, FontStyle.Regular, GraphicsUnit.Pixel)
        Me.Height = 39 + fntG.MeasureString(TooltipText, textFont, TooltipWidth - 6 - 20 - 20).Height + 13
        textFont.Dispose() : fntG.Dispose()
        Me.Width = TooltipWidth
        ArrowFlip = FlipToLeft
        ' Must run after the size is set, because the corner and arrow cut-outs are computed from
        ' Width and Height.
        ShapeForm()
    End Sub

    Private Sub ShapeForm()
        ' ArrowOffset is the left edge of the body: 6 when the arrow sits on the left, 0 when it
        ' sits on the right. The term (ArrowOffset * -1 + 6) is the opposite: the strip reserved
        ' on the right, 0 or 6.
        Dim ArrowOffset As Integer = 0
        If Not ArrowFlip Then
            ArrowOffset = 6
        End If
        Dim shpTooltip As Region = New Region(New Rectangle(0, 0, Me.Width, Me.Height)) : Dim rStep As Double 'Corners
        ' On each row the excluded run shrinks 5, 3, 2, 1, 1 pixels moving inward from the top or
        ' bottom edge, which turns each body corner into a stepped curve.
        shpTooltip.Exclude(New Rectangle(ArrowOffset, 0, 5, 1))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, 1, 3, 1))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, 2, 2, 1))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, 3, 1, 2))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, Me.Height - 5, 1, 2))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, Me.Height - 3, 2, 1))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, Me.Height - 2, 3, 1))
        shpTooltip.Exclude(New Rectangle(ArrowOffset, Me.Height - 1, 5, 1))
        ' With ArrowOffset 6 this is Width - 5 - 0; with ArrowOffset 0 it is Width - 5 - 6. Either
        ' way the right corners sit just inside the arrow strip.
        shpTooltip.Exclude(New Rectangle(Me.Width - 5 - (ArrowOffset * -1 + 6), 0, 5, 1))
        shpTooltip.Exclude(New Rectangle(Me.Width - 3 - (ArrowOffset * -1 + 6), 1, 3, 1))
        shpTooltip.Exclude(New Rectangle(Me.Width - 2 - (ArrowOffset * -1 + 6), 2, 2, 1))
        shpTooltip.Exclude(New Rectangle(Me.Width - 1 - (ArrowOffset * -1 + 6), 3, 1, 2))
        shpTooltip.Exclude(New Rectangle(Me.Width - 1 - (ArrowOffset * -1 + 6), Me.Height - 5, 1, 2))
        shpTooltip.Exclude(New Rectangle(Me.Width - 2 - (ArrowOffset * -1 + 6), Me.Height - 3, 2, 1))
        shpTooltip.Exclude(New Rectangle(Me.Width - 3 - (ArrowOffset * -1 + 6), Me.Height - 2, 3, 1))
        shpTooltip.Exclude(New Rectangle(Me.Width - 5 - (ArrowOffset * -1 + 6), Me.Height - 1, 5, 1))
        'Arrow
        rStep = Int((Me.Height - 11) / 2)
        ' rStep centres the 11-row arrow. For Height 100, rStep = Int(89 / 2) = 44, so the arrow
        ' spans rows 44 to 54 and the lower strip starts at 55 with height 45.
        If Not ArrowFlip Then
            ' The arrow strip is cleared above and below the arrow. Inside the arrow the cut
            ' narrows from 5 pixels to 1 and back, with nothing cut on row rStep+5, so the point
            ' lands at x 0 on the middle row.
            shpTooltip.Exclude(New Rectangle(0, 0, 6, rStep))
            shpTooltip.Exclude(New Rectangle(0, rStep + 11, 6, Me.Height - rStep - 11))
            shpTooltip.Exclude(New Rectangle(0, rStep, 5, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 1, 4, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 2, 3, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 3, 2, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 4, 1, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 6, 1, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 7, 2, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 8, 3, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 9, 4, 1))
            shpTooltip.Exclude(New Rectangle(0, rStep + 10, 5, 1))
        Else
            shpTooltip.Exclude(New Rectangle(Me.Width - 6, 0, 6, rStep))
            shpTooltip.Exclude(New Rectangle(Me.Width - 6, rStep + 11, 6, Me.Height - rStep - 11))
            shpTooltip.Exclude(New Rectangle(Me.Width - 5, rStep, 5, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 4, rStep + 1, 4, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 3, rStep + 2, 3, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 2, rStep + 3, 2, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 1, rStep + 4, 1, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 1, rStep + 6, 1, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 2, rStep + 7, 2, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 3, rStep + 8, 3, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 4, rStep + 9, 4, 1))
            shpTooltip.Exclude(New Rectangle(Me.Width - 5, rStep + 10, 5, 1))
        End If
        ' Setting the Region alone does not redraw the window; Refresh repaints it in the new
        ' shape.
        Me.Region = shpTooltip : Me.Refresh()
    End Sub

    Private Sub RenderForm(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim fntG As Graphics = e.Graphics
        Dim brGradient As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height - 1), Color.FromArgb(40, 40, 40), Color.FromArgb(20, 20, 20))
        ' Fills the whole client rectangle; the Region clips the fill to the cut shape.
        fntG.FillRectangle(brGradient, New Rectangle(0, 0, Me.Width, Me.Height))
        Dim solSolid As SolidBrush = New SolidBrush(Color.FromArgb(50, 50, 50)) : Dim rStep As Double
        rStep = Int((Me.Height - 11) / 2) 'Border
        Dim ArrowOffset As Integer = 0
        If Not ArrowFlip Then
            ArrowOffset = 6
        End If
        ' Each corner border run is wider than the run ShapeForm removed on that row, for example
        ' 5 against 3 on row 1, so only the outermost surviving pixels of the corner take the
        ' border colour.
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, 1, 5, 1))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, 2, 3, 1))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, 3, 2, 2))
        ' The top edge spans the body width minus 5 pixels at each corner: Width - 6 - 10.
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 5, 0, Me.Width - 6 - 5 - 5, 1))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 5 - (ArrowOffset * -1 + 6), 1, 5, 1))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 3 - (ArrowOffset * -1 + 6), 2, 3, 1))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 2 - (ArrowOffset * -1 + 6), 3, 2, 2))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, Me.Height - 5, 2, 2))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, Me.Height - 3, 3, 1))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, Me.Height - 2, 5, 1))
        fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 5, Me.Height - 1, Me.Width - 6 - 5 - 5, 1))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 2 - (ArrowOffset * -1 + 6), Me.Height - 5, 2, 2))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 3 - (ArrowOffset * -1 + 6), Me.Height - 3, 3, 1))
        fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 5 - (ArrowOffset * -1 + 6), Me.Height - 2, 5, 1))
        'Arrow
        If Not ArrowFlip Then
            ' This side's edge is split. It runs down to row rStep - 1 and resumes at rStep + 11,
            ' leaving the body open where the arrow joins it.
            fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, 5, 1, rStep - 5))
            fntG.FillRectangle(solSolid, New Rectangle(ArrowOffset + 0, rStep + 11, 1, Me.Height - rStep - 11 - 5))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 1 - (ArrowOffset * -1 + 6), 5, 1, Me.Height - 5 - 5))
            ' Each row fills one pixel further than the Region keeps: width 6 against 1 pixel kept
            ' on row rStep, then 5 against 2. Only the diagonal outline pixel shows, and the
            ' inside of the arrow keeps the gradient.
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep, 6, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 1, 5, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 2, 4, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 3, 3, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 4, 2, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 5, 1, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 6, 2, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 7, 3, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 8, 4, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 9, 5, 1))
            fntG.FillRectangle(solSolid, New Rectangle(0, rStep + 10, 6, 1))
        Else
            ' Mirrors the left-arrow branch. The split edge is at x Width - 7, the full edge is at
            ' x 0, and the arrow rows grow toward Width - 1.
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 1 - 6, 5, 1, rStep - 5))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 1 - 6, rStep + 11, 1, Me.Height - rStep - 11 - 5))
            fntG.FillRectangle(solSolid, New Rectangle(0, 5, 1, Me.Height - 5 - 5))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 6, rStep, 6, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 5, rStep + 1, 5, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 4, rStep + 2, 4, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 3, rStep + 3, 3, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 2, rStep + 4, 2, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 1, rStep + 5, 1, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 2, rStep + 6, 2, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 3, rStep + 7, 3, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 4, rStep + 8, 4, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 5, rStep + 9, 5, 1))
            fntG.FillRectangle(solSolid, New Rectangle(Me.Width - 6, rStep + 10, 6, 1))
        End If
        'Text
        Dim textFont As New Font(FontFamily.GenericSansSerif, 11, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim titleBrush As New SolidBrush(Color.FromArgb(120, 120, 120))
        Dim bodyBrush As New SolidBrush(Color.FromArgb(95, 95, 95))
        fntG.DrawString(TooltipTitle, textFont, titleBrush, New Point(ArrowOffset + 20, 13))
        ' The wrap width here matches the one measured in Prepare. The 500-pixel rectangle height
        ' limits how much body text can be drawn.
        fntG.DrawString(TooltipText, textFont, bodyBrush, New Rectangle(ArrowOffset + 20, 39, Me.Width - 6 - 20 - 20, 500))
        brGradient.Dispose() : solSolid.Dispose() : textFont.Dispose() : titleBrush.Dispose() : bodyBrush.Dispose()
    End Sub

End Class
