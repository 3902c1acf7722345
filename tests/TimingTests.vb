''' <summary>
''' ElapsedTimer and RandomHelper.
''' </summary>
Public Class TimingTests

    <Fact>
    Public Sub ElapsedTimerMeasuresTheIntervalSinceRestart()
        ElapsedTimer.RestartTimer()
        Threading.Thread.Sleep(60)
        Dim elapsed As Long = ElapsedTimer.StopTimer()
        Assert.InRange(elapsed, 55L, 5000L)
        ' Stopped, it keeps the same reading.
        Threading.Thread.Sleep(20)
        Assert.Equal(elapsed, ElapsedTimer.StopTimer())
    End Sub

    <Fact>
    Public Sub RandomHelperIncludesBothBounds()
        Dim seen As New HashSet(Of Integer)
        For draw As Integer = 1 To 500
            seen.Add(RandomHelper.NextInRange(1, 3))
        Next
        Assert.Equal(New Integer() {1, 2, 3}, seen.OrderBy(Function(value) value).ToArray())
    End Sub

End Class
