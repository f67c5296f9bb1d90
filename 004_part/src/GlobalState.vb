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
End Class
