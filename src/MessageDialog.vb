Partial Public NotInheritable Class MessageDialog
    Inherits Form

#Region " Declarations "
    ''' <summary>
    ''' Caption strip in client coordinates. WndProc hit-tests the cursor against it to decide
    ''' whether a press drags the window.
    ''' </summary>
    Private captionBounds As Rectangle
    ''' <summary>
    ''' The button handlers set this before calling Close, so a caller reading it after the dialog
    ''' closes sees which button was pressed.
    ''' </summary>
    Public Result As DialogLauncher.DialogOutcome
#End Region

#Region " Constructors "
    Public Sub New()
        MyBase.New()
        Call InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows only the buttons that buttons names, right-aligned in one row 15 pixels under the
    ''' message, and sizes the form to the message (or to the row, if wider) before the corners are
    ''' cut, since ApplyRoundedCorners reads the final size.
    ''' </summary>
    Public Sub New(ByVal title As String, ByVal text As String, ByVal icon As DialogLauncher.DialogIcon, ByVal buttons As DialogLauncher.DialogButtons)
        Me.New()
        Me.Text = title
        lblMessage.Text = text
        Select Case icon
            Case DialogLauncher.DialogIcon.Information : picIcon.Image = ImageResources.GetInformationIcon()
            Case DialogLauncher.DialogIcon.Warning : picIcon.Image = ImageResources.GetWarningIcon()
            Case DialogLauncher.DialogIcon.Error : picIcon.Image = ImageResources.GetErrorIcon()
        End Select
        Dim shown() As DialogButton
        Select Case buttons
            Case DialogLauncher.DialogButtons.OK : shown = New DialogButton() {btnOk}
            Case DialogLauncher.DialogButtons.OKCancel : shown = New DialogButton() {btnOk, btnCancel}
            Case DialogLauncher.DialogButtons.RetryCancel : shown = New DialogButton() {btnRetry, btnCancel}
            Case DialogLauncher.DialogButtons.YesNo : shown = New DialogButton() {btnYes, btnNo}
            Case DialogLauncher.DialogButtons.YesNoCancel : shown = New DialogButton() {btnYes, btnNo, btnCancel}
            Case Else : shown = New DialogButton() {btnRetry, btnRestart, btnExit}
        End Select
        For Each button As DialogButton In New DialogButton() {btnOk, btnRetry, btnCancel, btnExit, btnYes, btnNo, btnRestart}
            button.Visible = Array.IndexOf(shown, button) >= 0
        Next
        ' Buttons are 75 pixels wide with 6 pixels between them.
        Dim rowWidth As Integer = shown.Length * 81 - 6
        Dim top As Integer = Math.Max(lblMessage.Bottom, picIcon.Bottom) + 15
        Me.ClientSize = New Size(Math.Max(lblMessage.Right + 20, rowWidth + 40), top + 23 + 15)
        For index As Integer = 0 To shown.GetUpperBound(0)
            shown(index).Location = New Point(Me.ClientSize.Width - 20 - rowWidth + index * 81, top)
        Next
        ' The caption strip is the 39-pixel top band that Paint draws the title in.
        captionBounds = New Rectangle(0, 0, Me.Width, 39)
        ApplyRoundedCorners()
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Cuts a stepped notch out of each corner: 5 pixels on the outer row, then 3, then 2, then 1
    ''' pixel on the next two rows. At the top-left this removes (0–4,0), (0–2,1), (0–1,2) and
    ''' (0,3–4). The other corners mirror this from Width and Height, so it must run after the final
    ''' size is set.
    ''' </summary>
    Private Sub ApplyRoundedCorners()
        Dim formRegion As New Region(New Rectangle(0, 0, Width, Height))
        formRegion.Exclude(New Rectangle(0, 0, 5, 1))
        formRegion.Exclude(New Rectangle(0, 1, 3, 1))
        formRegion.Exclude(New Rectangle(0, 2, 2, 1))
        formRegion.Exclude(New Rectangle(0, 3, 1, 2))
        formRegion.Exclude(New Rectangle(Width - 5, 0, 5, 1))
        formRegion.Exclude(New Rectangle(Width - 3, 1, 3, 1))
        formRegion.Exclude(New Rectangle(Width - 2, 2, 2, 1))
        formRegion.Exclude(New Rectangle(Width - 1, 3, 1, 2))
        formRegion.Exclude(New Rectangle(0, Height - 5, 1, 2))
        formRegion.Exclude(New Rectangle(0, Height - 3, 2, 1))
        formRegion.Exclude(New Rectangle(0, Height - 2, 3, 1))
        formRegion.Exclude(New Rectangle(0, Height - 1, 5, 1))
        formRegion.Exclude(New Rectangle(Width - 1, Height - 5, 1, 2))
        formRegion.Exclude(New Rectangle(Width - 2, Height - 3, 2, 1))
        formRegion.Exclude(New Rectangle(Width - 3, Height - 2, 3, 1))
        formRegion.Exclude(New Rectangle(Width - 5, Height - 1, 5, 1))
        Region = formRegion
    End Sub
#End Region

#Region " WndProc (Handles Form Movement) "
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' 163 is the Windows non-client left double-click message. Swallowing it inside the
        ' caption strip stops the default double-click handling there.
        If m.Msg = 163 Then
            ' LParam holds screen coordinates: x in the low 16 bits and y in the high 16 bits. The
            ' Point(Int32) constructor splits them the same way.
            Dim point As Point = Me.PointToClient(New Point(m.LParam.ToInt32))
            If captionBounds.Contains(point) Then Exit Sub
        End If
        ' 132 is the Windows hit-test message. Base handling is skipped for it, so every point
        ' reports as either caption (2) or client (1). A press on the caption drags the window,
        ' and no edge reports a resize border.
        If m.Msg = 132 Then
            Dim point As Point = PointToClient(New Point(m.LParam.ToInt32))
            m.Result = New IntPtr(If(captionBounds.Contains(point), 2, 1))
        Else
            MyBase.WndProc(m)
        End If
    End Sub
#End Region

#Region " Event Definitions "
    Private Sub MessageDialog_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Using backgroundBrush As New SolidBrush(Color.FromArgb(50, 50, 50))
            g.FillRectangle(backgroundBrush, New Rectangle(0, 0, Width, Height))
        End Using
        ' Nine-slice frame from a 20×49 bitmap. The 10×39 top corners and 10×10 bottom corners are
        ' copied as they are. One-pixel strips are stretched along the edges between them. With a
        ' height of 345, the side strips cover y 39–334 and the bottom row starts at 335.
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, 0, 10, 39), New Rectangle(0, 0, 10, 39), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, 0, 10, 39), New Rectangle(10, 0, 10, 39), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(10, 0, Width - 20, 39), New Rectangle(9, 0, 1, 39), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, 39, 10, Height - 49), New Rectangle(0, 38, 10, 1), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, 39, 10, Height - 49), New Rectangle(10, 38, 10, 1), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(0, Height - 10, 10, 10), New Rectangle(0, 39, 10, 10), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(Width - 10, Height - 10, 10, 10), New Rectangle(10, 39, 10, 10), GraphicsUnit.Pixel)
        g.DrawImage(ImageResources.GetDialogFrame(), New Rectangle(10, Height - 10, Width - 20, 10), New Rectangle(9, 39, 1, 10), GraphicsUnit.Pixel)
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' The caption text is drawn at (7,6) with a 14-pixel font in 30%-alpha white, so it sits
        ' inside the 39-pixel top band.
        Using captionFont As New Font(StringResources.GetString(2086014302), 14, FontStyle.Regular, GraphicsUnit.Pixel), captionBrush As New SolidBrush(Color.FromArgb(77, 255, 255, 255))
            g.DrawString(Text, captionFont, captionBrush, New Point(7, 6))
        End Using
    End Sub
#End Region

#Region " Control Event Definitions "
    ''' <summary>
    ''' Each handler records its outcome before Close, so Result is already set when the dialog
    ''' shuts.
    ''' </summary>
    Private Sub btnOk_ButtonClick() Handles btnOk.ButtonClick
        Result = DialogLauncher.DialogOutcome.OK : Me.Close()
    End Sub
    Private Sub btnRetry_ButtonClick() Handles btnRetry.ButtonClick
        Result = DialogLauncher.DialogOutcome.Retry : Me.Close()
    End Sub
    Private Sub btnCancel_ButtonClick() Handles btnCancel.ButtonClick
        Result = DialogLauncher.DialogOutcome.Cancel : Me.Close()
    End Sub
    Private Sub btnExit_ButtonClick() Handles btnExit.ButtonClick
        Result = DialogLauncher.DialogOutcome.[Exit] : Me.Close()
    End Sub
    Private Sub btnYes_ButtonClick() Handles btnYes.ButtonClick
        Result = DialogLauncher.DialogOutcome.Yes : Me.Close()
    End Sub
    Private Sub btnNo_ButtonClick() Handles btnNo.ButtonClick
        Result = DialogLauncher.DialogOutcome.No : Me.Close()
    End Sub
    Private Sub btnRestart_ButtonClick() Handles btnRestart.ButtonClick
        Result = DialogLauncher.DialogOutcome.Restart : Me.Close()
    End Sub
#End Region

End Class
