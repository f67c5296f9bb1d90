' Holds a text file's open flag, path, stream, and a reader and writer over it.
Imports System.IO

Friend Class ReadWriteFile
    Inherits TextFileBase

    Private _isOpen As Boolean
    Private _filePath As String
    Private _stream As FileStream
    Private _reader As StreamReader
    Private _writer As StreamWriter

    Public Sub New()

    End Sub

End Class
