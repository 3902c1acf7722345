''' <summary>
''' Returns random integers with both bounds inclusive by passing MaxValue + 1 as Random.Next's
''' exclusive upper limit; for example, 1 and 6 give 1 through 6. One shared generator serves every
''' call.
''' </summary>
Public NotInheritable Class RandomHelper
#Region " Fields "
    Private Shared internalRandomGenerator As New Random
#End Region

#Region " Methods "
    Public Shared Function NextInRange(ByVal MinValue As Integer, ByVal MaxValue As Integer) As Integer
        Return internalRandomGenerator.Next(MinValue, MaxValue + 1)
    End Function
#End Region
End Class
