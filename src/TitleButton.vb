''' <summary>
''' An image button for a window's caption: it shows the normal, hover, pressed, focused or pressed
''' and focused image for its state, and a left click released over it raises tbClick. Without its
''' own background it is transparent, so the window's painting shows around the image.
''' </summary>
Public Class TitleButton
    Inherits UserControl

    Public Event tbClick()

    Private normalImage As Image
    Private hoverImage As Image
    Private pressedImage As Image
    Private focusedImage As Image
    Private pressedFocusedImage As Image
    Private drawBackground As Boolean = True
    Private hovered As Boolean
    Private pressed As Boolean

    Public Sub New()
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

#Region " Getters & Setters "
    Public Function GetNormalImage() As Image
        Return normalImage
    End Function

    Public Sub SetNormalImage(ByVal value As Image)
        normalImage = value : Refresh()
    End Sub

    Public Function GetHoverImage() As Image
        Return hoverImage
    End Function

    Public Sub SetHoverImage(ByVal value As Image)
        hoverImage = value : Refresh()
    End Sub

    Public Function GetPressedImage() As Image
        Return pressedImage
    End Function

    Public Sub SetPressedImage(ByVal value As Image)
        pressedImage = value : Refresh()
    End Sub

    Public Function GetFocusedImage() As Image
        Return focusedImage
    End Function

    Public Sub SetFocusedImage(ByVal value As Image)
        focusedImage = value : Refresh()
    End Sub

    Public Function GetPressedFocusedImage() As Image
        Return pressedFocusedImage
    End Function

    Public Sub SetPressedFocusedImage(ByVal value As Image)
        pressedFocusedImage = value : Refresh()
    End Sub

    Public Function GetDrawBackground() As Boolean
        Return drawBackground
    End Function

    ''' <summary>
    ''' False makes BackColor transparent, so the parent's background shows behind the image.
    ''' </summary>
    Public Sub SetDrawBackground(ByVal value As Boolean)
        drawBackground = value
        If Not value Then Me.BackColor = Color.Transparent
        Refresh()
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub TitleButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        hovered = True : Refresh()
    End Sub

    Private Sub TitleButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        hovered = False : Refresh()
    End Sub

    Private Sub TitleButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then pressed = True : Refresh()
    End Sub

    ''' <summary>
    ''' The click counts only when the press is released over the button.
    ''' </summary>
    Private Sub TitleButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If Not pressed Then Return
        pressed = False : Refresh()
        If ClientRectangle.Contains(e.Location) Then RaiseEvent tbClick()
    End Sub

    Private Sub TitleButton_FocusChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus, Me.LostFocus
        Refresh()
    End Sub

    ''' <summary>
    ''' Pressed wins over hover, and focus picks the focused variant of either.
    ''' </summary>
    Private Sub TitleButton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim image As Image
        If pressed Then
            image = If(Focused, GetPressedFocusedImage(), GetPressedImage())
        ElseIf hovered Then
            image = GetHoverImage()
        Else
            image = If(Focused, GetFocusedImage(), GetNormalImage())
        End If
        If image IsNot Nothing Then e.Graphics.DrawImageUnscaled(image, 0, 0)
    End Sub
#End Region

End Class
