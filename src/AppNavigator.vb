''' <summary>
''' Looks up the program's windows by their number in Application.OpenForms.
''' </summary>
Public NotInheritable Class AppNavigator

    ''' <summary>
    ''' True when window number index exists and is shown.
    ''' </summary>
    Public Shared Function IsObjectOpen(ByVal index As Integer) As Boolean
        Return index >= 0 AndAlso index < Application.OpenForms.Count AndAlso Application.OpenForms(index).Visible
    End Function

End Class
