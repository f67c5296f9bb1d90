Partial Friend Class MemoryCacheStream
    Implements IStreamSource

    ''' <summary>
    ''' Created with the object, so the stream exists before any call; a default MemoryStream starts
    ''' empty and expands as written.
    ''' </summary>
    Private _ms As IO.MemoryStream = New IO.MemoryStream

End Class
