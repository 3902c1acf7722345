Imports System.Drawing.Drawing2D

''' <summary>
''' A painted push button for the dark dialogs. Each state reads its own colours when painted:
''' Normal and Active (hover or focus) the ButtonColor_ fill and border of that state over the
''' Normal bevel, Selected (pressed) the Pressed ones, Disabled a flat fill. A left click released
''' over the button, or Space or Enter while it has focus, raises ButtonClick.
''' </summary>
Public Class DialogButton
    Inherits UserControl

    Public Event ButtonClick()

    Private state As ButtonState = ButtonState.Normal
    Private buttonTextValue As String = String.Empty

#Region " Colours "
    Public Property ButtonColor_Border As Color
    Public Property ButtonColor_Border_Disabled As Color
    Public Property ButtonColor_Border_Highlighted As Color
    Public Property ButtonColor_Border_Pressed As Color
    Public Property ButtonColor_Fill_Disabled As Color
    Public Property ButtonColor_Fill_Highlighted_Bottom As Color
    Public Property ButtonColor_Fill_Highlighted_Top As Color
    Public Property ButtonColor_Fill_Normal_Bottom As Color
    Public Property ButtonColor_Fill_Normal_Top As Color
    Public Property ButtonColor_Fill_Pressed_Bottom As Color
    Public Property ButtonColor_Fill_Pressed_Top As Color
    Public Property ButtonColor_Text As Color
    Public Property NormalBorderColor_Dark As Color
    Public Property NormalBorderColor_Light As Color
    Public Property NormalFillColor_Bottom As Color
    Public Property NormalFillColor_Top As Color
    Public Property PressedBorderColor_Dark As Color
    Public Property PressedBorderColor_Light As Color
    Public Property PressedFillColor_Bottom As Color
    Public Property PressedFillColor_Top As Color
#End Region

    Public Sub New()
        Me.DoubleBuffered = True
    End Sub

    Public Property ButtonText As String
        Get
            Return buttonTextValue
        End Get
        Set(ByVal value As String)
            buttonTextValue = value
            Refresh()
        End Set
    End Property

    Public Function GetState() As ButtonState
        Return state
    End Function

    Public Sub SetState(ByVal value As ButtonState)
        state = value
        Refresh()
    End Sub

#Region " Event Handlers "
    Private Sub DialogButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        If Enabled Then SetState(ButtonState.Active)
    End Sub

    Private Sub DialogButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        If Enabled Then SetState(If(Focused, ButtonState.Active, ButtonState.Normal))
    End Sub

    Private Sub DialogButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If Enabled And e.Button = MouseButtons.Left Then SetState(ButtonState.Selected)
    End Sub

    ''' <summary>
    ''' A press counts only when it is released over the button, so dragging off cancels it.
    ''' </summary>
    Private Sub DialogButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If GetState() <> ButtonState.Selected Then Return
        If ClientRectangle.Contains(e.Location) Then
            SetState(ButtonState.Active)
            RaiseEvent ButtonClick()
        Else
            SetState(ButtonState.Normal)
        End If
    End Sub

    Private Sub DialogButton_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If Enabled And (e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter) Then RaiseEvent ButtonClick()
    End Sub

    Private Sub DialogButton_FocusChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus, Me.LostFocus
        If Enabled Then SetState(If(Focused, ButtonState.Active, ButtonState.Normal))
    End Sub

    Private Sub DialogButton_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        SetState(If(Enabled, ButtonState.Normal, ButtonState.Disabled))
    End Sub

    ''' <summary>
    ''' Border, a vertical fill gradient, then a one-pixel bevel inside the border: a light top
    ''' edge, a dark bottom edge and side edges running from the bevel's top to its bottom colour.
    ''' </summary>
    Private Sub DialogButton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Dim border, fillTop, fillBottom As Color
        Dim bevelLight, bevelDark, bevelTop, bevelBottom As Color
        Select Case GetState()
            Case ButtonState.Disabled
                border = ButtonColor_Border_Disabled
                fillTop = ButtonColor_Fill_Disabled : fillBottom = ButtonColor_Fill_Disabled
            Case ButtonState.Selected
                border = ButtonColor_Border_Pressed
                fillTop = ButtonColor_Fill_Pressed_Top : fillBottom = ButtonColor_Fill_Pressed_Bottom
                bevelLight = PressedBorderColor_Light : bevelDark = PressedBorderColor_Dark
                bevelTop = PressedFillColor_Top : bevelBottom = PressedFillColor_Bottom
            Case Else
                If GetState() = ButtonState.Active Then
                    border = ButtonColor_Border_Highlighted
                    fillTop = ButtonColor_Fill_Highlighted_Top : fillBottom = ButtonColor_Fill_Highlighted_Bottom
                Else
                    border = ButtonColor_Border
                    fillTop = ButtonColor_Fill_Normal_Top : fillBottom = ButtonColor_Fill_Normal_Bottom
                End If
                bevelLight = NormalBorderColor_Light : bevelDark = NormalBorderColor_Dark
                bevelTop = NormalFillColor_Top : bevelBottom = NormalFillColor_Bottom
        End Select

        g.Clear(BackColor)
        g.FillRectangle(New LinearGradientBrush(New Point(0, 0), New Point(0, Height), fillTop, fillBottom), 1, 1, Width - 2, Height - 2)
        If GetState() <> ButtonState.Disabled Then
            g.FillRectangle(New SolidBrush(bevelLight), 2, 1, Width - 4, 1)
            g.FillRectangle(New SolidBrush(bevelDark), 2, Height - 2, Width - 4, 1)
            Dim sideBrush As New LinearGradientBrush(New Point(0, 1), New Point(0, Height - 1), bevelTop, bevelBottom)
            g.FillRectangle(sideBrush, 1, 2, 1, Height - 4)
            g.FillRectangle(sideBrush, Width - 2, 2, 1, Height - 4)
        End If
        g.DrawRectangle(New Pen(border), 0, 0, Width - 1, Height - 1)

        Dim textColor As Color = ButtonColor_Text
        If GetState() = ButtonState.Disabled Then textColor = Color.FromArgb(51, textColor)
        Dim format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        g.DrawString(ButtonText, Font, New SolidBrush(textColor), New RectangleF(0, 0, Width, Height), format)
    End Sub
#End Region

End Class
