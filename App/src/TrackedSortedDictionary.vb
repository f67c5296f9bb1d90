Friend Class TrackedSortedDictionary(Of TKey, TValue)
  Inherits ArrayMap(Of TKey, TValue)
  Implements ITrackedDictionary(Of TKey, TValue)

  Private m_isTracking As Boolean
  Private m_changeLog As SessionCache
  Private m_trackingVersion As Integer

  Public Sub New()
    MyBase.New(False)
  End Sub

  ''' <summary>
  ''' The property and method names differ from TrackedDictionary, but they implement the same
  ''' interface members. Callers using ITrackedDictionary see the same behavior.
  ''' </summary>
  Public Property IsSortedTracking As Boolean Implements ITrackedDictionary(Of TKey, TValue).IsTracking
    Get
      Return m_isTracking
    End Get
    Set(ByVal value As Boolean)
      ' This can only be turned on. False is ignored, and a repeated True keeps the existing log.
      If value AndAlso Not m_isTracking Then
        m_isTracking = True
        m_changeLog = New SessionCache()
      End If
    End Set
  End Property

  Public Sub SuspendSortedLevelTwo() Implements ITrackedDictionary(Of TKey, TValue).SuspendLevelTwo
    ' These calls do nothing until tracking is on, because m_changeLog is Nothing before then.
    If m_isTracking Then
      m_changeLog.Enter(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub ResumeSortedLevelTwo() Implements ITrackedDictionary(Of TKey, TValue).ResumeLevelTwo
    If m_isTracking Then
      m_changeLog.Leave(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub SuspendSortedLevelOne() Implements ITrackedDictionary(Of TKey, TValue).SuspendLevelOne
    If m_isTracking Then
      m_changeLog.BeginAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  Public Sub ResumeSortedLevelOne() Implements ITrackedDictionary(Of TKey, TValue).ResumeLevelOne
    If m_isTracking Then
      m_changeLog.EndAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  ''' <summary>
  ''' The value is stored as given, and nothing here changes it.
  ''' </summary>
  Public Property SortedTrackingVersion As Integer Implements ITrackedDictionary(Of TKey, TValue).TrackingVersion
    Get
      Return m_trackingVersion
    End Get
    Set(ByVal value As Integer)
      m_trackingVersion = value
    End Set
  End Property

End Class
