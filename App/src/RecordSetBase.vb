Partial Friend Class RecordSetBase
    Implements IRecordReader

#Region " Class Members(Field) "

    ''' <summary>
    ''' Storage is created at declaration, so every instance starts with empty column and row lists,
    ''' whichever constructor runs.
    ''' </summary>
    Protected _fields As New BufferList(Of ColumnDefinition)(False)
    ''' <summary>
    ''' Maps the key built by RecordCore.FieldKey from a field id and key id to that column's
    ''' position in _fields. FieldByKey reads it directly and FindKeyIndex reads it through
    ''' RecordCore.FieldIndex.
    ''' </summary>
    Protected _fieldIndexMap As New ArrayMap(Of GameData.SizePair, Integer)(False)
    Protected _rows As New CloneableList(Of ValueSequence)(False)
    ''' <summary>
    ''' SortBy hands this and _rowComparer to RecordCore.SetSort. Reset sets both back to Nothing
    ''' and nothing else in this class assigns them.
    ''' </summary>
    Protected _sortColumns As Integer()
    Protected _rowComparer As IComparer(Of ValueSequence)
    ''' <summary>
    ''' Set at the end of ReleaseResources, so a second Dispose skips the reset and the nulling.
    ''' </summary>
    Private _disposed As Boolean = False
    Private _label As String

#End Region

    ''' <summary>
    ''' Finalization is suppressed only after ReleaseResources has run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public ReadOnly Property FieldAt(ByVal index As Integer) As ColumnDefinition Implements IRecordReader.FieldAt
        Get
            Return _fields(index)
        End Get
    End Property

    ''' <summary>
    ''' Unlike FindKeyIndex, this does not test whether the key is present; it indexes _fields with
    ''' whatever GetValue returns.
    ''' </summary>
    Public ReadOnly Property FieldByKey(ByVal fieldId As Short, ByVal keyId As Short) As ColumnDefinition Implements IRecordReader.FieldByKey
        Get
            Return _fields(_fieldIndexMap.GetValue(RecordCore.FieldKey(fieldId, keyId)))
        End Get
    End Property

    Public ReadOnly Property FindKeyIndex(ByVal fieldId As Short, ByVal keyId As Short) As Integer Implements IRecordReader.FindKeyIndex
        Get
            Return RecordCore.FieldIndex(_fieldIndexMap, fieldId, keyId)
        End Get
    End Property

    Public ReadOnly Property FieldCount As Integer Implements IRecordReader.FieldCount
        Get
            Return _fields.Count
        End Get
    End Property

    Public ReadOnly Property Length As Integer Implements IRecordReader.Length
        Get
            Return _rows.Count
        End Get
    End Property

    Public ReadOnly Property GetRow(ByVal index As Integer) As ValueSequence Implements IRecordReader.GetRow
        Get
            Return _rows(index)
        End Get
    End Property

    Public ReadOnly Property SortColumns As Integer() Implements IRecordReader.SortColumns
        Get
            Return _sortColumns
        End Get
    End Property

    Public ReadOnly Property Rows As ValueSequence() Implements IRecordReader.Rows
        Get
            Return _rows.ToArray()
        End Get
    End Property

    Public Property Label As String Implements IRecordReader.Label
        Get
            Return _label
        End Get
        Set(ByVal value As String)
            _label = value
        End Set
    End Property

    ''' <summary>
    ''' A reader keeps no history of tracked fields, so the list built here is dropped.
    ''' </summary>
    Public Sub AddField(ByVal value As ColumnDefinition, ByVal resetTracking As Boolean) Implements IRecordReader.AddField
        ' A reader keeps no tracked-field list, so Nothing is passed in its place.
        RecordCore.AddField(_fields, _fieldIndexMap, Nothing, value, resetTracking)
    End Sub

    Public Sub AddField(ByVal fieldId As Short, ByVal dataType As RENVEDOR.Common.RENVEDORDefine.DataTypes, ByVal keyId As Short, ByVal tracked As Boolean) Implements IRecordReader.AddField
        ' The new column goes through the other overload, so it is added with resetTracking False
        ' and no tracked-field list.
        AddField(RecordCore.NewField(fieldId, dataType, keyId, tracked), False)
    End Sub

    ''' <summary>
    ''' notify, validate and replace are ignored. The row is always appended at the end, so rows
    ''' stored after SortBy are not placed in sort order.
    ''' </summary>
    Public Sub Store(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal replace As Boolean) Implements IRecordReader.Store
        _rows.Add(row)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveAt
        ' Nothing is passed for the flag map and tracked list because a reader keeps neither.
        RecordCore.RemoveRows(_rows, index, 1, dispose, Nothing, Nothing)
    End Sub

    Public Sub RemoveRange(ByVal start As Integer, ByVal count As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveRange
        RecordCore.RemoveRows(_rows, start, count, dispose, Nothing, Nothing)
    End Sub

    Public Overridable Sub ClearRows() Implements IRecordReader.ClearRows
        ' Every row is removed and disposed, while columns, sort settings and label stay.
        RemoveRange(0, _rows.Count, True)
    End Sub

    ''' <summary>
    ''' clearAll is ignored, so both values do the same work. Rows are cleared first, then the sort
    ''' settings, then the column definitions and their key map.
    ''' </summary>
    Public Overridable Sub Reset(ByVal clearAll As Boolean) Implements IRecordReader.Reset
        ClearRows()
        _sortColumns = Nothing
        _rowComparer = Nothing
        _fields.Reset()
        _fieldIndexMap.Reset()
        _label = Nothing
    End Sub

    Public Sub SortBy(ByVal index As Integer) Implements IRecordReader.SortBy
        ' Only one sort column can be set here. SetSort receives the new column list together with
        ' the current sort fields.
        RecordCore.SetSort(_rows, _fields, New Integer() {index}, _sortColumns, _rowComparer)
    End Sub

    Public Function Search(ByVal value As Object, ByVal column As Integer) As ValueSequence Implements IRecordReader.Search
        If value Is Nothing Then
            Return Nothing
        End If
        ' The exact flag passed here is ignored by Match, and a negative result means no row
        ' matched.
        Dim index As Integer = Match(value, column, False)
        If index < 0 Then
            Return Nothing
        End If
        Return _rows(index)
    End Function

    ''' <summary>
    ''' exact is not used; the result is always the linear scan by RecordCore.ScanMatch.
    ''' </summary>
    Public Function Match(ByVal value As Object, ByVal column As Integer, ByVal exact As Boolean) As Integer Implements IRecordReader.Match
        Return RecordCore.ScanMatch(_rows, value, column)
    End Function

    Public Function Match(ByVal values As Object(), ByVal columns As Integer()) As Integer Implements IRecordReader.Match
        Return RecordCore.ScanMatch(_rows, values, columns)
    End Function

    Public Function Collect(ByVal value As Object, ByVal column As Integer) As ValueSequence() Implements IRecordReader.Collect
        Return RecordCore.Collect(_rows, value, column)
    End Function

    Public Function Rank(ByVal value As Object, ByVal column As Integer) As Integer() Implements IRecordReader.Rank
        Return RecordCore.Rank(_rows, value, column)
    End Function

    Public Function Resolve(ByVal value As Object, ByVal column As Integer) As Reference Implements IRecordReader.Resolve
        Return RecordCore.Resolve(_rows, value, column)
    End Function

    ''' <summary>
    ''' Same result as the GetRow property, for callers that go through the method form.
    ''' </summary>
    Public Function Read(ByVal index As Integer) As ValueSequence Implements IRecordReader.Read
        Return GetRow(index)
    End Function

    Public Sub ReadBatch(ByVal indexes As Integer(), ByVal flags As Boolean(), ByVal start As Integer, ByVal count As Integer) Implements IRecordReader.ReadBatch
        ' This reader supports no batch or stream reads; ReadBatch, BeginRead and BeginReadRange
        ' always throw the exception built by RecordCore.ReadNotSupported.
        Throw RecordCore.ReadNotSupported()
    End Sub

    Public Function BeginRead(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean, ByVal keepOpen As Boolean, ByVal async As Boolean) As OperationResult Implements IRecordReader.BeginRead
        Throw RecordCore.ReadNotSupported()
    End Function

    Public Function BeginReadRange(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal start As Long, ByVal length As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean) As OperationResult Implements IRecordReader.BeginReadRange
        Throw RecordCore.ReadNotSupported()
    End Function

    Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
        If Not _disposed Then
            ' Reset runs before the fields are set to Nothing because it calls into _rows, _fields
            ' and _fieldIndexMap.
            Reset(True)
            _fields = Nothing
            _fieldIndexMap = Nothing
            _rows = Nothing
        End If
        ' The flag is set even when the block above was skipped, so repeated calls leave it True.
        _disposed = True
    End Sub

End Class
