<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBoxNotFound
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PInitial = New System.Windows.Forms.Panel
        Me.BtnOk1 = New DialogButton
        Me.LnkShowOtherSolutions = New HandCursorLinkLabel
        Me.PExtended = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnOk2 = New DialogButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PInitial.SuspendLayout()
        Me.PExtended.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(42, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 32)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "No solution possible!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(52, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(340, 26)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Your card and mine can have no common numbers. Check your gifts and at least we m" & _
            "anage directly."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(52, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 39)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Play quicker! Tell me a number-combination and I will suggest a gift."
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(52, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(340, 39)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "having fewest numbers we don't have. Let me try again..."
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(52, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(340, 13)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "For difficult cases, I need somewhat longer."
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(52, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(340, 13)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Repeat until I find a solution!"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(42, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "1."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(42, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "1."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(42, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "1."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(42, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "1."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(42, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 109
        Me.Label11.Text = "1."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PictureBox1.Image = ImageResources.GetInformationIcon()
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 110
        Me.PictureBox1.TabStop = False
        '
        'PInitial
        '
        Me.PInitial.Controls.Add(Me.BtnOk1)
        Me.PInitial.Controls.Add(Me.PictureBox1)
        Me.PInitial.Controls.Add(Me.LnkShowOtherSolutions)
        Me.PInitial.Controls.Add(Me.Label1)
        Me.PInitial.Location = New System.Drawing.Point(12, 12)
        Me.PInitial.Name = "pInitial"
        Me.PInitial.Size = New System.Drawing.Size(392, 94)
        Me.PInitial.TabIndex = 112
        '
        'BtnOk1
        '
        Me.BtnOk1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnOk1.ButtonColor_Border = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk1.ButtonColor_Border_Disabled = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk1.ButtonColor_Border_Highlighted = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk1.ButtonColor_Border_Pressed = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Disabled = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Highlighted_Bottom = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Highlighted_Top = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Normal_Bottom = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Normal_Top = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Pressed_Bottom = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnOk1.ButtonColor_Fill_Pressed_Top = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk1.ButtonColor_Text = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk1.ButtonText = "OK"
        Me.BtnOk1.Location = New System.Drawing.Point(159, 71)
        Me.BtnOk1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnOk1.MaximumSize = New System.Drawing.Size(10000, 23)
        Me.BtnOk1.MinimumSize = New System.Drawing.Size(10, 23)
        Me.BtnOk1.Name = "btnOk1"
        Me.BtnOk1.NormalBorderColor_Dark = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.BtnOk1.NormalBorderColor_Light = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnOk1.NormalFillColor_Bottom = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk1.NormalFillColor_Top = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk1.PressedBorderColor_Dark = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk1.PressedBorderColor_Light = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnOk1.PressedFillColor_Bottom = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk1.PressedFillColor_Top = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk1.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk1.TabIndex = 0
        '
        'LnkShowOtherSolutions
        '
        Me.LnkShowOtherSolutions.SetActiveLinkColor(System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(194, Byte), Integer)))
        Me.LnkShowOtherSolutions.AutoSize = True
        Me.LnkShowOtherSolutions.SetDisabledLinkColor(System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(91, Byte), Integer)))
        Me.LnkShowOtherSolutions.SetNormalLinkColor(System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(153, Byte), Integer)))
        Me.LnkShowOtherSolutions.Location = New System.Drawing.Point(42, 38)
        Me.LnkShowOtherSolutions.Name = "lnkShowOtherSolutions"
        Me.LnkShowOtherSolutions.Size = New System.Drawing.Size(105, 13)
        Me.LnkShowOtherSolutions.TabIndex = 1
        Me.LnkShowOtherSolutions.TabStop = True
        Me.LnkShowOtherSolutions.Text = "Show other solutions"
        Me.LnkShowOtherSolutions.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(153, Byte), Integer))
        '
        'PExtended
        '
        Me.PExtended.Controls.Add(Me.Label13)
        Me.PExtended.Controls.Add(Me.BtnOk2)
        Me.PExtended.Controls.Add(Me.PictureBox2)
        Me.PExtended.Controls.Add(Me.Label11)
        Me.PExtended.Controls.Add(Me.Label10)
        Me.PExtended.Controls.Add(Me.Label12)
        Me.PExtended.Controls.Add(Me.Label9)
        Me.PExtended.Controls.Add(Me.Label2)
        Me.PExtended.Controls.Add(Me.Label8)
        Me.PExtended.Controls.Add(Me.Label3)
        Me.PExtended.Controls.Add(Me.Label7)
        Me.PExtended.Controls.Add(Me.Label4)
        Me.PExtended.Controls.Add(Me.Label6)
        Me.PExtended.Controls.Add(Me.Label5)
        Me.PExtended.Location = New System.Drawing.Point(410, 12)
        Me.PExtended.Name = "pExtended"
        Me.PExtended.Size = New System.Drawing.Size(392, 254)
        Me.PExtended.TabIndex = 113
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(42, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "Some advice:"
        '
        'BtnOk2
        '
        Me.BtnOk2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnOk2.ButtonColor_Border = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk2.ButtonColor_Border_Disabled = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk2.ButtonColor_Border_Highlighted = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk2.ButtonColor_Border_Pressed = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Disabled = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Highlighted_Bottom = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Highlighted_Top = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Normal_Bottom = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Normal_Top = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Pressed_Bottom = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnOk2.ButtonColor_Fill_Pressed_Top = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk2.ButtonColor_Text = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk2.ButtonText = "OK"
        Me.BtnOk2.Location = New System.Drawing.Point(159, 231)
        Me.BtnOk2.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnOk2.MaximumSize = New System.Drawing.Size(10000, 23)
        Me.BtnOk2.MinimumSize = New System.Drawing.Size(10, 23)
        Me.BtnOk2.Name = "btnOk2"
        Me.BtnOk2.NormalBorderColor_Dark = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.BtnOk2.NormalBorderColor_Light = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnOk2.NormalFillColor_Bottom = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk2.NormalFillColor_Top = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk2.PressedBorderColor_Dark = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnOk2.PressedBorderColor_Light = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnOk2.PressedFillColor_Bottom = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnOk2.PressedFillColor_Top = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnOk2.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk2.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PictureBox2.Image = ImageResources.GetInformationIcon()
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 110
        Me.PictureBox2.TabStop = False
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(42, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(340, 32)
        Me.Label12.TabIndex = 99
        Me.Label12.Text = "No solution possible!"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMsgBoxNotFound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(893, 327)
        Me.Controls.Add(Me.PExtended)
        Me.Controls.Add(Me.PInitial)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMsgBoxNotFound"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PInitial.ResumeLayout(False)
        Me.PInitial.PerformLayout()
        Me.PExtended.ResumeLayout(False)
        Me.PExtended.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk1 As DialogButton
    Friend WithEvents LnkShowOtherSolutions As HandCursorLinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PInitial As System.Windows.Forms.Panel
    Friend WithEvents PExtended As System.Windows.Forms.Panel
    Friend WithEvents BtnOk2 As DialogButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
