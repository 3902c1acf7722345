''' <summary>
''' Draws a borderless, always-on-top frame with stepped rounded corners and a see-through middle.
''' Load cuts the window region to the frame shape. Shown grows the window from a 41-pixel square
''' to targetSize while fading it toward half opacity. Paint fills the region and traces the outer
''' and inner borders. Paint reads both colours through their getters, so each setter repaints at
''' once.
''' </summary>
Public NotInheritable Class PopupForm

#Region "Public Properties and Functions"

    Private backgroundColor As Color, borderColor As Color
    ''' <summary>
    ''' Final size for the Shown animation: the width is reached first, then the height.
    ''' </summary>
    Dim targetSize As Size

    Public Function GetBackgroundColor() As Color
        Return Me.backgroundColor
    End Function

    Public Sub SetBackgroundColor(ByVal value As Color)
        backgroundColor = value
        ' Refresh repaints synchronously, so the new colour is on screen before the setter
        ' returns.
        Me.Refresh()
    End Sub

    Public Function GetBorderColor() As Color
        Return Me.borderColor
    End Function

    Public Sub SetBorderColor(ByVal value As Color)
        borderColor = value
        Me.Refresh()
    End Sub

#End Region

#Region "Form Events"

    Private Sub PopupForm_Load(ByVal s As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Make the form nice and round!
        CreateTheRegion()

        'Refresh the form
        Me.Refresh()

    End Sub

    Private Sub PopupForm_Shown(ByVal s As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Fade target is half opacity, and each step closes half the remaining gap: 0.001 becomes
        ' 0.2505, 0.37525, 0.437625 and 0.4688, then is set to exactly 0.5.
        Dim dOpacity As Double = 1 / 2
        Const dStart As Double = 0.001
        ' The caller's size is the one to grow toward.
        targetSize = Me.Size

        'Make the window really small and completely transparent before we prepare to show it
        Me.Opacity = dStart
        Me.Size = New Size(41, 41)

        'Animate Window Sliding It Open + Also Fade
        AppHost.Delay(40)
        ' Each step adds half the remaining width. With a 292-pixel target the width goes 41, 166,
        ' 229, 260, 276, and the last step sets it exactly, because halving alone never closes the
        ' gap.
        Me.Width = CInt(((targetSize.Width - Me.Width) / 2) + Me.Width)
        Me.Opacity = ((dOpacity - Me.Opacity) / 2) + Me.Opacity
        AppHost.Delay(40)
        Me.Width = CInt(((targetSize.Width - Me.Width) / 2) + Me.Width)
        Me.Opacity = ((dOpacity - Me.Opacity) / 2) + Me.Opacity
        AppHost.Delay(40)
        Me.Width = CInt(((targetSize.Width - Me.Width) / 2) + Me.Width)
        Me.Opacity = ((dOpacity - Me.Opacity) / 2) + Me.Opacity
        AppHost.Delay(40)
        Me.Width = CInt(((targetSize.Width - Me.Width) / 2) + Me.Width)
        Me.Opacity = ((dOpacity - Me.Opacity) / 2) + Me.Opacity
        AppHost.Delay(40)
        Me.Width = targetSize.Width
        Me.Opacity = dOpacity
        AppHost.Delay(40)
        ' Height grows in the same halving steps only after width and opacity are done, so the
        ' frame slides open sideways and then drops down.
        Me.Height = CInt(((targetSize.Height - Me.Height) / 2) + Me.Height)
        AppHost.Delay(40)
        Me.Height = CInt(((targetSize.Height - Me.Height) / 2) + Me.Height)
        AppHost.Delay(40)
        Me.Height = CInt(((targetSize.Height - Me.Height) / 2) + Me.Height)
        AppHost.Delay(40)
        Me.Height = CInt(((targetSize.Height - Me.Height) / 2) + Me.Height)
        AppHost.Delay(40)
        Me.Height = targetSize.Height

    End Sub

    Private Sub CreateTheRegion()

        ' Starts from the full client rectangle and removes pixels. At each corner the removed
        ' rows are 5, 3, 2, 1 and 1 pixels wide, which gives a stepped curve.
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

        ' Cuts away everything more than 20 pixels in from the edges, so only a 20-pixel band is
        ' part of the window and the middle is not. This assumes Width and Height are above 40.
        myRegion.Exclude(New Rectangle(20, 20, Me.Width - 40, Me.Height - 40))

        Me.Region = myRegion
    End Sub

    ''' <summary>
    ''' The background fill covers the whole client area, but only the region shows. The outer
    ''' border runs one pixel inside the cut corners, so it follows the stepped edge.
    ''' </summary>
    Private Sub PopupForm_Paint(ByVal s As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim gGraphics As Graphics = e.Graphics

        gGraphics.FillRectangle(New SolidBrush(GetBackgroundColor()), 0, 0, Me.Width, Me.Height)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 5, 0, Me.Width - 10, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 3, 1, 2, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 2, 2, 1, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 1, 3, 1, 2)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 0, 5, 1, Me.Height - 10)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 5, 1, 2, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 3, 2, 1, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 2, 3, 1, 2)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 1, 5, 1, Me.Height - 10)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 1, Me.Height - 5, 1, 2)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 2, Me.Height - 3, 1, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 3, Me.Height - 2, 2, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 2, Me.Height - 5, 1, 2)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 3, Me.Height - 3, 1, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 5, Me.Height - 2, 2, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 5, Me.Height - 1, Me.Width - 10, 1)

        ' Inner border on the first row and column outside the hole, with its corners left open,
        ' outlining the hole's edge.
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 22, 19, Me.Width - 44, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 19, 22, 1, Me.Height - 44)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 20, 22, 1, Me.Height - 44)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 22, Me.Height - 20, Me.Width - 44, 1)

        ' Short 11-pixel ticks cross the band near each corner, 20 pixels in from the edges. They
        ' are vertical in the top and bottom bands and horizontal in the side bands.
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 20, 7, 1, 11)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 21, 7, 1, 11)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 20, Me.Height - 18, 1, 11)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 21, Me.Height - 18, 1, 11)

        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 7, 20, 11, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 18, 20, 11, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), 7, Me.Height - 21, 11, 1)
        gGraphics.FillRectangle(New SolidBrush(GetBorderColor()), Me.Width - 18, Me.Height - 21, 11, 1)

    End Sub

#End Region

End Class
