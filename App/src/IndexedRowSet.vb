' Keeps an in-memory list of rows along with their column definitions, optional key dictionaries
' over one, two or three key columns, and an IndexState that maps each row id to its position in
' the list. Store, Insert and the removal paths first update the key dictionaries, then record or
' rebuild positions; Find, Lookup and Unflag rely on those positions. Editing has two steps:
' BeginEdit clones the row at an index, and EndEdit either writes the clone back or drops it,
' holding flags for the edited row in _pendingKeys until then. Once IsLockEnabled is set, a
' SessionCache guards changes, and its Enter/Leave and BeginAccess/EndAccess calls must pair
' across BeginEdit/EndEdit, BeginIndexing/EndIndexing and BeginSharedAccess/EndSharedAccess. The
' empty Overridable hooks run at fixed points so subclasses can react.
Imports RENVEDOR.Common

Partial Friend Class IndexedRowSet(Of TKey1, TKey2, TKey3)
    Implements IRecordSet

#Region " Class Members(Field) "

    ''' <summary>
    ''' Cleared back to None by Reset.
    ''' </summary>
    Protected _statusFlags As GameData.RowStatus
    Protected _isDirty As Boolean
    ''' <summary>
    ''' True only when the parameterless constructor built the field list and its map. Reset clears
    ''' column definitions only when this is set.
    ''' </summary>
    Protected _ownsStorage As Boolean
    ''' <summary>
    ''' Turned on by the IsLockEnabled setter, together with creating _changeTracker. Every locking
    ''' call checks this flag first, so _changeTracker is only touched once it exists.
    ''' </summary>
    Protected _trackingEnabled As Boolean
    Protected _width As Short
    ''' <summary>
    ''' Zeroed by ClearRows and Reset.
    ''' </summary>
    Protected _recordCountMark As Integer
    Protected _fields As BufferList(Of ColumnDefinition)
    ''' <summary>
    ''' Maps a (Key, SubKey) pair to the column's index in _fields. FieldByKey and FindKeyIndex read
    ''' it.
    ''' </summary>
    Protected _fieldIndexMap As ArrayMap(Of GameData.SizePair, Integer)
    Protected _trackedFields As BufferList(Of GameData.SkillEntry)
    ''' <summary>
    ''' Rows in list order. Positions held in _indexState.KeyMap are indexes into this list.
    ''' </summary>
    Protected _rows As CloneableList(Of ValueSequence)
    Protected _sortOrder As GameData.SortOrder
    ''' <summary>
    ''' Columns whose values feed the key dictionaries. While this is Nothing, Store, Insert and
    ''' RemoveRows skip key maintenance.
    ''' </summary>
    Protected _indexColumns As Integer()
    ''' <summary>
    ''' SetKeyColumns creates only the dictionary that matches the number of key columns. The other
    ''' two stay as they were.
    ''' </summary>
    Protected _index1 As DisposableDictionary(Of TKey1, Integer)
    Protected _index2 As DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer)
    Protected _index3 As DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer)
    Protected _sortColumns As Integer()
    Protected _rowComparer As IComparer(Of ValueSequence)
    ''' <summary>
    ''' Maps row id to position. After any Insert, sort or non-clearing removal it is rebuilt from
    ''' _rows.
    ''' </summary>
    Protected _indexState As IndexState
    Protected _preferClone As Boolean
    ''' <summary>
    ''' Index of the row being edited, or -1 outside an edit. EndEdit sets it back to -1.
    ''' </summary>
    Protected _currentIndex As Integer = -1
    Protected _pendingIndex As Integer = -1
    ''' <summary>
    ''' The clone handed out by BeginEdit. It is Nothing outside an edit, and Flag(key, value) uses
    ''' that to tell whether an edit is open.
    ''' </summary>
    Protected _currentRow As ValueSequence
    Protected _originalRow As ValueSequence
    Protected _currentMode As GameData.RowMode
    Protected _rowById As DisposableDictionary(Of Integer, ValueSequence)
    Protected _isIndexing As Boolean
    ''' <summary>
    ''' Only emptied or dropped here, by Reset and EndIndexing.
    ''' </summary>
    Protected _filterMap As DisposableDictionary(Of Integer, Boolean)
    Protected _capacity As Integer
    Protected _allowAdd As Boolean
    Protected _allowRemove As Boolean
    ''' <summary>
    ''' Flag key to the distinct values flagged for it. Created lazily by Flag.
    ''' </summary>
    Protected _flagMap As DisposableDictionary(Of Integer, Integer())
    Protected _fieldCountMark As Integer
    Protected _changeTracker As SessionCache
    Private _isOpen As Boolean
    ''' <summary>
    ''' Values flagged for the row under edit. EndEdit passes them to Flag(key, values) and then
    ''' clears them.
    ''' </summary>
    Protected _pendingKeys As Integer()
    Private _disposed As Boolean = False
    Private _label As String

#End Region

#Region " Class Members(Property) "

    ''' <summary>
    ''' Exposed to IRecordSet as Scale. Reset sets it to 0.
    ''' </summary>
    Public Property Width() As Short Implements IRecordSet.Scale
        Get
            Return _width
        End Get
        Set(ByVal value As Short)
            _width = value
        End Set
    End Property

    Public ReadOnly Property FieldAt(ByVal index As Integer) As ColumnDefinition Implements IRecordReader.FieldAt
        Get
            Return _fields(index)
        End Get
    End Property

    Public ReadOnly Property FieldByKey(ByVal key As Short, ByVal subKey As Short) As ColumnDefinition Implements IRecordReader.FieldByKey
        Get
            Dim pair As GameData.SizePair
            pair.Key = key
            pair.SubKey = subKey
            ' The pair must be present in the map. Use FindKeyIndex to get -1 for a missing pair
            ' instead.
            Return _fields(_fieldIndexMap.GetValue(pair))
        End Get
    End Property

    Public ReadOnly Property FindKeyIndex(ByVal key As Short, ByVal subKey As Short) As Integer Implements IRecordReader.FindKeyIndex
        Get
            Dim index As Integer
            Dim pair As GameData.SizePair
            pair.Key = key
            pair.SubKey = subKey
            ' A missing (key, subKey) pair gives -1 rather than an exception.
            If Not _fieldIndexMap.TryGetValue(pair, index) Then
                Return -1
            End If
            Return index
        End Get
    End Property

    Public ReadOnly Property FieldCount() As Integer Implements IRecordReader.FieldCount
        Get
            Return _fields.Count()
        End Get
    End Property

    Public Overridable ReadOnly Property Length() As Integer Implements IRecordReader.Length
        Get
            Return _rows.Count
        End Get
    End Property

    Public Overridable ReadOnly Property GetRow(ByVal index As Integer) As ValueSequence Implements IRecordReader.GetRow
        Get
            Return _rows(index)
        End Get
    End Property

    Public ReadOnly Property SortColumns() As Integer() Implements IRecordReader.SortColumns
        Get
            Return _sortColumns
        End Get
    End Property

    Public Property SortMode() As GameData.SortOrder Implements IRecordSet.SortMode
        Get
            Return _sortOrder
        End Get
        Set(ByVal value As GameData.SortOrder)
            _sortOrder = value
        End Set
    End Property

    Public ReadOnly Property KeyColumns() As Integer() Implements IRecordSet.KeyColumns
        Get
            Return _indexColumns
        End Get
    End Property

#End Region

#Region " Class Develop "

    ''' <summary>
    ''' Only this constructor creates field, row and index-state storage and marks it as owned, so
    ''' Reset may clear the column definitions.
    ''' </summary>
    Public Sub New()
        _ownsStorage = True
        _fields = New BufferList(Of ColumnDefinition)(False)
        _fieldIndexMap = New ArrayMap(Of GameData.SizePair, Integer)(False)
        _rows = New CloneableList(Of ValueSequence)(False)
        _indexState = New IndexState()
    End Sub

    ''' <summary>
    ''' Sets no fields. Storage, rows and index state stay Nothing, and _ownsStorage stays False.
    ''' </summary>
    Public Sub New(ByVal lightweight As Boolean)

    End Sub

#End Region

#Region " Method "

    Public Sub SetKeyColumns(ByVal column As Integer) Implements IRecordSet.SetKeyColumns
        Me.SetKeyColumns(New Integer() {column})
    End Sub

    Public Sub SetKeyColumns(ByVal columns As Integer()) Implements IRecordSet.SetKeyColumns
        ' Reassigning identical columns is a no-op, so existing dictionary entries survive. Only a
        ' different column set replaces the dictionary for its arity.
        If _indexColumns Is Nothing OrElse Not ValueComparer.ArraysEqual(_indexColumns, columns) Then
            _indexColumns = columns
            ' One, two or three columns pick a single-, dual- or triple-key dictionary. For any
            ' other length, no new dictionary is made.
            If columns.Length = 1 Then
                _index1 = New DisposableDictionary(Of TKey1, Integer)(False)
            ElseIf columns.Length = 2 Then
                _index2 = New DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer)(False)
            ElseIf columns.Length = 3 Then
                _index3 = New DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer)(False)
            End If
            If _indexState Is Nothing Then
                _indexState = New IndexState()
            End If
        End If
    End Sub

    Public Sub SortBy(ByVal column As Integer) Implements IRecordReader.SortBy
        SortBy(New Integer() {column})
    End Sub

    Public Sub AddField(ByVal column As ColumnDefinition, ByVal clearKey As Boolean) Implements IRecordReader.AddField
        ' With clearKey the key flag is dropped first, so no tracked-field entry is written for this
        ' column.
        RecordCore.AddField(_fields, _fieldIndexMap, _trackedFields, column, clearKey)
    End Sub

    Public Sub AddField(ByVal id As Short, ByVal dataType As RENVEDORDefine.DataTypes, ByVal size As Short, ByVal isKey As Boolean) Implements IRecordReader.AddField
        ' The new column definition is built from the id, type, size and key flag, then added
        ' through the same path as the other overload without clearing the key flag.
        RecordCore.AddField(_fields, _fieldIndexMap, _trackedFields, RecordCore.NewField(id, dataType, size, isKey), False)
    End Sub

    Public Sub Store(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal deferred As Boolean) Implements IRecordReader.Store
        Dim locked As Boolean
        If _trackingEnabled Then
            ' TryLock's result is kept so that Unlock on both the success and failure paths
            ' releases only what was taken here.
            locked = _changeTracker.TryLock()
        End If
        Dim position, rowId As Integer
        Try
            position = _rows.Count
            rowId = row.RowId
            If _indexColumns IsNot Nothing Then
                ' Key entries go in before the row joins the list, so the key dictionaries hold
                ' the row id even though no position exists yet.
                AddRowKeys(row, rowId)
            End If
            If _indexState IsNot Nothing Then
                With _indexState
                    ' The new position is the list count, minus pending entries, plus removed
                    ' slots. With both IndexState lists empty and 3 rows stored, the row gets
                    ' position 3, which is its index after the Add below.
                    position -= .Entries().Count()
                    position += .RemovedKeys().Count()
                    .KeyMap().Add(rowId, position)
                End With
            End If
            _rows.Add(row)
            If _indexState IsNot Nothing Then
                ' Called only when index state exists, after the row is in the list and its
                ' position is mapped.
                OnRowStored(row, notify, validate, position, deferred)
            End If
        Catch ex As Exception
            If _trackingEnabled Then
                _changeTracker.Unlock(locked)
            End If
            ' The original exception becomes the inner exception of a plain Exception with the
            ' same message, once the lock is released.
            Throw New Exception(ex.Message, ex)
        End Try
        If _trackingEnabled Then
            _changeTracker.Unlock(locked)
        End If
    End Sub

    Protected Overridable Sub OnRowStored(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal position As Integer, ByVal deferred As Boolean)
    End Sub

    Protected Overridable Function GetKeyedRowId(ByVal row As ValueSequence, ByVal rowId As Integer, ByVal replace As Boolean) As Integer
        Return rowId
    End Function

    Public Function IndexOf(ByVal row As ValueSequence) As Integer Implements IRecordSet.IndexOf
        ' Needs _rowComparer, which is set by sorting. The list must be in that comparer's order
        ' for the search to be meaningful.
        Dim index As Integer = _rows.BinarySearch(row, _rowComparer)
        If index >= 0 Then
            ' A match is reported as a negative value, -index-1. A row found at 2 gives -3.
            Return -index - 1
        End If
        ' No match gives the insertion point as a non-negative value. A BinarySearch result of -4
        ' becomes Not -4 = 3.
        Return Not index
    End Function

    Public Function IndexOf(ByVal value As Object) As Integer Implements IRecordSet.IndexOf
        Dim index As Integer
        ' Builds a probe row as wide as the column list, with only the first sort column filled.
        ' The comparer has to order rows by that column for the search to find anything.
        Dim probe As New ValueSequence(0, _fields.Count())
        probe(_sortColumns(0)) = value
        index = _rows.BinarySearch(probe, _rowComparer)
        If index >= 0 Then
            Return -index - 1
        End If
        Return Not index
    End Function

    Protected Overridable Sub OnRowInserted(ByVal index As Integer, ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal position As Integer)
    End Sub

    Public Function Search(ByVal value As Object, ByVal column As Integer) As ValueSequence Implements IRecordReader.Search
        ' A Nothing value returns Nothing without calling Match.
        If value Is Nothing Then
            Return Nothing
        End If
        ' Any negative index from Match counts as no matching row.
        Dim index As Integer = Match(value, column, False)
        If index < 0 Then
            Return Nothing
        End If
        Return _rows(index)
    End Function

    Public Function FindRow(ByVal values As Object(), ByVal columns As Integer()) As ValueSequence
        ' Matches on several columns at once. A negative result gives Nothing, just like Search.
        Dim index As Integer = Match(values, columns)
        If index < 0 Then
            Return Nothing
        End If
        Return _rows(index)
    End Function

    Protected Overridable Sub OnRowRemoving(ByVal index As Integer, ByVal row As ValueSequence)
    End Sub

    Protected Overridable Sub OnRefresh()
    End Sub

    Public Sub RemoveAt(ByVal index As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveAt
        ' Single-row removal, which rebuilds positions rather than resetting them.
        RemoveRows(index, 1, False, dispose)
    End Sub

    Public Sub RemoveRange(ByVal index As Integer, ByVal total As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveRange
        RemoveRows(index, total, False, dispose)
    End Sub

    Public Overridable Sub ClearRows() Implements IRecordReader.ClearRows
        Dim locked As Boolean
        If _trackingEnabled Then
            locked = _changeTracker.TryLock()
        End If
        Try
            OnClearing()
            ' clearing=True resets the index state instead of rebuilding it, and the rows are
            ' disposed.
            RemoveRows(0, _rows.Count, True, True)
            _recordCountMark = 0
            If _flagMap IsNot Nothing Then
                _flagMap.Reset()
                ' Flags are dropped along with the map. Flag recreates it when needed.
                _flagMap = Nothing
            End If
            If _index1 IsNot Nothing Then
                ' Key dictionaries are emptied but kept, so the key columns stay in force for rows
                ' stored later.
                _index1.Reset()
            End If
            If _index2 IsNot Nothing Then
                _index2.Reset()
            End If
            If _index3 IsNot Nothing Then
                _index3.Reset()
            End If
        Catch ex As Exception
            If _trackingEnabled Then
                _changeTracker.Unlock(locked)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
        If _trackingEnabled Then
            _changeTracker.Unlock(locked)
        End If
    End Sub

    Protected Overridable Sub OnClearing()
    End Sub

    Public Overridable Sub Reset(ByVal full As Boolean) Implements IRecordReader.Reset
        Dim locked As Boolean
        If _trackingEnabled Then
            locked = _changeTracker.TryLock()
        End If
        Try
            ' Called before the rows go, so an override still sees the full list.
            OnReset()
            RemoveRows(0, _rows.Count, True, True)
            _width = 0
            _recordCountMark = 0
            _statusFlags = GameData.RowStatus.None
            _sortOrder = GameData.SortOrder.None
            If full Then
                ' Key columns are forgotten only on a full reset. A partial reset keeps them and
                ' their emptied dictionaries, so SetKeyColumns with the same columns will not
                ' recreate anything.
                _indexColumns = Nothing
            End If
            ' Sort columns and comparer are always cleared, so IndexOf cannot be used until the
            ' rows are sorted again.
            _sortColumns = Nothing
            _rowComparer = Nothing
            If _flagMap IsNot Nothing Then
                _flagMap.Reset()
                _flagMap = Nothing
            End If
            ' Emptied in both cases. It is set to Nothing only on a full reset.
            If _filterMap IsNot Nothing Then
                _filterMap.Reset()
                If full Then
                    _filterMap = Nothing
                End If
            End If
            ' Clears the indexing state without the Leave that EndIndexing does.
            _isIndexing = False
            If _index1 IsNot Nothing Then
                _index1.Reset()
                If full Then
                    _index1 = Nothing
                End If
            End If
            If _index2 IsNot Nothing Then
                _index2.Reset()
                If full Then
                    _index2 = Nothing
                End If
            End If
            If _index3 IsNot Nothing Then
                _index3.Reset()
                If full Then
                    _index3 = Nothing
                End If
            End If
            ' Column definitions and the tracked fields are cleared only when this instance created
            ' its own storage.
            If _ownsStorage Then
                _fieldCountMark = 0
                _fields.Reset()
                _fieldIndexMap.Reset()
                If _trackedFields IsNot Nothing Then
                    _trackedFields.Reset()
                    _trackedFields = Nothing
                End If
            End If
            ' Resets the label together with everything else.
            _label = Nothing
        Catch ex As Exception
            If _trackingEnabled Then
                _changeTracker.Unlock(locked)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
        If _trackingEnabled Then
            _changeTracker.Unlock(locked)
        End If
    End Sub

    Protected Overridable Sub OnReset()
    End Sub

    Public Sub Rewind() Implements IRecordSet.Rewind
        ' The parameterless form passes Nothing as its argument, so no caller-held cursor is
        ' changed.
        Me.Rewind(Nothing)
    End Sub

    Public ReadOnly Property Rows() As ValueSequence() Implements IRecordReader.Rows
        Get
            Return _rows.ToArray()
        End Get
    End Property

    Public Function BeginEdit(ByVal index As Integer, ByVal preferClone As Boolean) As ValueSequence Implements IRecordSet.BeginEdit
        If _trackingEnabled Then
            ' This Exclusive Enter is matched only by the Leave in EndEdit, so every BeginEdit
            ' needs an EndEdit, even to cancel.
            _changeTracker.Enter(GameData.AccountStatus.Exclusive)
        End If
        _preferClone = preferClone
        If _currentMode = GameData.RowMode.None Then
            ' When the mode is None, the index goes through the overridable SetCurrentIndex.
            ' Otherwise it is assigned directly.
            SetCurrentIndex(index)
        Else
            _currentIndex = index
        End If
        ' _currentRow holds the Clone result, not the stored row. StoredRow returns the stored row
        ' at _currentIndex, and EditedRow returns this clone.
        _currentRow = CType(_rows(_currentIndex).Clone(), ValueSequence)
        Return _currentRow
    End Function

    Protected Overridable Sub SetCurrentIndex(ByVal index As Integer)
        _currentIndex = index
    End Sub

    Protected Overridable Function GetCurrentKey() As Integer
        Return _currentRow.RowId
    End Function

    Public Property Capacity() As Integer Implements IRecordSet.Capacity
        Get
            Return _capacity
        End Get
        Set(ByVal value As Integer)
            _capacity = value
        End Set
    End Property

    Public Sub BeginIndexing() Implements IRecordSet.BeginIndexing
        ' This Enter of Update is matched by the Leave in EndIndexing, so calls must come in pairs.
        If _trackingEnabled Then
            _changeTracker.Enter(GameData.AccountStatus.Update)
        End If
        If _indexState IsNot Nothing Then
            ' Only set when index state exists. EndIndexing and Reset clear it.
            _isIndexing = True
        End If
    End Sub

    Protected Sub RebuildIndexes()
        Dim i As Integer
        With _indexState
            ' Clears entries, removed slots and the id map first, so the map holds nothing stale
            ' afterward.
            .Reset()
            For i = 0 To _rows.Count - 1
                ' Each row id maps to its current list index. With rows [id 10, id 4, id 7], the
                ' map becomes 10→0, 4→1, 7→2.
                .KeyMap().SetValue(_rows(i).RowId, i)
            Next
            ' The hook runs once the map is complete.
            OnIndexesRebuilt()
        End With
    End Sub

    Protected Overridable Sub OnIndexesRebuilt()
    End Sub

    Public Sub EndIndexing() Implements IRecordSet.EndIndexing
        ' Leaving indexing drops the filter map completely.
        If _filterMap IsNot Nothing Then
            _filterMap.Reset()
            _filterMap = Nothing
        End If
        _isIndexing = False
        If _trackingEnabled Then
            ' Pairs with the Update Enter in BeginIndexing.
            _changeTracker.Leave(GameData.AccountStatus.Update)
        End If
    End Sub

    Public Sub Configure(ByVal allowAdd As Boolean, ByVal allowRemove As Boolean) Implements IRecordSet.Configure
        _allowAdd = allowAdd
        _allowRemove = allowRemove
    End Sub

    Public ReadOnly Property FlaggedColumns(ByVal safe As Boolean) As DisposableDictionary(Of Integer, Integer()) Implements IRecordSet.FlaggedColumns
        Get
            ' Unless safe is requested with tracking on, the live map is returned, and changes to
            ' it act on this set's flags directly.
            If Not safe OrElse Not _trackingEnabled Then
                Return _flagMap
            End If
            Dim copy As DisposableDictionary(Of Integer, Integer()) = Nothing
            ' The map is cloned under shared access so the copy can be read without the lock held.
            ' If no flags exist, Nothing is returned.
            _changeTracker.BeginAccess(GameData.AccountStatus.Shared)
            If _flagMap IsNot Nothing Then
                copy = CType(_flagMap.Clone(), DisposableDictionary(Of Integer, Integer()))
            End If
            _changeTracker.EndAccess(GameData.AccountStatus.Shared)
            Return copy
        End Get
    End Property

    Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
        ' A second call does nothing besides setting _disposed again. The first call does a full
        ' Reset before dropping references.
        If Not _disposed Then
            ' Runs while the storage fields are still set, because Reset uses them.
            Reset(True)
            _fields = Nothing
            _fieldIndexMap = Nothing
            _trackedFields = Nothing
            _rows = Nothing
            _indexState = Nothing
            If _changeTracker IsNot Nothing Then
                _changeTracker.Reset()
                _changeTracker = Nothing
            End If
        End If
        _disposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub MarkFieldCount() Implements IRecordSet.MarkFieldCount
        ' Records the current number of columns. Reset zeroes the mark when storage is owned.
        _fieldCountMark = _fields.Count()
    End Sub

    Public Sub BeginSharedAccess() Implements IRecordSet.BeginSharedAccess
        ' BeginAccess here is matched by EndAccess in EndSharedAccess, so the two must be called in pairs.
        If _trackingEnabled Then
            _changeTracker.BeginAccess(GameData.AccountStatus.Shared)
        End If
    End Sub

    Public Sub EndSharedAccess() Implements IRecordSet.EndSharedAccess
        If _trackingEnabled Then
            _changeTracker.EndAccess(GameData.AccountStatus.Shared)
        End If
    End Sub

    ''' <summary>
    ''' Reads back the last value set, which can differ from whether locking is active.
    ''' </summary>
    Public Property IsLockEnabled() As Boolean Implements IRecordSet.IsLockEnabled
        Get
            Return _isOpen
        End Get
        Set(ByVal value As Boolean)
            _isOpen = value
            ' Setting true creates the tracker once. Setting false later only clears _isOpen, and
            ' tracking stays on.
            If value AndAlso Not _trackingEnabled Then
                _trackingEnabled = True
                _changeTracker = New SessionCache()
            End If
        End Set
    End Property

    Public Sub Flag(ByVal key As Integer, ByVal values As Integer()) Implements IRecordSet.Flag
        If _flagMap Is Nothing Then
            _flagMap = New DisposableDictionary(Of Integer, Integer())(False)
        End If
        Dim changed As Boolean = False
        If Not _flagMap.ContainsKey(key) Then
            ' A key seen for the first time takes the given array as it stands, including any
            ' repeats in it.
            _flagMap.Add(key, values)
        Else
            Dim existing As Integer() = _flagMap.GetValue(key)
            Dim i As Integer
            For i = 0 To values.Length - 1
                ' Each new value is checked against the growing array, so repeats within values
                ' are added only once. For example, existing {1,3} merged with {3,4,4} becomes
                ' {1,3,4}.
                If Not ValueComparer.Contains(values(i), existing) Then
                    changed = True
                    ' ReDim Preserve allocates a larger array, so the map holds the old array
                    ' until SetValue below stores the new one.
                    ReDim Preserve existing(existing.Length)
                    existing(existing.Length - 1) = values(i)
                End If
            Next
            If changed Then
                _flagMap.SetValue(key, existing)
            End If
        End If
    End Sub

    Public Sub Flag(ByVal key As Integer, ByVal value As Integer) Implements IRecordSet.Flag
        Dim existing As Integer()
        ' While a fetched row is current and key resolves to its index, values are collected in
        ' _pendingKeys instead of _flagMap, without duplicates.
        If _currentRow IsNot Nothing AndAlso _currentIndex = Find(key) Then
            If _pendingKeys Is Nothing Then
                Me._pendingKeys = New Integer() {value}
                Return
            End If
            If Not ValueComparer.Contains(value, _pendingKeys) Then
                ReDim Preserve _pendingKeys(_pendingKeys.Length)
                _pendingKeys(_pendingKeys.Length - 1) = value
            End If
            Return
        End If
        If _flagMap Is Nothing Then
            _flagMap = New DisposableDictionary(Of Integer, Integer())(False)
        End If
        If Not _flagMap.ContainsKey(key) Then
            _flagMap.Add(key, New Integer() {value})
        Else
            existing = _flagMap.GetValue(key)
            If Not ValueComparer.Contains(value, existing) Then
                ' As in the array overload, growing makes a new array, so SetValue must store it
                ' back into the map.
                ReDim Preserve existing(existing.Length)
                existing(existing.Length - 1) = value
                _flagMap.SetValue(key, existing)
            End If
        End If
    End Sub

    Public Sub ReleaseOwnership() Implements IRecordSet.ReleaseOwnership
        ' This also discards the tracked-field entries written for key columns by AddField.
        If _flagMap IsNot Nothing Then
            ' Removes all flags, both the map and the arrays it held.
            _flagMap.Reset()
            _flagMap = Nothing
        End If
        If _trackedFields IsNot Nothing Then
            _trackedFields.Reset()
            _trackedFields = Nothing
        End If
    End Sub

    Public Function Find(ByVal key As Integer) As Integer Implements IRecordSet.Find
        Dim slot As Integer
        With _indexState
            ' Row id to slot lookup. An unknown id gives -1.
            If Not .KeyMap().TryGetValue(key, slot) Then
                Return -1
            End If
            ' Resolve returns the slot unchanged, so the result is the row's list index as of the
            ' last rebuild or Store.
            Return .Resolve(slot, key)
        End With
    End Function

    Public ReadOnly Property StoredRow() As ValueSequence Implements IRecordSet.StoredRow
        Get
            ' Only valid during an edit. Outside one, _currentIndex is -1.
            Return _rows(_currentIndex)
        End Get
    End Property

    Public ReadOnly Property EditedRow() As ValueSequence Implements IRecordSet.EditedRow
        Get
            ' The clone from BeginEdit. Changes made to it show up in the list only after EndEdit
            ' without cancel.
            Return _currentRow
        End Get
    End Property


    ''' <summary>
    ''' Sorts the rows on the columns and rebuilds the row positions.
    ''' </summary>
    Private Sub SortBy(ByVal columns As Integer())
        ' Sorting reorders _rows, which makes the recorded positions stale. That is why the map is
        ' rebuilt right after.
        RecordCore.SetSort(_rows, _fields, columns, _sortColumns, _rowComparer)
        If _indexState IsNot Nothing Then
            RebuildIndexes()
        End If
    End Sub

    ''' <summary>
    ''' Key hook: the row's key values map to its id (which an override of GetKeyedRowId may change).
    ''' </summary>
    Private Sub AddRowKeys(ByVal row As ValueSequence, ByVal rowId As Integer)
        ' The row is keyed under the id from GetKeyedRowId, with False meaning add rather than
        ' remove.
        RecordCore.SetKey(_indexColumns, row, GetKeyedRowId(row, rowId, False), False, _index1, _index2, _index3)
    End Sub

    ''' <summary>
    ''' Removes count rows from start, with their key entries and flags; positions are rebuilt, or
    ''' reset when clearing.
    ''' </summary>
    Private Sub RemoveRows(ByVal start As Integer, ByVal count As Integer, ByVal clearing As Boolean, ByVal dispose As Boolean)
        Dim i As Integer
        ' For each row in the range, key entries are removed and the hook is called while the rows
        ' are still in place, so overrides see the original indexes.
        For i = start To start + count - 1
            If _indexColumns IsNot Nothing Then
                RecordCore.SetKey(_indexColumns, _rows(i), _rows(i).RowId, True, _index1, _index2, _index3)
            End If
            OnRowRemoving(i, _rows(i))
        Next
        ' Rows are removed together with their flags and tracked-field entries. dispose decides
        ' whether they are disposed.
        RecordCore.RemoveRows(_rows, start, count, dispose, _flagMap, _trackedFields)
        If _indexState IsNot Nothing Then
            ' A full clear empties the map. A partial removal rebuilds it: removing index 1 from
            ' four rows moves the rows that were at 2 and 3 to positions 1 and 2.
            If clearing Then
                _indexState.Reset()
            Else
                RebuildIndexes()
            End If
        End If
    End Sub

    Public Function Match(ByVal value As Object, ByVal column As Integer, ByVal exact As Boolean) As Integer Implements IRecordReader.Match
        ' Searches the whole row list through RecordCore. Callers treat a negative result as no
        ' match.
        Return RecordCore.ScanMatch(_rows, value, column)
    End Function

    Public Function Match(ByVal values As Object(), ByVal columns As Integer()) As Integer Implements IRecordReader.Match
        Return RecordCore.ScanMatch(_rows, values, columns)
    End Function

    Public Function Collect(ByVal value As Object, ByVal column As Integer) As ValueSequence() Implements IRecordReader.Collect
        Return RecordCore.Collect(_rows, value, column)
    End Function

    Public Function Rank(ByVal value As Object, ByVal column As Integer) As Integer() Implements IRecordReader.Rank
        ' The positions of matching rows come from RecordCore, using the list order.
        Return RecordCore.Rank(_rows, value, column)
    End Function

    Public Function Resolve(ByVal value As Object, ByVal column As Integer) As Reference Implements IRecordReader.Resolve
        Return RecordCore.Resolve(_rows, value, column)
    End Function

    Public Function Read(ByVal index As Integer) As ValueSequence Implements IRecordReader.Read
        Return GetRow(index)
    End Function

    Public Sub ReadBatch(ByVal indexes As Integer(), ByVal flags As Boolean(), ByVal start As Integer, ByVal count As Integer) Implements IRecordReader.ReadBatch
        ' Batch reading is not supported here. This overload and both BeginRead forms always throw
        ' the exception built by RecordCore.ReadNotSupported.
        Throw RecordCore.ReadNotSupported()
    End Sub

    Public Function BeginRead(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean, ByVal keepOpen As Boolean, ByVal async As Boolean) As OperationResult Implements IRecordReader.BeginRead
        Throw RecordCore.ReadNotSupported()
    End Function

    Public Function BeginReadRange(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal start As Long, ByVal length As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean) As OperationResult Implements IRecordReader.BeginReadRange
        Throw RecordCore.ReadNotSupported()
    End Function

    ''' <summary>
    ''' Store at a position: key hook, the row inserted, positions rebuilt, then the insert hook.
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean) Implements IRecordSet.Insert
        Dim lockTaken As Boolean
        If _trackingEnabled Then
            lockTaken = _changeTracker.TryLock()
        End If
        Try
            If _indexColumns IsNot Nothing Then
                ' Keys are added before the row is in the list, the same as in Store.
                AddRowKeys(row, row.RowId)
            End If
            _rows.Insert(index, row)
            If _indexState IsNot Nothing Then
                ' A full rebuild is needed because every row after index moves up one position.
                RebuildIndexes()
            End If
            ' Called after the rebuild, so the hook sees current positions.
            OnRowInserted(index, row, notify, validate, 1)
        Finally
            ' The lock is released in Finally. Unlike Store, an exception here propagates
            ' unwrapped.
            If _trackingEnabled Then
                _changeTracker.Unlock(lockTaken)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The row whose key columns hold keys, through the key table; defaultValue when none.
    ''' </summary>
    Public Function Lookup(ByVal keys As Object(), ByVal defaultValue As Object) As Object Implements IRecordSet.Lookup
        ' The key dictionaries give a row id, and Find turns it into a list position. Any negative
        ' position returns defaultValue.
        Dim position As Integer = Find(RecordCore.FindKey(keys, _index1, _index2, _index3))
        If position < 0 Then
            Return defaultValue
        End If
        Return _rows(position)
    End Function

    ''' <summary>
    ''' Puts the cursor back at its start.
    ''' </summary>
    Public Sub Rewind(ByRef position As GameData.Cursor) Implements IRecordSet.Rewind
        ' Assigning Nothing gives the cursor its default value.
        position = Nothing
    End Sub

    Public Function Slice(ByVal index As Integer) As ValueSequence() Implements IRecordSet.Slice
        Return RecordCore.Slice(_rows, index)
    End Function

    Public Function Slice(ByVal indexes As Integer()) As ValueSequence() Implements IRecordSet.Slice
        Return RecordCore.Slice(_rows, indexes)
    End Function

    Public Function EndEdit(ByVal cancel As Boolean, ByVal unused As Boolean) As Integer Implements IRecordSet.EndEdit
        ' The stored row is read before anything changes. Both the cancel and commit paths return
        ' its id unless a commit replaces it.
        _originalRow = _rows(_currentIndex)
        Dim newId As Integer = _originalRow.RowId
        If Not cancel Then
            ' The clone is put in place before GetCurrentKey, so overrides see the new row.
            _rows(_currentIndex) = _currentRow
            ' The default GetCurrentKey returns the clone's RowId. Overrides may derive a
            ' different id.
            newId = GetCurrentKey()
            If _currentMode = GameData.RowMode.None Then
                ' Only in mode None is the replaced row handed to DisposeReplaced and the pending
                ' flags moved into _flagMap under the clone's row id.
                RecordCore.DisposeReplaced(_currentRow, _originalRow, _trackedFields, _flagMap)
                If _pendingKeys IsNot Nothing Then
                    Flag(_currentRow.RowId, _pendingKeys)
                End If
            End If
        End If
        ' All edit state is cleared whether or not the edit was cancelled. On cancel, pending
        ' flags are dropped and the stored row is kept.
        _preferClone = False
        _currentIndex = -1
        _pendingIndex = -1
        _currentRow = Nothing
        _originalRow = Nothing
        _pendingKeys = Nothing
        If _trackingEnabled Then
            ' Releases the Exclusive access taken in BeginEdit.
            _changeTracker.Leave(GameData.AccountStatus.Exclusive)
        End If
        Return newId
    End Function

    Public Sub Unflag(ByVal key As Integer, ByVal value As Integer) Implements IRecordSet.Unflag
        ' The row's position comes from Find, so an unknown key passes -1 to RecordCore.Unflag.
        RecordCore.Unflag(_rows, Find(key), _flagMap, key, value)
    End Sub

    Public Property Label As String Implements IRecordReader.Label
        Get
            Return _label
        End Get
        Set(ByVal value As String)
            _label = value
        End Set
    End Property

#End Region

End Class
