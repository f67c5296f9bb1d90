''' <summary>
''' A sorted-map variant of the tracked table: it adds to ArrayMap the same opt-in locking that
''' TrackedDictionary has. The first time IsTracking is set to True, it creates one SessionCache.
''' EnterUpdate and LeaveUpdate then map to Enter and Leave with the Update status, and EnterShared
''' and LeaveShared map to BeginAccess and EndAccess with the Shared status. Callers pair each Enter
''' with its Leave.
''' </summary>
Friend Class TrackedSortedDictionary(Of TKey, TValue)
  Inherits ArrayMap(Of TKey, TValue)
  Implements ITrackedDictionary(Of TKey, TValue)

  Private m_isTracking As Boolean
  Private m_lock As SessionCache
  Private m_trackingVersion As Integer

  Public Sub New()
    MyBase.New(False)
  End Sub

  Public Property IsTracking As Boolean Implements ITrackedDictionary(Of TKey, TValue).IsTracking
    Get
      Return m_isTracking
    End Get
    Set(ByVal value As Boolean)
      ' This can only be turned on. False is ignored, and a repeated True keeps the existing lock.
      If value AndAlso Not m_isTracking Then
        m_isTracking = True
        m_lock = New SessionCache()
      End If
    End Set
  End Property

  Public Sub EnterUpdate() Implements ITrackedDictionary(Of TKey, TValue).EnterUpdate
    ' These calls do nothing until tracking is on, because m_lock is Nothing before then.
    If m_isTracking Then
      m_lock.Enter(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub LeaveUpdate() Implements ITrackedDictionary(Of TKey, TValue).LeaveUpdate
    If m_isTracking Then
      m_lock.Leave(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub EnterShared() Implements ITrackedDictionary(Of TKey, TValue).EnterShared
    If m_isTracking Then
      m_lock.BeginAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  Public Sub LeaveShared() Implements ITrackedDictionary(Of TKey, TValue).LeaveShared
    If m_isTracking Then
      m_lock.EndAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  ''' <summary>
  ''' The version is only stored and returned; nothing in this class changes it when entries are
  ''' added or removed.
  ''' </summary>
  Public Property TrackingVersion As Integer Implements ITrackedDictionary(Of TKey, TValue).TrackingVersion
    Get
      Return m_trackingVersion
    End Get
    Set(ByVal value As Integer)
      m_trackingVersion = value
    End Set
  End Property

End Class
