' Holds a file path with its FileStream and StreamReader for reading.
Imports System.IO

Friend Class LineFileReader

    Private _filePath As String
    Private _stream As FileStream
    Private _reader As StreamReader

    Public Sub New()

    End Sub

End Class
