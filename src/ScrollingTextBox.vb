''' <summary>
''' A rounded, bordered text box that places a borderless RichTextBox inside a clipping panel and
''' scrolls it by moving the RichTextBox's Top, not through its own scrollbars. The RichTextBox is
''' grown to its full content height, and the ItemScrollBar receives the panel height and the
''' content height; its value-changed event shifts the text upward. Wheel input from the control,
''' the panel and the RichTextBox all goes through ScrollByWheel, and selection changes scroll the
''' caret end into view in 13-pixel line steps. Resize snaps the height to whole 13-pixel lines plus
''' 12 pixels of padding, and Paint draws the background, the border and alpha-blended corners.
''' </summary>
Public Class ScrollingTextBox
    ''' <summary>
    ''' Alpha values for the 4x4 corner pixels, indexed by row from the top or bottom edge and
    ''' column from the left or right edge, mirrored onto all four corners in RenderEvent.
    ''' </summary>
    Private CornerAlphas(,) As Byte = New Byte(,) {{0, 33, 170, 234}, {33, 237, 117, 21}, {170, 117, 0, 0}, {234, 21, 0, 0}}
    Private n_Backcolor As Color = Color.FromArgb(40, 40, 40)
    Private n_Bordercolor As Color = Color.FromArgb(60, 60, 60)
    Private n_ForeColor As Color = Color.FromArgb(148, 148, 148)

    ''' <summary>
    ''' The previous selection, kept so SelectionChanged can tell which end of the selection moved.
    ''' </summary>
    Private selstart As Integer
    Private sellength As Integer
    ''' <summary>
    ''' True only between MouseDown and MouseUp on the RichTextBox, meaning a drag selection is
    ''' under way.
    ''' </summary>
    Private scrollmoving As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Function GetBackColor() As Color
        Return n_Backcolor
    End Function

    ''' <summary>
    ''' Only the RichTextBox takes the new colour here; Panel1 and SB keep the colour applied at
    ''' Load.
    ''' </summary>
    Sub SetBackColor(ByVal value As Color)
        n_Backcolor = value
        RTB.BackColor = value
        Refresh()
    End Sub

    Function GetBorderColor() As Color
        Return n_Bordercolor
    End Function

    Sub SetBorderColor(ByVal value As Color)
        n_Bordercolor = value
        Refresh()
    End Sub

    Function GetTextColor() As Color
        Return n_ForeColor
    End Function

    Sub SetTextColor(ByVal value As Color)
        n_ForeColor = value
        RTB.ForeColor = value
        Refresh()
    End Sub

    ''' <summary>
    ''' The base BackColor is used for the pixels outside the rounded corners, so changing it
    ''' repaints them.
    ''' </summary>
    Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            Refresh()
        End Set
    End Property

    Function IsReadOnly() As Boolean
        Return RTB.ReadOnly
    End Function

    Sub SetReadOnly(ByVal value As Boolean)
        RTB.ReadOnly = value
    End Sub

    Function GetText() As String
        Return RTB.Text
    End Function

    Sub SetText(ByVal value As String)
        RTB.Text = value
    End Sub

    Private Sub ScrollingTextBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RTB.BackColor = GetBackColor()
        RTB.ForeColor = GetTextColor()
        Panel1.BackColor = GetBackColor()
        SB.BackColor = GetBackColor()
    End Sub

    ''' <summary>
    ''' Snaps the height to whole lines. For example, 100 gives (88 / 13) = 6.77, rounded to 7, so 7
    ''' * 13 + 12 = 103. Setting Height raises Resize again, and the second pass gives 103 again, so
    ''' it settles. The 25-pixel minimum is one line plus padding.
    ''' </summary>
    Private Sub ScrollingTextBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Height < 25 Then
            Height = 25
        Else
            Height = CInt(Math.Round((Height - 12) / 13) * 13 + 12)
        End If
        ' The RichTextBox gets only a width here; its height follows its contents.
        Panel1.Bounds = New Rectangle(6, 6, Width - 21, Height - 12)
        RTB.Width = Panel1.Width
        ' A new width re-wraps the text; Windows raises ContentsResized for it, Mono does not.
        RTB_TextChanged(RTB, EventArgs.Empty)
        SB.Bounds = New Rectangle(Width - 11, 6, 5, Height - 12)
        Refresh()
    End Sub

    ''' <summary>
    ''' The RichTextBox is sized to its whole content, so it never scrolls itself. When the content
    ''' fits the panel, the value returns to 0 and the text goes back to the top.
    ''' </summary>
    Private Sub RTB_ContentsResized(ByVal sender As Object, ByVal e As System.Windows.Forms.ContentsResizedEventArgs) Handles RTB.ContentsResized
        RTB.Height = e.NewRectangle.Height
        SB.ViewportSize = Panel1.Height
        SB.ThumbSize = RTB.Height
        If RTB.Height <= Panel1.Height Then SB.Value = 0
    End Sub

    ''' <summary>
    ''' Mono's RichTextBox never raises ContentsResized, so each text change, and the showing that
    ''' first lays out text set before it, hands on as that event would the height the text is laid
    ''' out to: from its first to its last wrapped line, plus that 13-pixel line.
    ''' </summary>
    Private Sub RTB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB.TextChanged, RTB.VisibleChanged
        Dim laidOut As Integer = RTB.GetPositionFromCharIndex(RTB.TextLength).Y - RTB.GetPositionFromCharIndex(0).Y + 13
        RTB_ContentsResized(RTB, New ContentsResizedEventArgs(New Rectangle(0, 0, RTB.Width, laidOut)))
    End Sub

    Private Sub ScrollingTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RTB.Focus()
    End Sub

    Private Sub SB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SB.GotFocus
        RTB.Focus()
    End Sub

    Private Sub Panel1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        RTB.Focus()
    End Sub

    Private Sub ScrollingTextBox_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ScrollByWheel(e)
    End Sub

    Private Sub RTB_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTB.MouseWheel
        ScrollByWheel(e)
    End Sub

    Private Sub Panel1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseWheel
        ScrollByWheel(e)
    End Sub

    ''' <summary>
    ''' A positive delta (wheel up) lowers the value. The result is then rounded to a multiple of
    ''' SmallChange, so with a gap of 13 a value of 20 becomes 33 and then 39.
    ''' </summary>
    Private Sub ScrollByWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Delta > 0 Then
            SB.Value -= SB.SmallChange
        Else
            SB.Value += SB.SmallChange
        End If

        If SB.Value <> Math.Round(SB.Value / SB.SmallChange) * SB.SmallChange Then SB.Value = CInt(Math.Round(SB.Value / SB.SmallChange) * SB.SmallChange)
    End Sub

    Private Sub SB_ScrollChanged() Handles SB.ScrollChanged
        ' Moving the RichTextBox up inside Panel1 lets the panel clip away the rows above the
        ' view.
        RTB.Top = -SB.Value
    End Sub

    Private Sub RTB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTB.MouseDown
        scrollmoving = True
    End Sub

    ''' <summary>
    ''' Picks the moving end of the selection. If the start is unchanged, the end moved; if the end
    ''' is unchanged, the start moved; a new caret that starts where the old selection ended counts
    ''' as moving right; any other change uses the start.
    ''' </summary>
    Private Sub RTB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB.SelectionChanged
        Dim movingEnd As Integer
        If RTB.SelectionStart = selstart Then
            movingEnd = RTB.SelectionStart + RTB.SelectionLength
        ElseIf RTB.SelectionStart + RTB.SelectionLength = selstart + sellength Then
            movingEnd = RTB.SelectionStart
        ElseIf selstart + sellength = RTB.SelectionStart Then
            movingEnd = RTB.SelectionStart + RTB.SelectionLength
        Else
            movingEnd = RTB.SelectionStart
        End If

        Dim movingLine As Integer = RTB.GetLineFromCharIndex(movingEnd)
        Dim firstVisibleLine As Integer = CInt(Math.Round(RTB.Top / -13))
        Dim lastVisibleLine As Integer = CInt(Math.Round(firstVisibleLine + Panel1.Height / 13 - 1))
        If movingLine > lastVisibleLine Then
            ' AppHost.Sleep runs only during a mouse drag, before each scroll step.
            If scrollmoving Then
                AppHost.Sleep(100)
            End If
            SB.Value += (movingLine - lastVisibleLine) * 13
        ElseIf movingLine < firstVisibleLine Then
            If scrollmoving Then
                AppHost.Sleep(100)
            End If
            SB.Value -= (firstVisibleLine - movingLine) * 13
        End If
        selstart = RTB.SelectionStart
        sellength = RTB.SelectionLength
    End Sub

    Private Sub RTB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTB.MouseUp
        scrollmoving = False
    End Sub

    Private Sub ScrollingTextBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        RenderEvent(e.Graphics)
    End Sub

    ''' <summary>
    ''' Fills the inner colour and draws a 1-pixel border. It then cuts the corners with the base
    ''' BackColor and finally overlays the border colour at the matrix alphas; this order lets the
    ''' blended pixels sit on the cut-out corners.
    ''' </summary>
    Private Sub RenderEvent(ByVal g As Graphics)
        Using backBrush As New SolidBrush(GetBackColor()), borderPen As New Pen(GetBorderColor(), 1)
            g.FillRectangle(backBrush, 0, 0, Width, Height)
            g.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1)
        End Using
        Dim cornerBrush As New SolidBrush(BackColor)
        g.FillRectangle(cornerBrush, 0, 0, 4, 1)
        g.FillRectangle(cornerBrush, 0, 1, 2, 1)
        g.FillRectangle(cornerBrush, 0, 2, 1, 1)
        g.FillRectangle(cornerBrush, 0, 3, 1, 1)
        g.FillRectangle(cornerBrush, Width - 4, 0, 4, 1)
        g.FillRectangle(cornerBrush, Width - 2, 1, 2, 1)
        g.FillRectangle(cornerBrush, Width - 1, 2, 1, 1)
        g.FillRectangle(cornerBrush, Width - 1, 3, 1, 1)

        g.FillRectangle(cornerBrush, 0, Height - 4, 1, 1)
        g.FillRectangle(cornerBrush, 0, Height - 3, 1, 1)
        g.FillRectangle(cornerBrush, 0, Height - 2, 2, 1)
        g.FillRectangle(cornerBrush, 0, Height - 1, 4, 1)
        g.FillRectangle(cornerBrush, Width - 1, Height - 4, 1, 1)
        g.FillRectangle(cornerBrush, Width - 1, Height - 3, 1, 1)
        g.FillRectangle(cornerBrush, Width - 2, Height - 2, 2, 1)
        g.FillRectangle(cornerBrush, Width - 4, Height - 1, 4, 1)
        cornerBrush.Dispose()

        For row As Integer = 0 To 3
            For column As Integer = 0 To 3
                Using blendBrush As New SolidBrush(Color.FromArgb(CornerAlphas(row, column), GetBorderColor()))
                    g.FillRectangle(blendBrush, column, row, 1, 1)
                    g.FillRectangle(blendBrush, Width - 1 - column, row, 1, 1)
                    g.FillRectangle(blendBrush, column, Height - 1 - row, 1, 1)
                    g.FillRectangle(blendBrush, Width - 1 - column, Height - 1 - row, 1, 1)
                End Using
            Next
        Next
    End Sub

End Class
