' Declares a file-stream wrapper whose operations mostly report an OperationResult, covering
' opening by path or FileInfo, seeking, reading, writing, flushing, locking and resizing. The
' System.IO import supplies the FileMode, FileAccess, FileShare, FileOptions and SeekOrigin types
' used in its signatures.
Imports System.IO

Friend Interface IFileStreamHandle
    ReadOnly Property IsOpen() As Boolean
    ReadOnly Property Position() As Long
    ReadOnly Property Length() As Long
    ReadOnly Property Name() As String
    ''' <summary>
    ''' Both OpenFile overloads take the same settings and differ only in whether the file is named
    ''' by a path string or by a FileInfo.
    ''' </summary>
    Function OpenFile(ByVal path As String, ByVal mode As FileMode, ByVal access As FileAccess, ByVal share As FileShare, ByVal buffered As Boolean, ByVal options As FileOptions, ByVal initialLength As Long) As OperationResult
    Function OpenFile(ByVal file As FileInfo, ByVal mode As FileMode, ByVal access As FileAccess, ByVal share As FileShare, ByVal buffered As Boolean, ByVal options As FileOptions, ByVal initialLength As Long) As OperationResult
    Function SeekAsync(ByVal offset As Long, ByVal origin As SeekOrigin) As OperationResult
    Function ReadAsync(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult
    Function WriteAsync(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult
    ''' <summary>
    ''' Unlike the other functions, FlushBuffer returns an Integer rather than an OperationResult.
    ''' </summary>
    Function FlushBuffer() As Integer
    Function WriteBlock(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal flush As Boolean) As OperationResult
    Function FlushAsync() As OperationResult
    Function ReadBlock(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal wait As Boolean) As OperationResult
    Function SetLock(ByVal locked As Boolean) As OperationResult
    Function SetLength(ByVal length As Long) As OperationResult
    Sub Configure(ByVal buffered As Boolean, ByVal writeThrough As Boolean)
End Interface
