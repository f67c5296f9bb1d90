Friend Class ParameterList
    Implements ICloneable

    Private _parameters As ItemCache(Of QueryParameter)

    Public Sub New()
        _parameters = New ItemCache(Of QueryParameter)(False)
    End Sub

    Public Sub New(ByVal parameters As ItemCache(Of QueryParameter))
        _parameters = parameters
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy wraps the result of the list's Clone, not the same list instance.
        Return New ParameterList(DirectCast(_parameters.Clone(), ItemCache(Of QueryParameter)))
    End Function

End Class
