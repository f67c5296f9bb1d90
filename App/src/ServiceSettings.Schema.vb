' Declares the shared table name, schema slot and sizing values for ServiceSettings, along with a
' seven-state service status enumeration and a structure for one service entry.
Partial Friend Class ServiceSettings
    Inherits TableBase

    ''' <summary>
    ''' 7 equals the number of ServiceState members, Stopped = 0 through Unknown = 6.
    ''' </summary>
    Public Shared ReadOnly MaxNameLength As Integer = 7
    Private Shared ReadOnly tableName As String = StringResources.DecodeText091()
    Public Shared Weights As Integer() = {0}
    Private Shared schema As TableSchema

    Public Enum ServiceState As Integer
        Stopped = 0
        StartPending = 1
        Running = 2
        StopPending = 3
        Paused = 4
        Faulted = 5
        Unknown = 6
    End Enum

    Public Structure ServiceEntry
        Public Major As Short
        Public Minor As Short
        Public Host As String
        Public Path As String
        Public User As String
        Public Password As String
        Public Flags As Byte
    End Structure

End Class
