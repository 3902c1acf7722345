Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), Designer(GetType(Sparkline.SparklineDesigner))> _
Partial Class Sparkline
    Inherits UserControl

    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As IContainer

    '''<summary> 
    '''Clean up any resources being used.
    '''</summary>
    '''<param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            Cleanup()
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        SuspendLayout()
        ' 
        ' LineChart
        ' 
        AutoScaleDimensions = New Drawing.SizeF(6.0F, 13.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        DoubleBuffered = True
        Enabled = False
        MaximumSize = New Drawing.Size(10000, 10000)
        MinimumSize = New Drawing.Size(50, 20)
        Name = "LineChart"
        Size = New Drawing.Size(200, 100)
        ResumeLayout(False)

    End Sub

End Class
