<AttributeUsage(AttributeTargets.Class)> _
Friend Class CodeAttribute
    Inherits Attribute

    Private _code As Short

    Public Sub New(ByVal code As Short)
        _code = code
    End Sub

End Class
