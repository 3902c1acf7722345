''' <summary>
''' A thin painted vertical scroll bar. ThumbSize is the length of the content and ViewportSize the
''' length shown of it, so Value, the offset of the view into the content, stays within 0 to
''' ThumbSize - ViewportSize. The thumb's length is the viewport's share of the track, at least
''' ThumbMinSize; dragging it moves Value, and every change of Value raises ScrollChanged.
''' </summary>
Public Class ItemScrollBar
    Inherits UserControl

    Public Enum ScrollStyle
        ''' <summary>A plain thumb.</summary>
        None
        ''' <summary>Three grip lines across the middle of the thumb, in ThumbGripper.</summary>
        Gripper
    End Enum

    Public Event ScrollChanged()

    Private valueField As Integer
    Private contentLength As Integer
    Private viewportLength As Integer
    Private minThumbLength As Integer = 10
    Private autoHideField As Boolean
    Private styleField As ScrollStyle = ScrollStyle.Gripper
    Private strokeColor As Color = Color.FromArgb(30, 30, 30)
    Private surfaceColor As Color = Color.FromArgb(35, 35, 35)
    Private thumbColor As Color = Color.FromArgb(60, 60, 60)
    Private gripperColor As Color = Color.FromArgb(80, 80, 80)
    ''' <summary>
    ''' Distance from the thumb's top to the pointer while dragging, or -1 when no drag is under way.
    ''' </summary>
    Private dragOffset As Integer = -1

    Public Sub New()
        Me.DoubleBuffered = True
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Clamped to 0 .. ThumbSize - ViewportSize (0 when the content fits); ScrollChanged is raised
    ''' only when the stored value changes.
    ''' </summary>
    Public Property Value As Integer
        Get
            Return valueField
        End Get
        Set(ByVal newValue As Integer)
            newValue = Math.Max(0, Math.Min(newValue, contentLength - viewportLength))
            If newValue = valueField Then Return
            valueField = newValue
            Refresh()
            RaiseEvent ScrollChanged()
        End Set
    End Property

    ''' <summary>
    ''' The step a wheel notch moves the view.
    ''' </summary>
    Public Property SmallChange As Integer = 10

    ''' <summary>
    ''' The length of the content. Shrinking it pulls Value back into range.
    ''' </summary>
    Public Property ThumbSize As Integer
        Get
            Return contentLength
        End Get
        Set(ByVal newValue As Integer)
            contentLength = newValue
            Value = valueField
            Refresh()
        End Set
    End Property

    Public Property ViewportSize As Integer
        Get
            Return viewportLength
        End Get
        Set(ByVal newValue As Integer)
            viewportLength = newValue
            Value = valueField
            Refresh()
        End Set
    End Property

    Public Property ThumbMinSize As Integer
        Get
            Return minThumbLength
        End Get
        Set(ByVal newValue As Integer)
            minThumbLength = newValue
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' When True, nothing but BackColor is painted while the whole content fits the viewport.
    ''' </summary>
    Public Property AutoHide As Boolean
        Get
            Return autoHideField
        End Get
        Set(ByVal newValue As Boolean)
            autoHideField = newValue
            Refresh()
        End Set
    End Property

    Public Property ThumbStyle As ScrollStyle
        Get
            Return styleField
        End Get
        Set(ByVal newValue As ScrollStyle)
            styleField = newValue
            Refresh()
        End Set
    End Property

    Public Property Stroke As Color
        Get
            Return strokeColor
        End Get
        Set(ByVal newValue As Color)
            strokeColor = newValue
            Refresh()
        End Set
    End Property

    Public Property Surface As Color
        Get
            Return surfaceColor
        End Get
        Set(ByVal newValue As Color)
            surfaceColor = newValue
            Refresh()
        End Set
    End Property

    Public Property Thumb As Color
        Get
            Return thumbColor
        End Get
        Set(ByVal newValue As Color)
            thumbColor = newValue
            Refresh()
        End Set
    End Property

    Public Property ThumbGripper As Color
        Get
            Return gripperColor
        End Get
        Set(ByVal newValue As Color)
            gripperColor = newValue
            Refresh()
        End Set
    End Property
#End Region

#Region " Thumb "
    ''' <summary>
    ''' The thumb's place on the track: its length is the viewport's share of the track, and its
    ''' top moves over the rest of the track as Value runs from 0 to its maximum. For example, a
    ''' 100-pixel track, content 400, viewport 100 and Value 150 give a 25-pixel thumb at 38.
    ''' </summary>
    Private Function GetThumbBounds() As Rectangle
        If contentLength <= viewportLength Then Return New Rectangle(0, 0, Width, Height)
        Dim length As Integer = Math.Min(Height, Math.Max(minThumbLength, CInt(Height * viewportLength / contentLength)))
        Dim top As Integer = CInt((Height - length) * valueField / (contentLength - viewportLength))
        Return New Rectangle(0, top, Width, length)
    End Function

    Private Sub ItemScrollBar_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        Dim thumbBounds As Rectangle = GetThumbBounds()
        If e.Button = MouseButtons.Left AndAlso thumbBounds.Contains(e.Location) Then dragOffset = e.Y - thumbBounds.Top
    End Sub

    ''' <summary>
    ''' Maps the thumb's new top back onto Value, in the inverse of GetThumbBounds.
    ''' </summary>
    Private Sub ItemScrollBar_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If dragOffset < 0 Then Return
        Dim thumbBounds As Rectangle = GetThumbBounds()
        Dim travel As Integer = Height - thumbBounds.Height
        If travel > 0 Then Value = CInt((e.Y - dragOffset) * (contentLength - viewportLength) / travel)
    End Sub

    Private Sub ItemScrollBar_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        dragOffset = -1
    End Sub

    Private Sub ItemScrollBar_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        If AutoHide And contentLength <= viewportLength Then
            g.Clear(BackColor)
            Return
        End If
        g.Clear(Surface)
        g.DrawRectangle(New Pen(Stroke), 0, 0, Width - 1, Height - 1)
        Dim thumbBounds As Rectangle = GetThumbBounds()
        g.FillRectangle(New SolidBrush(Thumb), thumbBounds)
        If ThumbStyle = ScrollStyle.Gripper Then
            Dim middle As Integer = thumbBounds.Top + thumbBounds.Height \ 2
            For line As Integer = -2 To 2 Step 2
                g.FillRectangle(New SolidBrush(ThumbGripper), 1, middle + line, Width - 2, 1)
            Next
        End If
    End Sub
#End Region

End Class
