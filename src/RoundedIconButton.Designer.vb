<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RoundedIconButton
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = SystemColors.Control
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(10000, &H16)
        Me.MinimumSize = New System.Drawing.Size(&H16, &H16)
        Me.Name = StringResources.GetString(2086038524)
        Me.Size = New System.Drawing.Size(&H64, &H16)
        Me.ResumeLayout(False)
    End Sub
End Class
