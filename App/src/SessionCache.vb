Imports System.Threading

Partial Friend Class SessionCache
    Implements IResettable

#Region "Declarations"

    Private _reentrantUpgrade As Boolean
    Private _currentMode As GameData.AccountStatus
    Private _lockCookie As LockCookie
    Private _myLock As New ReaderWriterLock
    ''' <summary>
    ''' The map does not own its values, so resetting it never disposes account entries.
    ''' </summary>
    Private _threadModes As New ArrayMap(Of Integer, GameData.AccountStatus)(False)

#End Region

#Region "Locking"

    ''' <summary>
    ''' Writer access for one method. False when this thread already writes (inside an Update or
    ''' Exclusive hold), so there is nothing to release; a reader is upgraded instead of blocked.
    ''' </summary>
    Public Function TryLock() As Boolean
        If _myLock.IsWriterLockHeld Then
            Return False
        End If
        If _myLock.IsReaderLockHeld Then
            _lockCookie = _myLock.UpgradeToWriterLock(Timeout.Infinite)
            _reentrantUpgrade = True
        Else
            _myLock.AcquireWriterLock(Timeout.Infinite)
        End If
        Return True
    End Function

    Public Sub Unlock(ByVal locked As Boolean)
        If Not locked Then
            Return
        End If
        If _reentrantUpgrade Then
            _reentrantUpgrade = False
            _myLock.DowngradeFromWriterLock(_lockCookie)
        Else
            _myLock.ReleaseWriterLock()
        End If
    End Sub

    ''' <summary>
    ''' A writer hold across calls (Update or Exclusive); inside a Shared hold the reader is upgraded.
    ''' </summary>
    Public Sub Enter(ByVal mode As GameData.AccountStatus)
        If _myLock.IsReaderLockHeld AndAlso Not _myLock.IsWriterLockHeld Then
            _lockCookie = _myLock.UpgradeToWriterLock(Timeout.Infinite)
            _reentrantUpgrade = True
        Else
            _myLock.AcquireWriterLock(Timeout.Infinite)
        End If
        Record(mode)
    End Sub

    Public Sub Leave(ByVal mode As GameData.AccountStatus)
        Forget()
        Unlock(True)
    End Sub

    ''' <summary>
    ''' A reader hold across calls; a thread that writes may nest it.
    ''' </summary>
    Public Sub BeginAccess(ByVal mode As GameData.AccountStatus)
        _myLock.AcquireReaderLock(Timeout.Infinite)
        Record(mode)
    End Sub

    Public Sub EndAccess(ByVal mode As GameData.AccountStatus)
        Forget()
        _myLock.ReleaseReaderLock()
    End Sub

    ''' <summary>
    ''' Releases every hold of the calling thread and forgets the recorded modes.
    ''' </summary>
    Public Sub Reset() Implements IResettable.Reset
        If _myLock.IsReaderLockHeld OrElse _myLock.IsWriterLockHeld Then
            _myLock.ReleaseLock()
        End If
        _reentrantUpgrade = False
        SyncLock _threadModes
            _threadModes.Reset()
        End SyncLock
        _currentMode = GameData.AccountStatus.None
    End Sub

    ''' <summary>
    ''' The mode each thread holds, keyed by its managed thread id (a nested hold adds a second entry).
    ''' </summary>
    Private Sub Record(ByVal mode As GameData.AccountStatus)
        SyncLock _threadModes
            _threadModes.Add(Thread.CurrentThread.ManagedThreadId, mode)
        End SyncLock
        _currentMode = mode
    End Sub

    Private Sub Forget()
        SyncLock _threadModes
            _threadModes.Remove(Thread.CurrentThread.ManagedThreadId)
        End SyncLock
        _currentMode = GameData.AccountStatus.None
    End Sub

#End Region

End Class
