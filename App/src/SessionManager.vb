Partial Friend Class SessionManager
    Inherits StateBase

    Private _Lock As ReaderWriterHolder

    Private _Callbacks As BufferList(Of GameData.CallbackEntry)

    Public Sub New()
        _Lock = New ReaderWriterHolder()
        _Callbacks = New BufferList(Of GameData.CallbackEntry)(False)
    End Sub

    ''' <summary>
    ''' 開始
    ''' </summary>
    Public Sub __nd29f91b3b57e7bf42716c4ba()
        _isEnabled = True
    End Sub

    ''' <summary>
    ''' 停止: 登録されたコールバックを呼び、破棄する (二度目、開始前の停止は何もしない)
    ''' </summary>
    Public Sub __ndbc1b4c900ffe48d575b5da5()
        SyncLock _Callbacks
            Dim i As Integer
            For i = 0 To _Callbacks.Count - 1
                _Callbacks(i).Callback.DynamicInvoke()
            Next
            _Callbacks.Reset()
            _isEnabled = False
        End SyncLock
    End Sub

    Friend ReadOnly Property IsEnabled() As Boolean
        Get
            Return _isEnabled
        End Get
    End Property

End Class
