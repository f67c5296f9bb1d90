Partial Friend Class RowStoreBase
    Implements IRecordReader

    ''' <summary>
    ''' The value list, key index and row collection are created with each instance, so the empty
    ''' constructor leaves a usable store.
    ''' </summary>
    Protected _valueList As BufferList(Of ColumnDefinition) = New BufferList(Of ColumnDefinition)(False)
    Protected _keyIndexMap As ArrayMap(Of GameData.SizePair, Integer) = New ArrayMap(Of GameData.SizePair, Integer)(False)
    Protected _rowStore As CloneableList(Of ValueSequence) = New CloneableList(Of ValueSequence)(False)
    Protected _sortOrderColumns As Integer()
    Protected _rowComparer As IComparer(Of ValueSequence)
    Private _isDisposed As Boolean = False
    Private _label As String

    Public Sub New()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeCore(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
