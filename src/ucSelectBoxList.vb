Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class ucSelectBoxList

    ''' <summary>
    ''' 4x4 table of alpha values, indexed (row, col), that Paint applies to the Stroke colour for
    ''' the pixels of each rounded corner, mirrored into all four corners.
    ''' </summary>
    Private ColorMap(3, 3) As Byte

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ColorMap(0, 0) = 0
        ColorMap(0, 1) = 33
        ColorMap(0, 2) = 170
        ColorMap(0, 3) = 234
        ColorMap(1, 0) = 33
        ColorMap(1, 1) = 237
        ColorMap(1, 2) = 117
        ColorMap(1, 3) = 21
        ColorMap(2, 0) = 170
        ColorMap(2, 1) = 117
        ColorMap(2, 2) = 0
        ColorMap(2, 3) = 0
        ColorMap(3, 0) = 234
        ColorMap(3, 1) = 21
        ColorMap(3, 2) = 0
        ColorMap(3, 3) = 0
    End Sub

#Region "Properties"
    ''' <summary>
    ''' The default reaches the child panels, search box and scroll bar only through the Load
    ''' handler, because the setter does not run for a field initialiser.
    ''' </summary>
    Private _mFillColor As Color = Color.FromArgb(40, 40, 40)

    <Category("Appearance"), DisplayName("FillColor")> _
    Public Property FillColor() As Color
        Get
            Return _mFillColor
        End Get
        Set(ByVal value As Color)
            _mFillColor = value
            ' Child controls take the same colour so they blend into the painted body of the
            ' frame.
            PanelView.BackColor = value
            PanelContent.BackColor = value
            txtSearch.BackColor = value
            Me.SB.BackColor = value
            Refresh()
        End Set
    End Property

    Private _mStroke As Color = Color.FromArgb(60, 60, 60)
    <Category("Appearance"), DisplayName("Stroke")> _
    Public Property Stroke() As Color
        Get
            Return _mStroke
        End Get
        Set(ByVal value As Color)
            _mStroke = value
            Refresh()
        End Set
    End Property
    Private _mBackBitmap As New Bitmap(1, 1, Imaging.PixelFormat.Format24bppRgb)
    <Category("Appearance"), DisplayName("BackBitmap")> _
    Public Property BackBitmap() As Bitmap
        Get
            Return _mBackBitmap
        End Get
        Set(ByVal value As Bitmap)
            _mBackBitmap = value
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Stored only; nothing in this class reads it.
    ''' </summary>
    Private _mMaxItemView As Integer = 7
    <Category("Appearance"), DisplayName("MaxItemView")> _
    Public Property MaxItemView() As Integer
        Get
            Return _mMaxItemView
        End Get
        Set(ByVal value As Integer)
            _mMaxItemView = value
        End Set
    End Property
#End Region

    Private Sub ucSelectBoxList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PanelView.BackColor = FillColor
        PanelContent.BackColor = FillColor
        txtSearch.BackColor = FillColor
        Me.SB.BackColor = FillColor
    End Sub

    ''' <summary>
    ''' Each time the form is activated, the search box gets focus and an empty query, then opacity
    ''' rises in five steps with a pause before each. Each step halves the remaining gap to opaque:
    ''' 0.5, 0.75, 0.875, 0.9375, then 1.0.
    ''' </summary>
    Private Sub ucSelectBoxList_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        txtSearch.Focus()
        txtSearch.Value = String.Empty

        AppHost.Sleep(40)
        Opacity = 0.5

        AppHost.Sleep(40)
        Opacity = 0.75

        AppHost.Sleep(40)
        Opacity = 0.875

        AppHost.Sleep(40)
        Opacity = 0.9375

        AppHost.Sleep(40)
        Opacity = 1.0
    End Sub

    ''' <summary>
    ''' Losing activation, for example when the user clicks another window, hides the picker rather
    ''' than closing it, so the same instance can be shown again.
    ''' </summary>
    Private Sub ucSelectBoxList_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        Hide()

        AppNavigator.IsObjectOpen(1)
    End Sub

    ''' <summary>
    ''' Focus that lands on the form or the scroll bar is passed on to the search box, so typing
    ''' always goes to the query.
    ''' </summary>
    Private Sub ucSelectBoxList_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        txtSearch.Focus()
    End Sub

    Private Sub SB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SB.GotFocus
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' The search box spans the width minus a 10-pixel margin on each side. Example: at 207x164 the
    ''' search box is 187 wide, the view is 182x113, the content is 177 wide and the scroll bar sits
    ''' at x 192. At 58 pixels high or less there is no room under the search row, so the view
    ''' collapses to zero height.
    ''' </summary>
    Private Sub ucSelectBoxList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        txtSearch.Width = Width - 20
        If Height > 58 Then
            PanelView.Size = New Size(Width - 25, Height - 51)
            PanelContent.Width = PanelView.Width - 5

            SB.Height = PanelView.Height
            SB.Left = Width - 15
        Else
            PanelView.Height = 0
        End If
        Refresh()
    End Sub

#Region "Scrollbar Processing"
    ''' <summary>
    ''' The scroll bar measures the content height against the viewport height, both in pixels.
    ''' </summary>
    Private Sub PanelContent_ChangeSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelContent.Resize
        SB.ThumbSize = PanelContent.Height
    End Sub

    Private Sub PanelView_ChangeSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelView.Resize
        SB.ViewportSize = PanelView.Height
    End Sub

    Private Sub PanelView_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelView.MouseWheel
        ScrollByWheel(e)
    End Sub

    ''' <summary>
    ''' Scrolling also works while the pointer is over the query field.
    ''' </summary>
    Private Sub txtSearch_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSearch.MouseWheel
        ScrollByWheel(e)
    End Sub

    ''' <summary>
    ''' A wheel move up (positive Delta) scrolls back by one SmallChange and a move down scrolls
    ''' forward, whatever the size of Delta. The value then snaps to a multiple of SmallChange.
    ''' Example: with SmallChange 10, a value of 23 becomes 33 and then snaps to 30. Math.Round
    ''' rounds halves to even, so 25 snaps to 20. SmallChange must be nonzero, because CInt throws
    ''' on the non-finite result.
    ''' </summary>
    Private Sub ScrollByWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Delta > 0 Then
            SB.Value -= SB.SmallChange
        Else
            SB.Value += SB.SmallChange
        End If

        If SB.Value <> Math.Round(SB.Value / SB.SmallChange) * SB.SmallChange Then SB.Value = CInt(Math.Round(SB.Value / SB.SmallChange) * SB.SmallChange)
    End Sub
    ''' <summary>
    ''' Content moves up by the scroll value, so Value 30 shows the content from its 30th pixel row
    ''' downward.
    ''' </summary>
    Private Sub SB_Move() Handles SB.ScrollChanged
        PanelContent.Top = -SB.Value
    End Sub

#End Region

    Private Sub txtSearch_CloseRequest() Handles txtSearch.CloseRequest
        Hide()
    End Sub
    ''' <summary>
    ''' A left click inside the outer 4-pixel margin, which lies outside the painted border, hides
    ''' the picker. For example, e.X = 2 hides it, while e.X = 4 does not.
    ''' </summary>
    Private Sub ucSelectBoxList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If (Not ((e.X >= 4) And (e.X <= (Me.Width - 5)) And (e.Y >= 4) And (e.Y <= (Me.Height - 5)))) And (e.Button = System.Windows.Forms.MouseButtons.Left) Then Hide()
    End Sub
    ''' <summary>
    ''' The frame is drawn in layers, and each layer covers the one before it. First comes the
    ''' background bitmap. Then the body is filled in stepped rows (inset 8, 6 and 5 pixels at the
    ''' top and bottom edges, and 4 on the sides) to give rounded corners. One-pixel stroke lines
    ''' follow, then the corner pixels blended through ColorMap. Last comes the skin image: its
    ''' 10x10 corners sit at source offsets 0 and 11, and single-pixel strips from it are stretched
    ''' along each 4-pixel edge.
    ''' </summary>
    Private Sub ucSelectBoxList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim G As Graphics = e.Graphics
        G.DrawImageUnscaled(BackBitmap, New Point(0, 0))

        G.FillRectangle(New SolidBrush(FillColor), 8, 4, Width - 8 - 8, 1)
        G.FillRectangle(New SolidBrush(FillColor), 6, 5, Width - 8 - 4, 1)
        G.FillRectangle(New SolidBrush(FillColor), 5, 6, Width - 8 - 2, 2)
        G.FillRectangle(New SolidBrush(FillColor), 4, 8, Width - 8, Height - 16)

        G.FillRectangle(New SolidBrush(FillColor), 5, Height - 8, Width - 8 - 2, 2)
        G.FillRectangle(New SolidBrush(FillColor), 6, Height - 6, Width - 8 - 4, 1)
        G.FillRectangle(New SolidBrush(FillColor), 8, Height - 5, Width - 8 - 8, 1)

        G.FillRectangle(New SolidBrush(Stroke), 8, 4, Width - 8 - 8, 1)
        G.FillRectangle(New SolidBrush(Stroke), 4, 8, 1, Height - 8 - 8)
        G.FillRectangle(New SolidBrush(Stroke), Width - 5, 8, 1, Height - 8 - 8)
        G.FillRectangle(New SolidBrush(Stroke), 8, Height - 5, Width - 8 - 8, 1)

        For row = 0 To 4 - 1
            For col = 0 To 4 - 1
                G.FillRectangle(New SolidBrush(Color.FromArgb(ColorMap(row, col), Stroke)), col + 4, row + 4, 1, 1)
                G.FillRectangle(New SolidBrush(Color.FromArgb(ColorMap(row, col), Stroke)), Width - 1 - col - 4, row + 4, 1, 1)
                G.FillRectangle(New SolidBrush(Color.FromArgb(ColorMap(row, col), Stroke)), col + 4, Height - 1 - row - 4, 1, 1)
                G.FillRectangle(New SolidBrush(Color.FromArgb(ColorMap(row, col), Stroke)), Width - 1 - col - 4, Height - 1 - row - 4, 1, 1)
            Next
        Next

        G.DrawImage(ImageResources.GetPickerFrame(), 0, 0, New Rectangle(0, 0, 10, 10), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), Width - 10, 0, New Rectangle(11, 0, 10, 10), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), 0, Height - 10, New Rectangle(0, 11, 10, 10), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), Width - 10, Height - 10, New Rectangle(11, 11, 10, 10), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), New Rectangle(10, 0, Width - 20, 4), New Rectangle(10, 0, 1, 4), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), New Rectangle(0, 10, 4, Height - 20), New Rectangle(0, 10, 4, 1), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), New Rectangle(Width - 4, 10, 4, Height - 20), New Rectangle(17, 10, 4, 1), GraphicsUnit.Pixel)
        G.DrawImage(ImageResources.GetPickerFrame(), New Rectangle(10, Height - 4, Width - 20, 4), New Rectangle(10, 17, 1, 4), GraphicsUnit.Pixel)

        ' One-pixel separator in the search box colour at y 35, between the search row (y 10 to
        ' 30) and the item view, which starts at y 41.
        G.FillRectangle(New SolidBrush(txtSearch.BackgroundColor), 10, 35, Width - 20, 1)
    End Sub

End Class
