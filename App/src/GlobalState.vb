Friend Class GlobalState
    ''' <summary>
    ''' サービス起動完了済フラグ
    ''' </summary>
    Private Shared _StartedService As Boolean

    ''' <summary>
    '''サービス起動完了待機フラグ
    ''' </summary>
    Private Shared _WaitForStartService As Boolean

    ''' <summary>
    ''' 最後のその時の秒数
    ''' </summary>
    Private Shared _SecondTick As Long


    Private Shared _DirectServer As ILogEntryWriter

    Private Shared _ActiveSessions As DisposableDictionary(Of Integer, GameData.SessionRecord) = New DisposableDictionary(Of Integer, GameData.SessionRecord)(False)

    Private Shared _PendingSessions As DisposableDictionary(Of Integer, GameData.SessionRecord) = New DisposableDictionary(Of Integer, GameData.SessionRecord)(False)

    Private Shared _SessionFlags As DisposableDictionary(Of Integer, Boolean) = New DisposableDictionary(Of Integer, Boolean)(False)

    Private Shared _ItemSlots As DisposableDictionary(Of Integer, BufferList(Of GameData.ItemSlot)) = New DisposableDictionary(Of Integer, BufferList(Of GameData.ItemSlot))(False)

    Private Shared _PendingItemSlots As DisposableDictionary(Of Integer, BufferList(Of GameData.ItemSlot)) = New DisposableDictionary(Of Integer, BufferList(Of GameData.ItemSlot))(False)

#Region "シンクロナイズドオブジェクト"


    ''' <summary>
    ''' 設定オブジェクト
    ''' </summary>
    Private Shared _Settings As ReaderWriterHolder = New ReaderWriterHolder()

#End Region

    ''' <summary>
    ''' 最後のエラーコード (起動失敗時の終了コード)
    ''' </summary>
    Private Shared _LastError As Integer

    ''' <summary>
    ''' 起動失敗時の終了コード
    ''' </summary>
    Friend Shared Function GetLastError() As Integer
        Return _LastError
    End Function

    Friend Shared Sub SetLastError(ByVal code As Integer)
        _LastError = code
    End Sub

    ''' <summary>
    ''' サービス起動済または起動中か
    ''' </summary>
    Friend Shared Function IsStarting() As Boolean
        Return _StartedService OrElse _WaitForStartService
    End Function

    ''' <summary>
    ''' サービス起動の開始 (起動完了待機)
    ''' </summary>
    Friend Shared Sub BeginStart()
        _LastError = 0
        _WaitForStartService = True
    End Sub

    ''' <summary>
    ''' サービス起動の終了
    ''' </summary>
    ''' <param name="started">起動完了なら True</param>
    Friend Shared Sub EndStart(ByVal started As Boolean)
        _StartedService = started
        _WaitForStartService = False
    End Sub

    ''' <summary>
    ''' サービス の停止: フラグとセッションを破棄する
    ''' </summary>
    Friend Shared Sub EndService()
        _StartedService = False
        _WaitForStartService = False
        _ActiveSessions.Reset()
        _PendingSessions.Reset()
        _SessionFlags.Reset()
        _ItemSlots.Reset()
        _PendingItemSlots.Reset()
    End Sub
End Class
