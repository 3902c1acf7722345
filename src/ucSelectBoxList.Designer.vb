<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSelectBoxList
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
        Me.PanelView = New System.Windows.Forms.Panel
        Me.PanelContent = New System.Windows.Forms.Panel
        Me.SB = New ItemScrollBar
        Me.txtSearch = New SearchBox
        Me.PanelView.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelView
        '
        Me.PanelView.Controls.Add(Me.PanelContent)
        Me.PanelView.Location = New System.Drawing.Point(10, 41)
        Me.PanelView.Name = "PanelView"
        Me.PanelView.Size = New System.Drawing.Size(128, 100)
        Me.PanelView.TabIndex = 3
        '
        'PanelContent
        '
        Me.PanelContent.Location = New System.Drawing.Point(0, 0)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.Size = New System.Drawing.Size(57, 36)
        Me.PanelContent.TabIndex = 0
        '
        'SB
        '
        Me.SB.AutoHide = True
        Me.SB.Location = New System.Drawing.Point(170, 41)
        Me.SB.MaximumSize = New System.Drawing.Size(5, 10000)
        Me.SB.MinimumSize = New System.Drawing.Size(5, 10)
        Me.SB.Name = "SB"
        Me.SB.Stroke = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SB.Surface = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.SB.ThumbSize = 200
        Me.SB.Size = New System.Drawing.Size(5, 100)
        Me.SB.Thumb = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SB.ThumbGripper = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.SB.ThumbStyle = ItemScrollBar.ScrollStyle.None
        Me.SB.TabIndex = 5
        Me.SB.ThumbMinSize = 22
        Me.SB.Value = 20
        Me.SB.ViewportSize = 100
        '
        'txtSearch
        '
        Me.txtSearch.BackImage = ImageResources.GetSearchBoxBack()
        Me.txtSearch.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.txtSearch.Location = New System.Drawing.Point(10, 10)
        Me.txtSearch.MaximumSize = New System.Drawing.Size(10000, 20)
        Me.txtSearch.MinimumSize = New System.Drawing.Size(40, 20)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.IconImage = ImageResources.GetSearchIcon()
        Me.txtSearch.Size = New System.Drawing.Size(165, 20)
        Me.txtSearch.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.txtSearch.TabIndex = 4
        Me.txtSearch.TextColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.txtSearch.Value = String.Empty
        '
        'ucSelectBoxList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(207, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.SB)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.PanelView)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ucSelectBoxList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.PanelView.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SB As ItemScrollBar
    Friend WithEvents txtSearch As SearchBox
    Friend WithEvents PanelView As System.Windows.Forms.Panel
    Friend WithEvents PanelContent As System.Windows.Forms.Panel
End Class
