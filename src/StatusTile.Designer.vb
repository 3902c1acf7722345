<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StatusTile
    Inherits UserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            DisposeGraph()
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        MeasureLabel = New Label
        AccountGraph = New Sparkline

        Me.SuspendLayout()

        MeasureLabel.AutoSize = True
        MeasureLabel.Location = New Point(7, 140)
        MeasureLabel.Name = StringResources.GetString(2086038029)
        MeasureLabel.Size = New Size(85, 13)
        MeasureLabel.TabIndex = 0
        MeasureLabel.Text = StringResources.GetString(2086038029)
        MeasureLabel.Visible = False

        AccountGraph.SetLabelColor(Color.FromArgb(71, 71, 71))
        AccountGraph.SetLineColor(Color.FromArgb(140, 140, 140))
        AccountGraph.Enabled = False
        AccountGraph.Location = New Point(8, 42)
        AccountGraph.MaximumSize = New Size(10000, 10000)
        AccountGraph.MinimumSize = New Size(50, 20)
        AccountGraph.Name = StringResources.GetString(2086038042)
        AccountGraph.Size = New Size(264, 100)
        AccountGraph.TabIndex = 1

        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(AccountGraph)
        Me.Controls.Add(MeasureLabel)
        Me.DoubleBuffered = True
        Me.Name = StringResources.GetString(2086038055)
        Me.Size = New Size(288, 160)

        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MeasureLabel As Label
    Friend WithEvents AccountGraph As Sparkline
End Class
