Partial Friend Class RowStoreBase
    Implements IRecordReader

    ''' <summary>
    ''' The value list, key index and row collection are created with each instance, so the empty
    ''' constructor leaves a usable store.
    ''' </summary>
    Protected _valueList As ItemCache(Of FieldValue) = New ItemCache(Of FieldValue)(False)
    Protected _keyIndexMap As KeyIndex(Of RowKey, Integer) = New KeyIndex(Of RowKey, Integer)(False)
    Protected _rowStore As RowCollection(Of Cell) = New RowCollection(Of Cell)(False)
    Protected _sortOrderColumns As Integer()
    Protected _rowComparer As IComparer(Of Cell)
    Private _isDisposed As Boolean = False
    Private _label As String

    Public Sub New()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeCore(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
