Friend Class TrackedDictionary(Of TKey, TValue)
  Inherits DisposableDictionary(Of TKey, TValue)
  Implements ITrackedDictionary(Of TKey, TValue)

  Private m_isTracking As Boolean
  Private m_changeLog As SessionCache
  Private m_trackingVersion As Integer

  Public Sub New()
    MyBase.New(False)
  End Sub

  Public Property IsTracking As Boolean Implements ITrackedDictionary(Of TKey, TValue).IsTracking
    Get
      Return m_isTracking
    End Get
    Set(ByVal value As Boolean)
      ' Tracking can only be turned on. Setting False is ignored, and setting True again keeps the
      ' current log instead of starting a new one.
      If value AndAlso Not m_isTracking Then
        m_isTracking = True
        m_changeLog = New SessionCache()
      End If
    End Set
  End Property

  ''' <summary>
  ''' Level two takes the update hold (Enter and Leave), while level one takes the shared hold
  ''' (BeginAccess and EndAccess), on the same lock helper.
  ''' </summary>
  Public Sub SuspendLevelTwo() Implements ITrackedDictionary(Of TKey, TValue).SuspendLevelTwo
    ' This does nothing until tracking is on, so m_changeLog is never used while it is Nothing.
    If m_isTracking Then
      m_changeLog.Enter(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub ResumeLevelTwo() Implements ITrackedDictionary(Of TKey, TValue).ResumeLevelTwo
    If m_isTracking Then
      m_changeLog.Leave(GameData.AccountStatus.Update)
    End If
  End Sub

  Public Sub SuspendLevelOne() Implements ITrackedDictionary(Of TKey, TValue).SuspendLevelOne
    If m_isTracking Then
      m_changeLog.BeginAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  Public Sub ResumeLevelOne() Implements ITrackedDictionary(Of TKey, TValue).ResumeLevelOne
    If m_isTracking Then
      m_changeLog.EndAccess(GameData.AccountStatus.Shared)
    End If
  End Sub

  ''' <summary>
  ''' The value is stored as given. Nothing in this class changes it.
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
