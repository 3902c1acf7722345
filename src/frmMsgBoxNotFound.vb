Imports System.Drawing.Text

''' <summary>
''' Shows a borderless dark message box in two layouts: the link swaps the short panel for the
''' advice panel, enlarges the form to 313 pixels high and moves focus to the second OK button,
''' while either OK closes the form. The window shape comes from a region with stepped corners, and
''' the frame and title are painted over a flat fill. WndProc shares the captionBounds rectangle for
''' both dragging and double-click suppression.
''' </summary>
Public Class frmMsgBoxNotFound

    ''' <summary>
    ''' Client-space rectangle that WndProc reports as caption, read by both the hit-test and the
    ''' double-click check.
    ''' </summary>
    Private captionBounds As Rectangle

    ''' <summary>
    ''' The designer lays the two panels side by side; the form opens with only the short panel,
    ''' sized to it with the same 12-pixel margin all round, and the advice panel waiting hidden in
    ''' its place. The caption strip is the margin above the panels, the only part of the top edge
    ''' that the form itself receives.
    ''' </summary>
    Private Sub frmMsgBoxNotFound_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PExtended.Visible = False
        PExtended.Location = PInitial.Location
        Me.ClientSize = New Size(PInitial.Right + PInitial.Left, PInitial.Bottom + PInitial.Top)
        captionBounds = New Rectangle(0, 0, Me.Width, PInitial.Top)
    End Sub

    Private Sub frmMsgBoxNotFound_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnOk1.Focus()
    End Sub
    ''' <summary>
    ''' Removes stepped strips at each corner from the full bounds, giving rounded corners; top-left
    ''' drops 5 pixels of row 0, 3 of row 1, 2 of row 2 and 1 of rows 3 to 4, mirrored from Width
    ''' and Height elsewhere.
    ''' </summary>
    Private Sub frmMsgBoxNotFound_SizeChanged() Handles Me.SizeChanged
        Dim r As New Rectangle(0, 0, Width, Height)
        Dim reg As New Region(r)

        reg.Exclude(New Rectangle(0, 0, 5, 1))
        reg.Exclude(New Rectangle(0, 1, 3, 1))
        reg.Exclude(New Rectangle(0, 2, 2, 1))
        reg.Exclude(New Rectangle(0, 3, 1, 2))

        reg.Exclude(New Rectangle(Width - 5, 0, 5, 1))
        reg.Exclude(New Rectangle(Width - 3, 1, 3, 1))
        reg.Exclude(New Rectangle(Width - 2, 2, 2, 1))
        reg.Exclude(New Rectangle(Width - 1, 3, 1, 2))

        reg.Exclude(New Rectangle(0, Height - 5, 1, 2))
        reg.Exclude(New Rectangle(0, Height - 3, 2, 1))
        reg.Exclude(New Rectangle(0, Height - 2, 3, 1))
        reg.Exclude(New Rectangle(0, Height - 1, 5, 1))

        reg.Exclude(New Rectangle(Width - 1, Height - 5, 1, 2))
        reg.Exclude(New Rectangle(Width - 2, Height - 3, 2, 1))
        reg.Exclude(New Rectangle(Width - 3, Height - 2, 3, 1))
        reg.Exclude(New Rectangle(Width - 5, Height - 1, 5, 1))

        Me.Region = reg
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &HA3 is WM_NCLBUTTONDBLCLK; inside the caption rectangle it is swallowed, and elsewhere
        ' it falls to the Else branch and MyBase.
        If m.Msg = &HA3 Then 'Catch Doubleclick on the Window and stop it !
            ' LParam holds screen x in its low word and y in its high word, which Point(Integer)
            ' unpacks.
            Dim point As Point = Me.PointToClient(New Point(m.LParam.ToInt32))
            If captionBounds.Contains(point) Then Exit Sub
        End If
        ' &H84 is WM_NCHITTEST; 2 (HTCAPTION) makes that area drag the form, 1 (HTCLIENT) covers
        ' everything else, and MyBase never sees this message.
        If m.Msg = &H84 Then
            Dim point As Point = Me.PointToClient(New Point(m.LParam.ToInt32))
            If captionBounds.Contains(point) Then
                m.Result = 2
            Else
                m.Result = 1
            End If
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub frmMsgBoxNotFound_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        With e.Graphics

            Using backgroundBrush As New SolidBrush(Color.FromArgb(50, 50, 50))
                .FillRectangle(backgroundBrush, New Rectangle(0, 0, Me.Width, Me.Height))
            End Using

            ' Draw upper-left corner of the border image to the upper-left 
            ' corner of the destination point.
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, 0, 10, 39), New Rectangle(0, 0, 10, 39), GraphicsUnit.Pixel)

            ' Draw top brder
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, 0, 10, 39), New Rectangle(10, 0, 10, 39), GraphicsUnit.Pixel)
            ' Stretches the one-pixel column at source x=9 between the 10-pixel corners; a
            ' 420-wide form fills 400 pixels.
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(10, 0, Width - 20, 39), New Rectangle(9, 0, 1, 39), GraphicsUnit.Pixel)

            ' Draw left brder
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, 39, 10, Height - 49), New Rectangle(0, 38, 10, 1), GraphicsUnit.Pixel)

            ' Draw right brder
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, 39, 10, Height - 49), New Rectangle(10, 38, 10, 1), GraphicsUnit.Pixel)

            ' Draw lower-left corner of the border image to the lower-left 
            ' corner of the destination.
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, Height - 10, 10, 10), New Rectangle(0, 39, 10, 10), GraphicsUnit.Pixel)

            ' Draw lower-right corner of the border image to the lower-right
            ' corner of the destination.
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, Height - 10, 10, 10), New Rectangle(10, 39, 10, 10), GraphicsUnit.Pixel)

            ' Draw lower border of the source iamge to the lower border
            ' of the destination image.
            .DrawImage(ImageResources.GetDialogFrame(), New Rectangle(10, Height - 10, Width - 20, 10), New Rectangle(9, 39, 1, 10), GraphicsUnit.Pixel)

            .TextRenderingHint = TextRenderingHint.AntiAlias
            ' Draws the form's Text in white at alpha 77.
            Using captionFont As New Font("Segoe UI", 14, FontStyle.Regular, GraphicsUnit.Pixel), captionBrush As New SolidBrush(Color.FromArgb(77, 255, 255, 255))
                .DrawString(Text, captionFont, captionBrush, New Point(7, 6))
            End Using


        End With
    End Sub

    Private Sub btnOk1_Click() Handles BtnOk1.ButtonClick
        Me.Close()
    End Sub

    Private Sub lnkShowOtherSolutions_Click() Handles LnkShowOtherSolutions.Clicked
        ' 313 covers the extended panel's bottom edge at 12 + 254 = 266 plus margin.
        Me.Height = 313
        PExtended.Visible = True
        PInitial.Visible = False
        ' BtnOk1 is now hidden, so focus moves to the visible OK button.
        BtnOk2.Focus()
        ' Repaints the frame for the new height.
        Invalidate()
    End Sub

    Private Sub btnOk2_Click() Handles BtnOk2.ButtonClick
        Me.Close()
    End Sub

End Class
