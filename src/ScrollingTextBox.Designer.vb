Partial Class ScrollingTextBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.RTB = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SB = New ItemScrollBar()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RTB
        '
        Me.RTB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTB.Location = New System.Drawing.Point(0, 0)
        Me.RTB.Name = "RTB"
        Me.RTB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTB.Size = New System.Drawing.Size(97, 59)
        Me.RTB.TabIndex = 0
        Me.RTB.Text = String.Empty
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RTB)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(136, 77)
        Me.Panel1.TabIndex = 2
        '
        'SB
        '
        Me.SB.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SB.Location = New System.Drawing.Point(145, 3)
        Me.SB.MaximumSize = New System.Drawing.Size(5, 10000)
        Me.SB.MinimumSize = New System.Drawing.Size(5, 10)
        Me.SB.Name = "SB"
        Me.SB.Stroke = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SB.Surface = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.SB.ThumbSize = 200
        Me.SB.Size = New System.Drawing.Size(5, 77)
        Me.SB.Thumb = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SB.ThumbGripper = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.SB.TabIndex = 1
        Me.SB.SmallChange = 13
        Me.SB.Value = 20
        Me.SB.ViewportSize = 100
        '
        'ScrollingTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SB)
        Me.DoubleBuffered = True
        Me.Name = "ScrollingTextBox"
        Me.Size = New System.Drawing.Size(178, 94)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents SB As ItemScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
