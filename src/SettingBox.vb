''' <summary>
''' A text box of the main window whose text AppConfig saves and restores.
''' </summary>
Public Class SettingBox
    Inherits TextBox

    Public Function GetValue() As String
        Return Me.Text
    End Function

    Public Sub SetValue(ByVal value As String)
        Me.Text = value
    End Sub

End Class
