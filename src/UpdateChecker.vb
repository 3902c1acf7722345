''' <summary>
''' Keeps the licence key and the pending action that the settings file stores as text, and names
''' the profile entries that records refer to by key.
''' </summary>
Public NotInheritable Class UpdateChecker

    Public Shared LicenseKey As String
    Public Shared PendingAction As String

    ''' <summary>
    ''' The Name of the first settings entry whose Id, as text, equals key; empty when none does.
    ''' </summary>
    Public Shared Function GetNameByKey(ByVal key As String) As String
        For index As Integer = 0 To AppConfig.Settings.Entries.GetUpperBound(0)
            If AppConfig.Settings.Entries(index).Id.ToString = key Then Return AppConfig.Settings.Entries(index).Name
        Next
        Return String.Empty
    End Function

End Class
