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
        Me.picIcon.Image = ImageResources.GetBitmap24()
        Me.picIcon.Location = New Point(15, 44)
        Me.picIcon.Name = StringResources.GetString(2086018497)
        Me.picIcon.Size = New Size(32, 32)
        Me.picIcon.TabIndex = 110
        Me.picIcon.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.BackgroundImageLayout = ImageLayout.None
        Me.btnExit.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnExit.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnExit.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnExit.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnExit.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnExit.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnExit.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnExit.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnExit.ButtonText = StringResources.GetString(2086018519)
        Me.btnExit.Location = New Point(60, 231)
        Me.btnExit.MaximumSize = New Size(10000, 23)
        Me.btnExit.MinimumSize = New Size(10, 23)
        Me.btnExit.Name = StringResources.GetString(2086018536)
        Me.btnExit.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnExit.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnExit.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnExit.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnExit.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnExit.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnExit.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnExit.Size = New Size(75, 23)
        Me.btnExit.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImageLayout = ImageLayout.None
        Me.btnCancel.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnCancel.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnCancel.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnCancel.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnCancel.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnCancel.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnCancel.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnCancel.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnCancel.ButtonText = StringResources.GetString(2086018558)
        Me.btnCancel.Location = New Point(60, 202)
        Me.btnCancel.MaximumSize = New Size(10000, 23)
        Me.btnCancel.MinimumSize = New Size(10, 23)
        Me.btnCancel.Name = StringResources.GetString(2086018445)
        Me.btnCancel.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnCancel.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnCancel.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnCancel.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnCancel.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnCancel.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnCancel.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnCancel.Size = New Size(75, 23)
        Me.btnCancel.TabIndex = 4
        '
        'btnRetry
        '
        Me.btnRetry.BackgroundImageLayout = ImageLayout.None
        Me.btnRetry.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnRetry.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnRetry.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnRetry.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnRetry.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnRetry.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnRetry.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnRetry.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnRetry.ButtonText = StringResources.GetString(2086018461)
        Me.btnRetry.Location = New Point(60, 173)
        Me.btnRetry.MaximumSize = New Size(10000, 23)
        Me.btnRetry.MinimumSize = New Size(10, 23)
        Me.btnRetry.Name = StringResources.GetString(2086018449)
        Me.btnRetry.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnRetry.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnRetry.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnRetry.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnRetry.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnRetry.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRetry.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnRetry.Size = New Size(75, 23)
        Me.btnRetry.TabIndex = 2
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = ImageLayout.None
        Me.btnOk.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnOk.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnOk.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnOk.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnOk.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnOk.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnOk.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnOk.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnOk.ButtonText = StringResources.GetString(2086012279)
        Me.btnOk.Location = New Point(60, 144)
        Me.btnOk.MaximumSize = New Size(10000, 23)
        Me.btnOk.MinimumSize = New Size(10, 23)
        Me.btnOk.Name = StringResources.GetString(2086018470)
        Me.btnOk.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnOk.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnOk.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnOk.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnOk.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnOk.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnOk.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnOk.Size = New Size(75, 23)
        Me.btnOk.TabIndex = 1
        '
        'btnYes
        '
        Me.btnYes.BackgroundImageLayout = ImageLayout.None
        Me.btnYes.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnYes.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnYes.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnYes.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnYes.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnYes.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnYes.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnYes.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnYes.ButtonText = StringResources.GetString(2086018490)
        Me.btnYes.Location = New Point(60, 260)
        Me.btnYes.MaximumSize = New Size(10000, 23)
        Me.btnYes.MinimumSize = New Size(10, 23)
        Me.btnYes.Name = StringResources.GetString(2086018124)
        Me.btnYes.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnYes.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnYes.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnYes.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnYes.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnYes.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnYes.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnYes.Size = New Size(75, 23)
        Me.btnYes.TabIndex = 6
        '
        'btnNo
        '
        Me.btnNo.BackgroundImageLayout = ImageLayout.None
        Me.btnNo.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnNo.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnNo.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnNo.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnNo.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnNo.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnNo.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnNo.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnNo.ButtonText = StringResources.GetString(2086018115)
        Me.btnNo.Location = New Point(60, 289)
        Me.btnNo.MaximumSize = New Size(10000, 23)
        Me.btnNo.MinimumSize = New Size(10, 23)
        Me.btnNo.Name = StringResources.GetString(2086018138)
        Me.btnNo.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnNo.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnNo.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnNo.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnNo.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnNo.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnNo.ButtonColor20 = Color.FromArgb(105, 105, 105)
        Me.btnNo.Size = New Size(75, 23)
        Me.btnNo.TabIndex = 7
        '
        'btnRestart
        '
        Me.btnRestart.BackgroundImageLayout = ImageLayout.None
        Me.btnRestart.ButtonColor1 = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor2 = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor3 = Color.FromArgb(77, 255, 255, 255)
        Me.btnRestart.ButtonColor4 = Color.FromArgb(60, 60, 60)
        Me.btnRestart.ButtonColor5 = Color.FromArgb(50, 50, 50)
        Me.btnRestart.ButtonColor6 = Color.FromArgb(85, 85, 85)
        Me.btnRestart.ButtonColor7 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor8 = Color.FromArgb(105, 105, 105)
        Me.btnRestart.ButtonColor9 = Color.FromArgb(65, 65, 65)
        Me.btnRestart.ButtonColor10 = Color.FromArgb(55, 55, 55)
        Me.btnRestart.ButtonColor11 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor12 = Color.FromArgb(105, 105, 105)
        Me.btnRestart.ButtonText = StringResources.GetString(2086018158)
        Me.btnRestart.Location = New Point(141, 173)
        Me.btnRestart.MaximumSize = New Size(10000, 23)
        Me.btnRestart.MinimumSize = New Size(10, 23)
        Me.btnRestart.Name = StringResources.GetString(2086018172)
        Me.btnRestart.ButtonColor13 = Color.FromArgb(65, 65, 65)
        Me.btnRestart.ButtonColor14 = Color.FromArgb(55, 55, 55)
        Me.btnRestart.ButtonColor15 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor16 = Color.FromArgb(85, 85, 85)
        Me.btnRestart.ButtonColor17 = Color.FromArgb(85, 85, 85)
        Me.btnRestart.ButtonColor18 = Color.FromArgb(70, 70, 70)
        Me.btnRestart.ButtonColor19 = Color.FromArgb(128, 255, 255, 255)
        Me.btnRestart.ButtonColor20 = Color.FromArgb(105, 105, 105)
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
