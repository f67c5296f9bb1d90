' Declares the shared schema state for SessionManager: five table-registry entries, a schema slot,
' a retry limit, default indexes and one SyncHolder created at type initialization and shared by
' every instance, plus enumerations for session level and access mode and structures for a session
' record and its timestamps.
Partial Friend Class SessionManager
    Inherits StateBase
    Implements ISessionTable

    ''' <summary>
    ''' Five separate registry entries, one per kind of session data declared below and in the
    ''' history slot.
    ''' </summary>
    Private Shared sessionEntry As TableRegistry.TableEntry
    Private Shared recordEntry As TableRegistry.TableEntry
    Private Shared modeEntry As TableRegistry.TableEntry
    Private Shared stampEntry As TableRegistry.TableEntry
    Private Shared historyEntry As TableRegistry.TableEntry
    Private Shared schema As TableSchema
    Public Shared ReadOnly MaxRetries As Integer = 8
    Public Shared DefaultIndexes As Integer() = {0}
    Private Shared gate As New SyncHolder()

    Public Enum SessionLevel As Integer
        Idle = 0
        Connecting = 1
        Authenticating = 2
        Ready = 3
        Busy = 4
        Suspended = 5
        Closing = 6
        Closed = 7
    End Enum

    Public Structure SessionRecord
        Public Port As Short
        Public Timeout As Short
        Public Attempts As Byte
        ''' <summary>
        ''' Tick fields are 64-bit Long, so they can hold DateTime.Ticks values without truncation.
        ''' </summary>
        Public StartTicks As Long
        Public EndTicks As Long
        Public LastTicks As Long
        Public Code As Short
        Public Bytes As Long
    End Structure

    Public Enum SessionMode As Integer
        Read = 0
        Write = 1
        ReadWrite = 2
    End Enum

    Public Structure SessionStamp
        Public StartTicks As Long
        Public EndTicks As Long
        Public Priority As Byte
        Public Retries As Byte
    End Structure

End Class
