' Wraps a FileStream behind IFileStreamHandle and adds one slot for an asynchronous call.
' ReadAsync, WriteAsync and FlushAsync start a task on the stream and keep it in _asyncResult. The
' operations that follow (another async start, SeekAsync, FlushBuffer, WriteBlock, Close, and
' ReadBlock when asked to wait) first end that task and pass on its failure as their result code.
' Exceptions from the stream are turned into OperationResult codes through ToResult rather than
' thrown.
Partial Friend Class AsyncFileStore
    Inherits StreamWrapper
    Implements IFileStreamHandle

    Private _isDisposed As Boolean
    ''' <summary>
    ''' Set from the access mode at open; _isReadOnly can also be set through the CanWrite setter.
    ''' </summary>
    Private _isWriteOnly As Boolean
    Private _isReadOnly As Boolean
    Private _filePath As String
    Private _fileStream As IO.FileStream
    ''' <summary>
    ''' The one outstanding task, or Nothing when no asynchronous call is pending.
    ''' </summary>
    Private _asyncResult As IAsyncResult

    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    Public ReadOnly Property IsOpen() As Boolean Implements IFileStreamHandle.IsOpen
        Get
            ' Open only between a successful OpenFile and the next Close.
            Return Not _isDisposed AndAlso _fileStream IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Name() As String Implements IFileStreamHandle.Name
        Get
            Return _filePath
        End Get
    End Property

    Public Overrides Property CanWrite() As Boolean
        Get
            ' Writes are refused when the store is marked read-only or is closed, or when the
            ' stream itself cannot write.
            Return Not _isReadOnly AndAlso IsOpen AndAlso _fileStream.CanWrite
        End Get
        Set(ByVal value As Boolean)
            ' Setting False marks the store read-only even on a stream opened for writing; setting
            ' True clears that mark but cannot make a read-only stream writable.
            _isReadOnly = Not value
        End Set
    End Property

    Public Overrides ReadOnly Property BaseStream() As IO.Stream
        Get
            Return _fileStream
        End Get
    End Property

    Private ReadOnly Property FilePosition() As Long Implements IFileStreamHandle.Position
        Get
            Return Position
        End Get
    End Property

    Private ReadOnly Property FileLength() As Long Implements IFileStreamHandle.Length
        Get
            Return Length
        End Get
    End Property

    ''' <summary>
    ''' Closes a file already open, then opens this one; a file shorter than initialLength is
    ''' lengthened to it when it is opened for writing.
    ''' </summary>
    Public Function OpenFile(ByVal path As String, ByVal mode As IO.FileMode, ByVal access As IO.FileAccess, ByVal share As IO.FileShare, ByVal buffered As Boolean, ByVal options As IO.FileOptions, ByVal initialLength As Long) As OperationResult Implements IFileStreamHandle.OpenFile
        Close()
        Try
            ' A buffer size of 1 turns off the FileStream's own buffering when buffered is False.
            _fileStream = New IO.FileStream(path, mode, access, share, If(buffered, 4096, 1), options)
            ' The file is only lengthened, and only when the stream can write: a longer file keeps
            ' its length, and a read-only open ignores initialLength.
            If _fileStream.CanWrite AndAlso _fileStream.Length < initialLength Then
                _fileStream.SetLength(initialLength)
            End If
        Catch ex As Exception
            ' Close after a failure releases a stream that opened before SetLength threw, so the
            ' store stays closed.
            Close()
            Return ToResult(ex)
        End Try
        _filePath = path
        _isDisposed = False
        ' ReadWrite access leaves both flags False.
        _isReadOnly = (access = IO.FileAccess.Read)
        _isWriteOnly = (access = IO.FileAccess.Write)
        Return GameData.IoResult.Code0
    End Function

    Public Function OpenFile(ByVal file As IO.FileInfo, ByVal mode As IO.FileMode, ByVal access As IO.FileAccess, ByVal share As IO.FileShare, ByVal buffered As Boolean, ByVal options As IO.FileOptions, ByVal initialLength As Long) As OperationResult Implements IFileStreamHandle.OpenFile
        Return OpenFile(file.FullName, mode, access, share, buffered, options, initialLength)
    End Function

    ''' <summary>
    ''' Ends the pending asynchronous call, if any, and gives its result. Without wait, a call still
    ''' running gives Code2 and stays pending.
    ''' </summary>
    Private Function EndPending(ByVal wait As Boolean) As OperationResult
        If _asyncResult Is Nothing Then
            Return GameData.IoResult.Code0
        End If
        ' A task that has already completed is ended here even with wait False.
        If Not wait AndAlso Not _asyncResult.IsCompleted Then
            Return GameData.IoResult.Code2
        End If
        Dim pending As Threading.Tasks.Task = CType(_asyncResult, Threading.Tasks.Task)
        ' Cleared before waiting, so a failed task is reported once and not ended twice.
        _asyncResult = Nothing
        Try
            ' A faulted task rethrows its error wrapped in AggregateException; the inner exception
            ' becomes the result.
            pending.Wait()
        Catch ex As AggregateException
            Return ToResult(ex.InnerException)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' Waits for the pending call, then starts the next one through the stream's own tasks.
    ''' </summary>
    Private Function BeginPending(ByVal start As Func(Of Threading.Tasks.Task)) As OperationResult
        ' The previous task must end before the next starts; if it failed, its code is returned
        ' and the new call is not started.
        Dim result As OperationResult = EndPending(True)
        If result <> GameData.IoResult.Code0 Then
            Return result
        End If
        Try
            ' start runs the stream's own async method; an exception thrown at once, for example
            ' on a closed store where _fileStream is Nothing, becomes the result.
            _asyncResult = start()
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' A file stream has no asynchronous seek: the seek follows the pending call.
    ''' </summary>
    Public Function SeekAsync(ByVal offset As Long, ByVal origin As IO.SeekOrigin) As OperationResult Implements IFileStreamHandle.SeekAsync
        Dim result As OperationResult = EndPending(True)
        If result <> GameData.IoResult.Code0 Then
            Return result
        End If
        ' Seek runs synchronously once nothing is pending, so it applies after the pending read or
        ' write has moved the position.
        Return Seek(offset, origin)
    End Function

    Public Function ReadAsync(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult Implements IFileStreamHandle.ReadAsync
        If _isWriteOnly Then
            Return GameData.IoResult.CodeMinus1
        End If
        ' The task keeps using buffer after this returns, so it must stay untouched until a later
        ' call ends the pending task.
        Return BeginPending(Function() _fileStream.ReadAsync(buffer, offset, count))
    End Function

    Public Function WriteAsync(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult Implements IFileStreamHandle.WriteAsync
        ' CanWrite also covers a closed store and one marked read-only.
        If Not CanWrite Then
            Return GameData.IoResult.CodeMinus1
        End If
        Return BeginPending(Function() _fileStream.WriteAsync(buffer, offset, count))
    End Function

    Public Function FlushAsync() As OperationResult Implements IFileStreamHandle.FlushAsync
        Return BeginPending(Function() _fileStream.FlushAsync())
    End Function

    ''' <summary>
    ''' Ends the pending call and flushes the file to the disk; returns the result code as Integer.
    ''' </summary>
    Public Function FlushBuffer() As Integer Implements IFileStreamHandle.FlushBuffer
        Dim result As OperationResult = EndPending(True)
        If result <> GameData.IoResult.Code0 Then
            Return result
        End If
        Try
            ' Flush(True) also has the operating system write its own buffers to the disk, beyond
            ' the FileStream's buffer.
            _fileStream.Flush(True)
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' With wait, waits for a pending asynchronous call first; without, gives Code2 while it runs.
    ''' </summary>
    Public Function ReadBlock(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal wait As Boolean) As OperationResult Implements IFileStreamHandle.ReadBlock
        If _isWriteOnly Then
            Return GameData.IoResult.CodeMinus1
        End If
        Dim result As OperationResult = EndPending(wait)
        If result <> GameData.IoResult.Code0 Then
            Return result
        End If
        Return Read(buffer, offset, count)
    End Function

    Public Function WriteBlock(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal flush As Boolean) As OperationResult Implements IFileStreamHandle.WriteBlock
        ' Writes always wait for the pending task, unlike ReadBlock.
        Dim result As OperationResult = EndPending(True)
        If result <> GameData.IoResult.Code0 Then
            Return result
        End If
        Return Write(buffer, offset, count, flush)
    End Function

    Public Function SetLock(ByVal locked As Boolean) As OperationResult Implements IFileStreamHandle.SetLock
        Return Lock(locked)
    End Function

    Public Function SetLength(ByVal length As Long) As OperationResult Implements IFileStreamHandle.SetLength
        Return Truncate(length)
    End Function

    Private Sub ConfigureFile(ByVal buffered As Boolean, ByVal writeThrough As Boolean) Implements IFileStreamHandle.Configure
        Configure(buffered, writeThrough)
    End Sub

    ''' <summary>
    ''' Waits for the pending call, then closes the file.
    ''' </summary>
    Public Overrides Sub Close()
        ' The result code of the pending task is discarded here.
        EndPending(True)
        If _fileStream IsNot Nothing Then
            _fileStream.Close()
        End If
        _fileStream = Nothing
        _isDisposed = True
    End Sub

End Class
