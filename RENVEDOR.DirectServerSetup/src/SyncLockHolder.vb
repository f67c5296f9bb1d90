''' <summary>
''' Holds a lock object, a lock count and a locked flag.
''' </summary>
Friend Class SyncLockHolder
    Private _lockCount As Integer
    Private _isLocked As Boolean
    Private _syncRoot As Object = New Object

    Public Sub New()

    End Sub

End Class
