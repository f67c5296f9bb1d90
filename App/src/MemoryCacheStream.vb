' Stream wrapper whose base stream is an in-memory MemoryStream created with the instance.
Partial Friend Class MemoryCacheStream
    Inherits StreamWrapper

    Private _ms As IO.MemoryStream = New IO.MemoryStream

    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    Public Overrides ReadOnly Property BaseStream() As IO.Stream
        Get
            Return _ms
        End Get
    End Property

End Class
