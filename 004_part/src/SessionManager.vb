Friend Class SessionManager
    Inherits StateBase

    Private _Lock As ReaderWriterHolder

    Private _Callbacks As BufferList(Of GameData.CallbackEntry)

    Public Sub New()
        _Lock = New ReaderWriterHolder()
        _Callbacks = New BufferList(Of GameData.CallbackEntry)(False)
    End Sub

End Class
