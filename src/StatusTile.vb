Imports System.ComponentModel

''' <summary>
''' Paints its own fill, rounded corners and text around two child controls: a hidden measuring
''' label and the graph. The current state picks the fill colour, and a left press marks the tile
''' and raises ItemSelected for the container to act on.
''' </summary>
<DefaultEvent("ItemSelected")> Public NotInheritable Class StatusTile

    ''' <summary>
    ''' Parameterless, so a handler learns which tile fired only from the marker the tile puts in
    ''' its Tag just before raising.
    ''' </summary>
    Public Delegate Sub TileClickHandler()

    Public Enum TileState
        Normal
        Hover
        Pressed
    End Enum

    ''' <summary>
    ''' Per-pixel alpha values for a 4x4 corner patch; Paint mirrors this one table into all four
    ''' corners, blending the fill colour over the corner pixels it has just cleared.
    ''' </summary>
    Private Corners As Byte(,) = New Byte(,) {{0, 33, 170, 234},
                                              {33, 237, 117, 21},
                                              {170, 117, 0, 0},
                                              {234, 21, 0, 0}}

    ''' <summary>
    ''' Drives both painting and mouse handling; Pressed is sticky, since enter and leave ignore it
    ''' and only TileContainer.LayoutTiles sets a pressed tile back to Normal.
    ''' </summary>
    Private stateValue As TileState = TileState.Normal
    Private idleColorValue As Color = Color.FromArgb(40, 40, 40)
    Private hoverColorValue As Color = Color.FromArgb(25, 25, 25)
    Private pressedColorValue As Color = Color.FromArgb(25, 25, 25)
    Private textColorValue As Color = Color.FromArgb(105, 105, 105)
    Private subTextColorValue As Color = Color.FromArgb(72, 72, 72)
    Private titleText As String = String.Empty
    Private valueText As String = String.Empty
    Private unitText As String = String.Empty
    ''' <summary>
    ''' Height the tile takes when expanded; TileContainer.LayoutTiles reads it through GraphOffset,
    ''' while collapsed tiles get a fixed 36.
    ''' </summary>
    Private graphOffsetValue As Integer = 150

    Public Event ItemSelected As TileClickHandler

    ''' <summary>
    ''' Repaints at once because Paint uses BackColor to clear the pixels outside the rounded
    ''' outline.
    ''' </summary>
    Public Overloads Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal e As Color)
            MyBase.BackColor = e
            Me.Refresh()
        End Set
    End Property

    Public Function GetState() As TileState
        Return stateValue
    End Function

    ''' <summary>
    ''' This setter and the ones below store the value and call Refresh, so the change is painted
    ''' synchronously.
    ''' </summary>
    Public Sub SetState(ByVal e As TileState)
        stateValue = e
        Me.Refresh()
    End Sub

    Public Function IdleColor() As Color
        Return idleColorValue
    End Function

    Public Sub IdleColor(ByVal e As Color)
        idleColorValue = e
        Me.Refresh()
    End Sub

    Public Function HoverColor() As Color
        Return hoverColorValue
    End Function

    Public Sub HoverColor(ByVal e As Color)
        hoverColorValue = e
        Me.Refresh()
    End Sub

    Public Function PressedColor() As Color
        Return pressedColorValue
    End Function

    Public Sub PressedColor(ByVal e As Color)
        pressedColorValue = e
        Me.Refresh()
    End Sub

    Public Function TextColor() As Color
        Return textColorValue
    End Function

    Public Sub TextColor(ByVal e As Color)
        textColorValue = e
        Me.Refresh()
    End Sub

    Public Function SubTextColor() As Color
        Return subTextColorValue
    End Function

    Public Sub SubTextColor(ByVal e As Color)
        subTextColorValue = e
        Me.Refresh()
    End Sub

    Public Function Title() As String
        Return titleText
    End Function

    Public Sub Title(ByVal e As String)
        titleText = e
        Me.Refresh()
    End Sub

    Public Function Value() As String
        Return valueText
    End Function

    Public Sub Value(ByVal e As String)
        valueText = e
        Me.Refresh()
    End Sub

    Public Function Unit() As String
        Return unitText
    End Function

    Public Sub Unit(ByVal e As String)
        unitText = e
        Me.Refresh()
    End Sub

    Public Function GetTabStop() As Object
        Return Me.TabStop
    End Function

    ''' <summary>
    ''' CBool throws if the argument cannot convert to Boolean.
    ''' </summary>
    Public Sub SetTabStop(ByVal e As Object)
        Me.TabStop = CBool(e)
    End Sub

    Public Function GraphOffset() As Integer
        Return graphOffsetValue
    End Function

    Public Sub GraphOffset(ByVal e As Integer)
        graphOffsetValue = e
        AccountGraph.Height = Me.Height - 44
    End Sub

    ''' <summary>
    ''' The graph takes the pressed colour as its background so it matches the fill of an expanded
    ''' tile; a later PressedColor change only repaints the tile, not the graph.
    ''' </summary>
    Private Sub StatusTile_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetTabStop(False)
        AccountGraph.BackColor = PressedColor()
    End Sub

    Private Sub StatusTile_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' The graph sits at x 8, so width minus 16 leaves 8 pixels on each side; a 288-wide tile
        ' gives a 272-wide graph.
        If AccountGraph.Width <> Me.Width - 16 Then AccountGraph.Width = Me.Width - 16
        Me.Refresh()
    End Sub

    Private Sub StatusTile_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MouseEnter
        ' Pressed is kept so the expanded tile holds its pressed colour while the mouse moves over
        ' or off it.
        If GetState() <> TileState.Pressed Then SetState(TileState.Hover)
    End Sub

    Private Sub StatusTile_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MouseLeave
        If GetState() <> TileState.Pressed Then SetState(TileState.Normal)
    End Sub

    Private Sub StatusTile_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        ' Only a left press on a tile that is not already pressed acts, so pressing the open tile
        ' again does nothing.
        If e.Button = Windows.Forms.MouseButtons.Left And GetState() <> TileState.Pressed Then
            SetState(TileState.Pressed)
            ' TileContainer.OnTileSelected finds the sender by this Tag marker, so it must be set
            ' before RaiseEvent, whose handler runs synchronously.
            Me.Tag = StringResources.GetString(2086038467)
            RaiseEvent ItemSelected()
        End If
    End Sub

    Private Sub StatusTile_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        Dim cornerBrush As SolidBrush
        Dim fillColor As Color
        Dim g As Graphics = e.Graphics
        Select Case GetState()
            Case TileState.Normal : fillColor = IdleColor()
            Case TileState.Hover : fillColor = HoverColor()
            Case TileState.Pressed : fillColor = PressedColor()
        End Select
        ' The whole area gets the state colour first; the next sixteen fills repaint the pixels
        ' outside the rounded outline with BackColor, a staircase of 4, 2, 1 and 1 pixels per
        ' corner.
        Using fillBrush As New SolidBrush(fillColor)
            g.FillRectangle(fillBrush, 0, 0, Me.Width, Me.Height)
        End Using
        cornerBrush = New SolidBrush(BackColor)

        g.FillRectangle(cornerBrush, 0, 0, 4, 1)
        g.FillRectangle(cornerBrush, 0, 1, 2, 1)
        g.FillRectangle(cornerBrush, 0, 2, 1, 1)
        g.FillRectangle(cornerBrush, 0, 3, 1, 1)
        g.FillRectangle(cornerBrush, Me.Width - 4, 0, 4, 1)
        g.FillRectangle(cornerBrush, Me.Width - 2, 1, 2, 1)
        g.FillRectangle(cornerBrush, Me.Width - 1, 2, 1, 1)
        g.FillRectangle(cornerBrush, Me.Width - 1, 3, 1, 1)
        g.FillRectangle(cornerBrush, 0, Me.Height - 4, 1, 1)
        g.FillRectangle(cornerBrush, 0, Me.Height - 3, 1, 1)
        g.FillRectangle(cornerBrush, 0, Me.Height - 2, 2, 1)
        g.FillRectangle(cornerBrush, 0, Me.Height - 1, 4, 1)
        g.FillRectangle(cornerBrush, Me.Width - 1, Me.Height - 4, 1, 1)
        g.FillRectangle(cornerBrush, Me.Width - 1, Me.Height - 3, 1, 1)
        g.FillRectangle(cornerBrush, Me.Width - 2, Me.Height - 2, 2, 1)
        g.FillRectangle(cornerBrush, Me.Width - 4, Me.Height - 1, 4, 1)
        cornerBrush.Dispose()

        ' Then the alpha table blends the fill colour back over those corner pixels; col counts
        ' inward from the left or right edge and row from the top or bottom, so Corners(0,0) lands
        ' on all four outermost pixels.
        For row As Integer = 0 To 3
            For col As Integer = 0 To 3
                Using blendBrush As New SolidBrush(Color.FromArgb(Corners(row, col), fillColor))
                    g.FillRectangle(blendBrush, col, row, 1, 1)
                    g.FillRectangle(blendBrush, Me.Width - 1 - col, row, 1, 1)
                    g.FillRectangle(blendBrush, col, Me.Height - 1 - row, 1, 1)
                    g.FillRectangle(blendBrush, Me.Width - 1 - col, Me.Height - 1 - row, 1, 1)
                End Using
            Next
        Next

        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Dim textFont As New Font(FontFamily.GenericSansSerif, 11, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim textBrush As New SolidBrush(TextColor())
        Dim subTextBrush As New SolidBrush(SubTextColor())
        ' Title at (7,5); the row at y 18 holds a label string, the value, a second label string
        ' and the unit.
        g.DrawString(Title(), textFont, textBrush, 7, 5)
        g.DrawString(StringResources.GetString(2086038067), textFont, subTextBrush, 7, 18)
        ' The hidden auto-sizing label reports the rendered width of the label string so the value
        ' starts just after it, 3 pixels closer; a 40-pixel label puts the value at x 44.
        MeasureLabel.Text = StringResources.GetString(2086038067)

        Dim offset As Integer = MeasureLabel.Width - 3
        g.DrawString(Value(), textFont, textBrush, 7 + offset, 18)

        ' The unit group starts at a fixed x of 157 whatever the value's width, and its label is
        ' measured the same way to place the unit after it.
        offset = 150
        g.DrawString(StringResources.GetString(2086038209), textFont, subTextBrush, 7 + offset, 18)
        MeasureLabel.Text = StringResources.GetString(2086038209)

        offset += MeasureLabel.Width - 3
        g.DrawString(Unit(), textFont, textBrush, 7 + offset, 18)
        textFont.Dispose() : textBrush.Dispose() : subTextBrush.Dispose()
    End Sub

    Public Sub SetGraphValues(ByVal values As Single())
        ' The tile keeps no field of its own for the series.
        AccountGraph.SetValues(values)
    End Sub

    Protected Overrides Sub WndProc(ByRef e As Message)
        ' These window messages return before reaching the base class, so the control never
        ' handles them; every other message passes through unchanged.
        If e.Msg = 641 Then Exit Sub
        If e.Msg = 519 Then Exit Sub
        If e.Msg = 516 Then Exit Sub
        If e.Msg = 521 Then Exit Sub
        If e.Msg = 518 Then Exit Sub
        If e.Msg = 515 Then Exit Sub

        MyBase.WndProc(e)
    End Sub

    ''' <summary>
    ''' Called from the Finally block of Dispose, so the graph is disposed whatever the disposing
    ''' flag and even if disposing components throws.
    ''' </summary>
    Private Sub DisposeGraph()
        AccountGraph.Dispose()
    End Sub
End Class
