' Declares the state of a binary file used asynchronously: open, reading and writing flags, path,
' stream and a pending IAsyncResult.
Imports System.IO

Friend Class AsyncFileHandle
    Inherits BinaryFileBase
    Implements IBinaryFile

    Private _isOpen As Boolean
    Private _isReading As Boolean
    Private _isWriting As Boolean
    Private _filePath As String
    Private _stream As FileStream
    Private _asyncResult As IAsyncResult

    Public Sub New()

    End Sub

End Class
