Imports System.IO

''' <summary>
''' CanWrite is settable here, unlike the read-only Stream.CanWrite.
''' </summary>
Friend Interface IStreamWrapper
    Property CanWrite() As Boolean
    ReadOnly Property Position() As Long
    ReadOnly Property Length() As Long
    Function Seek(ByVal offset As Long, ByVal origin As SeekOrigin) As OperationResult
    Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult
    Function Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal flush As Boolean) As OperationResult
    ''' <summary>
    ''' This Write overload takes another IStreamWrapper and a count as its source instead of a
    ''' buffer, offset and flush flag.
    ''' </summary>
    Function Write(ByVal source As IStreamWrapper, ByVal count As Integer) As OperationResult
    Function Lock(ByVal locked As Boolean) As OperationResult
    Sub Configure(ByVal buffered As Boolean, ByVal writeThrough As Boolean)
    Sub Close()
    ''' <summary>
    ''' BaseStream returns a System.IO Stream directly, whereas the other I/O members report through
    ''' OperationResult.
    ''' </summary>
    ReadOnly Property BaseStream() As Stream
    Function Truncate(ByVal length As Long) As OperationResult
End Interface
