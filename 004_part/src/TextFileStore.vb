Partial Friend Class TextFileStore
    Implements IFileNavigator

    Private _isDisposed As Boolean
    Private _filePath As String
    ''' <summary>
    ''' The raw stream is kept beside the text reader and writer fields.
    ''' </summary>
    Private _fileStream As IO.FileStream
    Private _streamReader As IO.StreamReader
    Private _streamWriter As IO.StreamWriter

End Class
