<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MessageDialog
    Inherits Form

#Region " Declarations "
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblMessage As Label
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents btnOk As DialogButton
    Friend WithEvents btnRetry As DialogButton
    Friend WithEvents btnCancel As DialogButton
    Friend WithEvents btnExit As DialogButton
    Friend WithEvents btnYes As DialogButton
    Friend WithEvents btnNo As DialogButton
    Friend WithEvents btnRestart As DialogButton
#End Region

#Region " Methods "
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblMessage = New Label()
        Me.picIcon = New PictureBox()
        Me.btnExit = New DialogButton()
        Me.btnCancel = New DialogButton()
        Me.btnRetry = New DialogButton()
        Me.btnOk = New DialogButton()
        Me.btnYes = New DialogButton()
        Me.btnNo = New DialogButton()
        Me.btnRestart = New DialogButton()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.ForeColor = Color.FromArgb(112, 112, 112)
        Me.lblMessage.Location = New Point(57, 44)
        Me.lblMessage.MaximumSize = New Size(550, 0)
        Me.lblMessage.MinimumSize = New Size(0, 32)
        Me.lblMessage.Name = StringResources.GetString(2086018428)
        Me.lblMessage.Size = New Size(310, 32)
        Me.lblMessage.TabIndex = 99
        Me.lblMessage.Text = StringResources.GetString(2086018319)
        Me.lblMessage.TextAlign = ContentAlignment.MiddleLeft
        '
        'picIcon
        '
        Me.picIcon.BackColor = Color.FromArgb(50, 50, 50)
        Me.picIcon.Image = ImageResources.GetInformationIcon()
        Me.picIcon.Location = New Point(15, 44)
        Me.picIcon.Name = StringResources.GetString(2086018497)
        Me.picIcon.Size = New Size(32, 32)
        Me.picIcon.TabIndex = 110
        Me.picIcon.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.BackgroundImageLayout = ImageLayout.None
        Me.btnExit.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnExit.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnExit.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnExit.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnExit.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnExit.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnExit.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnExit.ButtonText = StringResources.GetString(2086018519)
        Me.btnExit.Location = New Point(60, 231)
        Me.btnExit.MaximumSize = New Size(10000, 23)
        Me.btnExit.MinimumSize = New Size(10, 23)
        Me.btnExit.Name = StringResources.GetString(2086018536)
        Me.btnExit.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnExit.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnExit.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnExit.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnExit.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnExit.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnExit.Size = New Size(75, 23)
        Me.btnExit.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImageLayout = ImageLayout.None
        Me.btnCancel.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnCancel.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnCancel.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnCancel.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnCancel.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnCancel.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnCancel.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnCancel.ButtonText = StringResources.GetString(2086018558)
        Me.btnCancel.Location = New Point(60, 202)
        Me.btnCancel.MaximumSize = New Size(10000, 23)
        Me.btnCancel.MinimumSize = New Size(10, 23)
        Me.btnCancel.Name = StringResources.GetString(2086018445)
        Me.btnCancel.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnCancel.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnCancel.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnCancel.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnCancel.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnCancel.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnCancel.Size = New Size(75, 23)
        Me.btnCancel.TabIndex = 4
        '
        'btnRetry
        '
        Me.btnRetry.BackgroundImageLayout = ImageLayout.None
        Me.btnRetry.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnRetry.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnRetry.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnRetry.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnRetry.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnRetry.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnRetry.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnRetry.ButtonText = StringResources.GetString(2086018461)
        Me.btnRetry.Location = New Point(60, 173)
        Me.btnRetry.MaximumSize = New Size(10000, 23)
        Me.btnRetry.MinimumSize = New Size(10, 23)
        Me.btnRetry.Name = StringResources.GetString(2086018449)
        Me.btnRetry.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnRetry.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnRetry.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnRetry.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnRetry.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnRetry.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnRetry.Size = New Size(75, 23)
        Me.btnRetry.TabIndex = 2
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = ImageLayout.None
        Me.btnOk.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnOk.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnOk.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnOk.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnOk.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnOk.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnOk.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnOk.ButtonText = StringResources.GetString(2086012279)
        Me.btnOk.Location = New Point(60, 144)
        Me.btnOk.MaximumSize = New Size(10000, 23)
        Me.btnOk.MinimumSize = New Size(10, 23)
        Me.btnOk.Name = StringResources.GetString(2086018470)
        Me.btnOk.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnOk.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnOk.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnOk.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnOk.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnOk.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnOk.Size = New Size(75, 23)
        Me.btnOk.TabIndex = 1
        '
        'btnYes
        '
        Me.btnYes.BackgroundImageLayout = ImageLayout.None
        Me.btnYes.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnYes.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnYes.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnYes.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnYes.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnYes.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnYes.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnYes.ButtonText = StringResources.GetString(2086018490)
        Me.btnYes.Location = New Point(60, 260)
        Me.btnYes.MaximumSize = New Size(10000, 23)
        Me.btnYes.MinimumSize = New Size(10, 23)
        Me.btnYes.Name = StringResources.GetString(2086018124)
        Me.btnYes.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnYes.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnYes.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnYes.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnYes.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnYes.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnYes.Size = New Size(75, 23)
        Me.btnYes.TabIndex = 6
        '
        'btnNo
        '
        Me.btnNo.BackgroundImageLayout = ImageLayout.None
        Me.btnNo.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnNo.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnNo.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnNo.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnNo.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnNo.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnNo.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnNo.ButtonText = StringResources.GetString(2086018115)
        Me.btnNo.Location = New Point(60, 289)
        Me.btnNo.MaximumSize = New Size(10000, 23)
        Me.btnNo.MinimumSize = New Size(10, 23)
        Me.btnNo.Name = StringResources.GetString(2086018138)
        Me.btnNo.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnNo.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnNo.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnNo.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnNo.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnNo.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnNo.Size = New Size(75, 23)
        Me.btnNo.TabIndex = 7
        '
        'btnRestart
        '
        Me.btnRestart.BackgroundImageLayout = ImageLayout.None
        Me.btnRestart.ButtonColor_Border = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor_Border_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor_Border_Highlighted = Color.FromArgb(77, 255, 255, 255)
        Me.btnRestart.ButtonColor_Border_Pressed = Color.FromArgb(60, 60, 60)
        Me.btnRestart.ButtonColor_Fill_Disabled = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor_Fill_Highlighted_Bottom = Color.FromArgb(85, 85, 85)
        Me.btnRestart.ButtonColor_Fill_Highlighted_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor_Fill_Normal_Bottom = Color.FromArgb(105, 105, 105)
        Me.btnRestart.ButtonColor_Fill_Normal_Top = Color.FromArgb(65, 65, 65)
        Me.btnRestart.ButtonColor_Fill_Pressed_Bottom = Color.FromArgb(55, 55, 55)
        Me.btnRestart.ButtonColor_Fill_Pressed_Top = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor_Text = Color.FromArgb(105, 105, 105)
        Me.btnRestart.ButtonText = StringResources.GetString(2086018158)
        Me.btnRestart.Location = New Point(141, 173)
        Me.btnRestart.MaximumSize = New Size(10000, 23)
        Me.btnRestart.MinimumSize = New Size(10, 23)
        Me.btnRestart.Name = StringResources.GetString(2086018172)
        Me.btnRestart.NormalBorderColor_Dark = Color.FromArgb(65, 65, 65)
        Me.btnRestart.NormalBorderColor_Light = Color.FromArgb(55, 55, 55)
        Me.btnRestart.NormalFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.NormalFillColor_Top = Color.FromArgb(85, 85, 85)
        Me.btnRestart.PressedBorderColor_Dark = Color.FromArgb(85, 85, 85)
        Me.btnRestart.PressedBorderColor_Light = Color.FromArgb(70, 70, 70)
        Me.btnRestart.PressedFillColor_Bottom = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.PressedFillColor_Top = Color.FromArgb(105, 105, 105)
        Me.btnRestart.Size = New Size(75, 23)
        Me.btnRestart.TabIndex = 3
        '
        'MessageDialog
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.FromArgb(50, 50, 50)
        Me.ClientSize = New Size(473, 345)
        Me.Controls.Add(Me.btnRestart)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRetry)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.lblMessage)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(200, 0)
        Me.Name = StringResources.GetString(2086018063)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
