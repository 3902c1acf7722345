Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices

''' <summary>
''' State drives everything that is drawn: each setter stores its value and calls Refresh, and Paint
''' reads the stored fields back through the getters, so a change shows at once.
''' </summary>
<DefaultEvent("ItemSelected")> _
Public NotInheritable Class RoundedIconButton : Inherits UserControl
    Public Delegate Sub ClickedHandler()
    Public Delegate Sub HoverHandler()
    Public Custom Event ItemSelected As ClickedHandler
        AddHandler(ByVal value As ClickedHandler)
            Me.AddClicked(value)
        End AddHandler
        RemoveHandler(ByVal value As ClickedHandler)
            Me.RemoveClicked(value)
        End RemoveHandler
        RaiseEvent()
            If Me.clickedHandlers IsNot Nothing Then Me.clickedHandlers.Invoke()
        End RaiseEvent
    End Event
    ''' <summary>
    ''' Per-pixel alpha for one 4x4 corner, indexed (row, column) from the corner outward; Paint
    ''' mirrors it into all four corners over the highlight color.
    ''' </summary>
    Private cornerAlpha As Byte(,) = {{0, 33, 170, 234}, {33, 237, 117, 21}, {170, 117, 0, 0}, {234, 21, 0, 0}}
    ''' <summary>
    ''' Active draws the rounded highlight, Disabled dims the icon and text, and any other value
    ''' draws the plain fill.
    ''' </summary>
    Private state As ButtonState = ButtonState.Normal
    ''' <summary>
    ''' Highlight fill, used only in the Active state; the control's BackColor is used for the plain
    ''' fill and the masked corners.
    ''' </summary>
    Private backgroundColor As Color = Color.FromArgb(30, 30, 30)
    Private buttonText As String = StringResources.GetString(2086038480)
    Private textColor As Color = Color.FromArgb(148, 148, 148)
    ''' <summary>
    ''' Defaults to a 1x1 ARGB bitmap so Paint has an image to draw and measure before SetIcon is
    ''' called.
    ''' </summary>
    Private iconImage As New Bitmap(1, 1, PixelFormat.Format32bppArgb)
    ''' <summary>
    ''' Multicast delegate lists built by the Add and Remove methods below; Nothing while no handler
    ''' is registered.
    ''' </summary>
    Private clickedHandlers As ClickedHandler
    Private hoveredHandlers As HoverHandler
#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub ButtonLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Keeps the button out of the Tab order.
        SetTabStop(False)
    End Sub
#End Region
#Region "Getters & Setters - Properties"
    Public Function GetState() As ButtonState
        Return state
    End Function
    ''' <summary>
    ''' Hover handlers run before the state is stored and repainted, and they run on every call with
    ''' Active, even when the state is already Active.
    ''' </summary>
    Public Sub SetState(ByVal value As ButtonState)
        If value = ButtonState.Active Then
            Dim handler As HoverHandler = hoveredHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End If
        state = value : Refresh()
    End Sub
    ''' <summary>
    ''' Overridden so a change repaints, since the plain fill and the corner masks both use this
    ''' color.
    ''' </summary>
    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            Refresh()
        End Set
    End Property
    Public Function GetBackgroundColor() As Color
        Return backgroundColor
    End Function
    Public Sub SetBackgroundColor(ByVal value As Color)
        backgroundColor = value : Refresh()
    End Sub
    Public Function GetText() As String
        Return buttonText
    End Function
    Public Sub SetText(ByVal value As String)
        buttonText = value : Refresh()
    End Sub
    Public Function GetTextColor() As Color
        Return textColor
    End Function
    Public Sub SetTextColor(ByVal value As Color)
        textColor = value : Refresh()
    End Sub
    Public Function GetIcon() As Bitmap
        Return iconImage
    End Function
    Public Sub SetIcon(ByVal value As Bitmap)
        iconImage = value : Refresh()
    End Sub
    Public Function GetTabStop() As Object
        Return Me.TabStop
    End Function
    ''' <summary>
    ''' Takes Object and converts with CBool, so a value CBool cannot convert throws here.
    ''' </summary>
    Public Sub SetTabStop(ByVal value As Object)
        Me.TabStop = CBool(value)
    End Sub
#End Region
#Region "Events"
    ''' <summary>
    ''' Synchronized locks on the instance, so concurrent adds and removes cannot lose a handler;
    ''' removing a handler that was never added leaves the list unchanged, and removing the last one
    ''' leaves Nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddClicked(ByVal handler As ClickedHandler)
        clickedHandlers = CType([Delegate].Combine(clickedHandlers, handler), ClickedHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveClicked(ByVal handler As ClickedHandler)
        clickedHandlers = CType([Delegate].Remove(clickedHandlers, handler), ClickedHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddHovered(ByVal handler As HoverHandler)
        hoveredHandlers = CType([Delegate].Combine(hoveredHandlers, handler), HoverHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveHovered(ByVal handler As HoverHandler)
        hoveredHandlers = CType([Delegate].Remove(hoveredHandlers, handler), HoverHandler)
    End Sub
    Private Sub ButtonResize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Corner pixels are placed from Width and Height, so a resize needs a full repaint.
        Refresh()
    End Sub
    ''' <summary>
    ''' Re-enabling always returns to Normal, even with the pointer over the button, until the next
    ''' mouse move sets Active again.
    ''' </summary>
    Private Sub ButtonEnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            SetState(ButtonState.Normal)
        Else
            SetState(ButtonState.Disabled)
        End If
    End Sub
    Private Sub ButtonMouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        SetState(ButtonState.Active)
    End Sub
    Private Sub ButtonMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Restores Active when the state changed while the pointer stayed inside, as after
        ' re-enabling; the check keeps hover handlers from firing on every move.
        If GetState() <> ButtonState.Active Then SetState(ButtonState.Active)
    End Sub
    Private Sub ButtonMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Tag is set before the handlers run, so they can read it.
            Tag = StringResources.GetString(2086038467)
            ' Copied to a local so a concurrent RemoveClicked cannot set the field to Nothing
            ' between the check and the call.
            Dim handler As ClickedHandler = clickedHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End If
    End Sub
    Private Sub ButtonPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        If GetState() = ButtonState.Active Then
            Using backgroundBrush As New SolidBrush(GetBackgroundColor())
                g.FillRectangle(backgroundBrush, 0, 0, Me.Width, Me.Height)
            End Using
            ' First paint the outer corner pixels back to BackColor: at the top left, row 0 covers
            ' x 0-3, row 1 covers x 0-1, and rows 2 and 3 cover x 0 only; the other three corners
            ' mirror this.
            Dim cornerBrush As New SolidBrush(BackColor)
            g.FillRectangle(cornerBrush, 0, 0, 4, 1) : g.FillRectangle(cornerBrush, 0, 1, 2, 1)
            g.FillRectangle(cornerBrush, 0, 2, 1, 1) : g.FillRectangle(cornerBrush, 0, 3, 1, 1)
            g.FillRectangle(cornerBrush, Me.Width - 4, 0, 4, 1) : g.FillRectangle(cornerBrush, Me.Width - 2, 1, 2, 1)
            g.FillRectangle(cornerBrush, Me.Width - 1, 2, 1, 1) : g.FillRectangle(cornerBrush, Me.Width - 1, 3, 1, 1)
            g.FillRectangle(cornerBrush, 0, Me.Height - 4, 1, 1) : g.FillRectangle(cornerBrush, 0, Me.Height - 3, 1, 1)
            g.FillRectangle(cornerBrush, 0, Me.Height - 2, 2, 1) : g.FillRectangle(cornerBrush, 0, Me.Height - 1, 4, 1)
            g.FillRectangle(cornerBrush, Me.Width - 1, Me.Height - 4, 1, 1) : g.FillRectangle(cornerBrush, Me.Width - 1, Me.Height - 3, 1, 1)
            g.FillRectangle(cornerBrush, Me.Width - 2, Me.Height - 2, 2, 1) : g.FillRectangle(cornerBrush, Me.Width - 4, Me.Height - 1, 4, 1)
            cornerBrush.Dispose()
            ' Then blend the highlight color into each corner pixel at the table's alpha; for
            ' example, row 0, column 1 on a 100-pixel-wide button paints x=1 and x=98 (100-1-1),
            ' on both the top row y=0 and the bottom row y=Height-1.
            For row As Integer = 0 To 3
                For column As Integer = 0 To 3
                    Using blendBrush As New SolidBrush(Color.FromArgb(cornerAlpha(row, column), GetBackgroundColor()))
                        g.FillRectangle(blendBrush, column, row, 1, 1)
                        g.FillRectangle(blendBrush, Me.Width - 1 - column, row, 1, 1)
                        g.FillRectangle(blendBrush, column, Me.Height - 1 - row, 1, 1)
                        g.FillRectangle(blendBrush, Me.Width - 1 - column, Me.Height - 1 - row, 1, 1)
                    End Using
                Next
            Next
        Else
            Using backgroundBrush As New SolidBrush(BackColor)
                g.FillRectangle(backgroundBrush, 0, 0, Me.Width, Me.Height)
            End Using
        End If
        ' The icon sits at (3,3) at its own size, and the text starts at x=31, so an icon wider
        ' than 28 pixels runs under the label.
        g.DrawImageUnscaled(GetIcon(), New Point(3, 3))
        If GetState() = ButtonState.Disabled Then
            ' Covers the icon with BackColor at alpha 230 of 255, leaving about a tenth of it
            ' visible.
            Using coverBrush As New SolidBrush(Color.FromArgb(230, BackColor))
                g.FillRectangle(coverBrush, 3, 3, GetIcon().Width, GetIcon().Height)
            End Using
        End If
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Dim textBrush As SolidBrush
        If GetState() = ButtonState.Disabled Then
            ' Disabled text uses alpha 51, which is about 20% opacity.
            textBrush = New SolidBrush(Color.FromArgb(51, GetTextColor()))
        Else
            textBrush = New SolidBrush(GetTextColor())
        End If
        Using textFont As New Font(FontFamily.GenericSansSerif, 11.0!, FontStyle.Regular, GraphicsUnit.Pixel)
            g.DrawString(GetText(), textFont, textBrush, 31.0!, 4.0!)
        End Using
        textBrush.Dispose()
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Each listed message returns without reaching MyBase.WndProc, so the control never
        ' handles it; every other message goes through unchanged.
        If m.Msg = &H281 Then
            Return
        ElseIf m.Msg = &H207 Then
            Return
        ElseIf m.Msg = &H204 Then
            Return
        ElseIf m.Msg = &H209 Then
            Return
        ElseIf m.Msg = &H206 Then
            Return
        ElseIf m.Msg = &H203 Then
            Return
        Else
            MyBase.WndProc(m)
        End If
    End Sub
#End Region
End Class
