''' <summary>
''' Maps progress within one of several weighted steps onto a single 0 to 100 gauge value.
''' SetWeights must run before AdvanceProgress; it stores the per-step weights and their sum.
''' AdvanceProgress adds the weights of finished steps to the clamped fraction of the current step
''' and sends the resulting percentage to the GaugeControl set through the constructor or
''' SetTargetMeter.
''' </summary>
Public NotInheritable Class ProgressTracker
#Region " Fields "
    Private totalTicks As Integer
    Private tickMultipliers As Integer()
    Private pBar As GaugeControl
#End Region

#Region " Constructors "
    Public Sub New(ByVal Meter As GaugeControl)
        Me.SetTargetMeter(Meter)
    End Sub
#End Region

#Region " Methods "
    Public Function GetWeights() As Integer()
        Return Me.tickMultipliers
    End Function

    Public Sub SetWeights(ByVal NewTickMultipliers As Integer())
        Me.tickMultipliers = NewTickMultipliers
        Me.totalTicks = 0
        ' For an empty array GetUpperBound is -1, so the loop is skipped and the total stays 0.
        For I As Integer = 0 To Me.tickMultipliers.GetUpperBound(0)
            Me.totalTicks += Me.tickMultipliers(I)
        Next
    End Sub
    Public Function GetTargetMeter() As GaugeControl
        Return Me.pBar
    End Function

    Public Sub SetTargetMeter(ByVal ProgressBarControl As GaugeControl)
        Me.pBar = ProgressBarControl
    End Sub
    Public Sub AdvanceProgress(ByVal [Step] As Integer, ByVal PercentOfStep As Single)
        Dim CompletedTicks As Single = 0
        ' Steps are zero-based, and Step must index an existing weight.
        For CurrentStep As Integer = 0 To [Step] - 1
            CompletedTicks += Me.GetWeights()(CurrentStep)
        Next
        If PercentOfStep < 0.0F Then
            PercentOfStep = 0.0F
        ElseIf PercentOfStep > 1.0F Then
            PercentOfStep = 1.0F
        End If
        ' The sum keeps the fraction of the current step. Example: weights {2,3,5}, step 1 at 0.5
        ' gives 2 + 1.5 = 3.5 of 10, so the gauge shows 35.
        CompletedTicks += Me.GetWeights()([Step]) * PercentOfStep
        ' With a zero total the gauge is left unchanged rather than being given a NaN or infinite
        ' percentage.
        If Not Me.totalTicks = 0 Then
            Me.GetTargetMeter().SetPercentValue(CSng(CompletedTicks / Me.totalTicks * 100.0))
        End If
    End Sub
#End Region
End Class
