''' <summary>
''' Times one shared interval: RestartTimer zeroes and starts a single shared stopwatch, and
''' StopTimer halts it and returns the elapsed milliseconds.
''' </summary>
Public NotInheritable Class ElapsedTimer
    Private Shared stopwatch As New Stopwatch()

    Public Shared Sub RestartTimer()
        stopwatch.Reset() : stopwatch.Start()
    End Sub

    Public Shared Function StopTimer() As Long
        stopwatch.[Stop]()
        Return stopwatch.ElapsedMilliseconds
    End Function
End Class
