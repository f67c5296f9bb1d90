Partial Friend Class RecordSetBase
    Implements IRecordSet

#Region " Class Members(Field) "

    ''' <summary>
    ''' Storage is created at declaration, so every instance starts with empty column and row lists,
    ''' whichever constructor runs.
    ''' </summary>
    Protected _records As New BufferList(Of ColumnDescriptor)(False)
    Protected _recordIndexMap As New ArrayMap(Of GameData.SizePair, Integer)(False)
    Protected _rows As New CloneableList(Of DataRow)(False)
    Private _disposed As Boolean = False

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
