''' <summary>
''' Holds a BufferList of QueryParameter items; Clone wraps the list's own Clone result in a new
''' ParameterList, so the copy gets whatever depth of copying that list's Clone gives.
''' </summary>
Friend Class ParameterList
    Implements ICloneable

    Private _parameters As BufferList(Of QueryParameter)

    Public Sub New()
        _parameters = New BufferList(Of QueryParameter)(False)
    End Sub

    Public Sub New(ByVal parameters As BufferList(Of QueryParameter))
        _parameters = parameters
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        Return New ParameterList(DirectCast(_parameters.Clone(), BufferList(Of QueryParameter)))
    End Function

End Class
