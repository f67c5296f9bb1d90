''' <summary>
''' Keeps reconnection bookkeeping: a callback, a running flag, an attempt counter and a nested
''' state object that the constructor creates, so it is never Nothing after construction.
''' </summary>
Friend Class ReconnectScheduler

    Private handler As ReconnectHandler
    Private isRunning As Boolean
    Private attemptCount As Integer
    Private state As ReconnectState

    Public Sub New()
        state = New ReconnectState()
    End Sub

    Private Class ReconnectState

        Private stateChanged As StateChangedHandler
        Private isActive As Boolean
        Private isPending As Boolean
        Private isStopped As Boolean
        Private lastMessage As String
        Private retryTimer As System.Threading.Timer
        Private gate As SyncHolder

        Public Sub New()
            gate = New SyncHolder()
        End Sub

        ''' <summary>
        ''' Has the same signature as ReconnectHandler but remains a distinct delegate type.
        ''' </summary>
        Public Delegate Sub StateChangedHandler(ByVal flag As AppConfig.ConfigFlag)

    End Class

    Public Delegate Sub ReconnectHandler(ByVal flag As AppConfig.ConfigFlag)

End Class
