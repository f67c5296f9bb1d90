''' <summary>
''' Groups a logging chunk-size constant, a four-step severity enumeration and a structure
''' describing one log record.
''' </summary>
Friend Class LogSettings

    Public Shared ReadOnly ChunkSize As Integer = 4

    Public Enum LogLevel As Integer
        Debug = 0
        Info = 1
        Warning = 2
        [Error] = 3
    End Enum

    Public Structure LogEntry
        Public Source As Short
        Public Line As Short
        Public Severity As Short
        Public Message As String
    End Structure

End Class
