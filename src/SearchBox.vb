''' <summary>
''' A one-line query field: a borderless TextBox over a painted background. Escape raises
''' CloseRequest; focus given to the box goes to its text field, and the field's wheel input is
''' raised as the box's own MouseWheel, so the picker holding it scrolls.
''' </summary>
Public Class SearchBox
    Inherits UserControl

    Public Event CloseRequest()

    Private WithEvents field As New TextBox
    Private backImageField As Image
    Private iconImageField As Image
    Private borderColorField As Color = Color.FromArgb(30, 30, 30)
    Private backgroundColorField As Color = Color.FromArgb(50, 50, 50)

    Public Sub New()
        Me.DoubleBuffered = True
        field.BorderStyle = BorderStyle.None
        field.BackColor = backgroundColorField
        Me.Controls.Add(field)
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Stretched over the whole box, under the border and the icon.
    ''' </summary>
    Public Property BackImage As Image
        Get
            Return backImageField
        End Get
        Set(ByVal value As Image)
            backImageField = value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Drawn at its own size at the right end, centred vertically.
    ''' </summary>
    Public Property IconImage As Image
        Get
            Return iconImageField
        End Get
        Set(ByVal value As Image)
            iconImageField = value
            SearchBox_Resize(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property BorderColor As Color
        Get
            Return borderColorField
        End Get
        Set(ByVal value As Color)
            borderColorField = value
            Refresh()
        End Set
    End Property

    Public Property BackgroundColor As Color
        Get
            Return backgroundColorField
        End Get
        Set(ByVal value As Color)
            backgroundColorField = value
            field.BackColor = value
            Refresh()
        End Set
    End Property

    Public Property TextColor As Color
        Get
            Return field.ForeColor
        End Get
        Set(ByVal value As Color)
            field.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' The query text.
    ''' </summary>
    Public Property Value As String
        Get
            Return field.Text
        End Get
        Set(ByVal newValue As String)
            field.Text = newValue
        End Set
    End Property
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' The field is inset 4 pixels and stops short of the icon.
    ''' </summary>
    Private Sub SearchBox_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Dim iconWidth As Integer = 0
        If iconImageField IsNot Nothing Then iconWidth = iconImageField.Width + 4
        field.Bounds = New Rectangle(4, (Height - field.Height) \ 2, Math.Max(0, Width - 8 - iconWidth), field.Height)
        Refresh()
    End Sub

    Private Sub SearchBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        field.Focus()
    End Sub

    Private Sub field_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles field.MouseWheel
        Me.OnMouseWheel(e)
    End Sub

    Private Sub field_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles field.KeyDown
        If e.KeyCode = Keys.Escape Then RaiseEvent CloseRequest()
    End Sub

    Private Sub SearchBox_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        g.Clear(BackgroundColor)
        If BackImage IsNot Nothing Then g.DrawImage(BackImage, 0, 0, Width, Height)
        g.DrawRectangle(New Pen(BorderColor), 0, 0, Width - 1, Height - 1)
        If IconImage IsNot Nothing Then g.DrawImageUnscaled(IconImage, Width - 4 - IconImage.Width, (Height - IconImage.Height) \ 2)
    End Sub
#End Region

End Class
