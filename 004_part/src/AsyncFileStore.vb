Partial Friend Class AsyncFileStore
    Implements IStreamSource
    Implements IFileHandle

    Private _isDisposed As Boolean
    Private _isWriteOnly As Boolean
    Private _isReadOnly As Boolean
    Private _filePath As String
    Private _fileStream As IO.FileStream
    ''' <summary>
    ''' Keeps the IAsyncResult of a pending asynchronous stream call.
    ''' </summary>
    Private _asyncResult As IAsyncResult

End Class
