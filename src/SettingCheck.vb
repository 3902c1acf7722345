''' <summary>
''' A check box of the main window whose state AppConfig saves and restores.
''' </summary>
Public Class SettingCheck
    Inherits CheckBox

    Public Function GetChecked() As Boolean
        Return Me.Checked
    End Function

    Public Sub SetChecked(ByVal value As Boolean)
        Me.Checked = value
    End Sub

End Class
