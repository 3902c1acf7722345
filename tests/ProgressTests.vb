''' <summary>
''' ProgressTracker driving a GaugeControl, and the gauge's ValueChanged event.
''' </summary>
Public Class ProgressTests

    <Fact>
    Public Sub WeightedStepProgressReachesTheGaugeAndItsListeners()
        Using gauge As New GaugeControl
            Dim seen As New List(Of Single)
            AddHandler gauge.ValueChanged, Sub() seen.Add(gauge.GetPercentValue())
            Dim tracker As New ProgressTracker(gauge)
            tracker.SetWeights(New Integer() {2, 3, 5})

            ' Step 1 half done: 2 + 1.5 of 10.
            tracker.AdvanceProgress(1, 0.5F)
            Assert.Equal(35.0F, gauge.GetPercentValue())
            ' The fraction is clamped to the whole step.
            tracker.AdvanceProgress(2, 3.0F)
            Assert.Equal(100.0F, gauge.GetPercentValue())
            tracker.AdvanceProgress(0, -1.0F)
            Assert.Equal(0.0F, gauge.GetPercentValue())
            Assert.Equal(New Single() {35.0F, 100.0F, 0.0F}, seen.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ZeroWeightsLeaveTheGaugeAlone()
        Using gauge As New GaugeControl
            Dim calls As Integer = 0
            Dim listener As GaugeControl.ValueChangedHandler = Sub() calls += 1
            AddHandler gauge.ValueChanged, listener
            gauge.SetPercentValue(25.0F)
            Dim tracker As New ProgressTracker(gauge)
            tracker.SetWeights(New Integer() {0, 0})
            tracker.AdvanceProgress(1, 0.5F)
            Assert.Equal(25.0F, gauge.GetPercentValue())
            ' A removed listener no longer runs.
            RemoveHandler gauge.ValueChanged, listener
            gauge.SetPercentValue(30.0F)
            Assert.Equal(1, calls)
        End Using
    End Sub

End Class
