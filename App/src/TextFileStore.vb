' Reads and writes lines of text in one file through a FileStream with a StreamReader and a
' StreamWriter on it. It reports failures as OperationResult codes through StreamWrapper.ToResult
' instead of throwing them. OpenFile must succeed before any read or write. Close flushes the
' writer before closing the stream and can be called again on a closed store.
Partial Friend Class TextFileStore
    Implements ITextStream

    Private _isDisposed As Boolean
    Private _filePath As String
    Private _fileStream As IO.FileStream
    Private _streamReader As IO.StreamReader
    Private _streamWriter As IO.StreamWriter

    Public ReadOnly Property IsOpen() As Boolean Implements ITextStream.IsOpen
        Get
            Return Not _isDisposed AndAlso _fileStream IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Position() As Long Implements ITextStream.Position
        Get
            ' The stream position, which runs ahead of the last line ReadLine returned because
            ' StreamReader reads the file in blocks.
            Return _fileStream.Position
        End Get
    End Property

    Public ReadOnly Property Length() As Long Implements ITextStream.Length
        Get
            Return _fileStream.Length
        End Get
    End Property

    ''' <summary>
    ''' Closes a file already open, then opens this one with a reader and a writer as access allows.
    ''' </summary>
    Public Function OpenFile(ByVal path As String, ByVal mode As IO.FileMode, ByVal access As IO.FileAccess) As OperationResult
        Close()
        Try
            _fileStream = New IO.FileStream(path, mode, access)
        Catch ex As Exception
            ' Close ran first, so a failed open leaves the store closed.
            Return StreamWrapper.ToResult(ex)
        End Try
        _filePath = path
        _isDisposed = False
        If _fileStream.CanRead Then
            ' Reader and writer share one stream and so one position; reading moves where the next
            ' flushed write lands.
            _streamReader = New IO.StreamReader(_fileStream)
        End If
        If _fileStream.CanWrite Then
            _streamWriter = New IO.StreamWriter(_fileStream)
        End If
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' Reads one line; at the end of the file text is Nothing and the result Code1.
    ''' </summary>
    Public Function ReadText(ByRef text As String) As OperationResult Implements ITextStream.ReadText
        Try
            ' Without read access there is no reader; the failure is caught here and comes back as
            ' a result code.
            text = _streamReader.ReadLine()
        Catch ex As Exception
            Return StreamWrapper.ToResult(ex)
        End Try
        If text Is Nothing Then
            Return GameData.IoResult.Code1
        End If
        Return GameData.IoResult.Code0
    End Function

    Public Function WriteText(ByRef text As String) As OperationResult Implements ITextStream.WriteText
        Try
            ' WriteLine adds the line terminator; the text stays in the writer's buffer unless
            ' AutoFlush is set or Close flushes it.
            _streamWriter.WriteLine(text)
        Catch ex As Exception
            Return StreamWrapper.ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' Unbuffered, every line written reaches the file at once.
    ''' </summary>
    Public Sub Configure(ByVal buffered As Boolean) Implements ITextStream.Configure
        If _streamWriter IsNot Nothing Then
            _streamWriter.AutoFlush = Not buffered
        End If
    End Sub

    Public Sub Close()
        If _streamWriter IsNot Nothing Then
            ' The writer is flushed first so buffered lines reach the file before it closes.
            _streamWriter.Flush()
        End If
        If _fileStream IsNot Nothing Then
            _fileStream.Close()
        End If
        _streamReader = Nothing
        _streamWriter = Nothing
        _fileStream = Nothing
        _isDisposed = True
    End Sub

End Class
