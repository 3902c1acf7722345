''' <summary>
''' Shows record times, which are stored as whole seconds since 1970-01-01 UTC.
''' </summary>
Public NotInheritable Class TimeFormatter

    ''' <summary>
    ''' The moment as local date and time, for example 2026-12-15 22:30.
    ''' </summary>
    Public Shared Function FormatTime(ByVal seconds As Integer) As String
        Return New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(seconds).ToLocalTime().ToString("yyyy-MM-dd HH:mm")
    End Function

End Class
