Friend Class TextFileBase
    Public Sub New()
    End Sub
End Class

Friend Class BinaryFileBase
    Public Sub New()
    End Sub
End Class

Friend Class ComponentBase
    Public Sub New()
    End Sub
End Class
