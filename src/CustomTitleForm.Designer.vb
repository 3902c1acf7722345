<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomTitleForm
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tbClose = New TitleButton
        Me.tbMinimize = New TitleButton
        Me.SuspendLayout()
        '
        'tbClose
        '
        Me.tbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tbClose.SetDrawBackground(False)
        Me.tbClose.SetFocusedImage(ImageResources.GetCloseButtonHover())
        Me.tbClose.SetNormalImage(ImageResources.GetCloseButton())
        Me.tbClose.SetHoverImage(ImageResources.GetCloseButtonHover())
        Me.tbClose.Location = New System.Drawing.Point(358, 8)
        Me.tbClose.MinimumSize = New System.Drawing.Size(1, 1)
        Me.tbClose.Name = StringResources.GetString(2086017548)
        Me.tbClose.SetPressedFocusedImage(ImageResources.GetCloseButtonHover())
        Me.tbClose.SetPressedImage(ImageResources.GetCloseButtonPressed())
        Me.tbClose.Size = New System.Drawing.Size(14, 14)
        Me.tbClose.TabIndex = 74
        '
        'tbMinimize
        '
        Me.tbMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tbMinimize.SetDrawBackground(False)
        Me.tbMinimize.SetFocusedImage(ImageResources.GetMinimizeButtonHover())
        Me.tbMinimize.SetNormalImage(ImageResources.GetMinimizeButton())
        Me.tbMinimize.SetHoverImage(ImageResources.GetMinimizeButtonHover())
        Me.tbMinimize.Location = New System.Drawing.Point(341, 8)
        Me.tbMinimize.MinimumSize = New System.Drawing.Size(1, 1)
        Me.tbMinimize.Name = StringResources.GetString(2086017538)
        Me.tbMinimize.SetPressedFocusedImage(ImageResources.GetMinimizeButtonHover())
        Me.tbMinimize.SetPressedImage(ImageResources.GetMinimizeButtonPressed())
        Me.tbMinimize.Size = New System.Drawing.Size(14, 14)
        Me.tbMinimize.TabIndex = 73
        '
        'CustomTitleForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(380, 550)
        Me.Controls.Add(Me.tbClose)
        Me.Controls.Add(Me.tbMinimize)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = StringResources.GetString(2086035547)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringResources.GetString(2086035557)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbClose As TitleButton
    Friend WithEvents tbMinimize As TitleButton

End Class
