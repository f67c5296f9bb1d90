' Keeps an in-memory list of rows (ValueSequence) with a catalog of column definitions, and finds
' rows by position, by row id or by key values. When key columns are set, one of three key tables
' (for one, two or three columns) maps a row's key values to its id, and _indexState's KeyMap maps
' each id to a list position. Store, Insert and the removal paths keep both in step and call
' overridable hooks so a subclass can add its own bookkeeping. Edits go through paired BeginEdit
' and EndEdit calls, and flagged columns are kept per row id. Once IsLockEnabled is set, mutators
' take and release SessionCache holds, so Begin and End calls must be paired.
Imports RENVEDOR.Common.RENVEDORDefine

Partial Friend Class SortedRowSet(Of TKey1, TKey2, TKey3)
    Implements IRecordSet

    Protected _orderState As GameData.RowStatus
    Protected _isLoaded As Boolean
    Protected _clearStores As Boolean
    ''' <summary>
    ''' Guards every _lockManager call in the class; its only assignment sets it True together with
    ''' creating _lockManager, so the manager exists whenever this is True.
    ''' </summary>
    Protected _isLockingOn As Boolean
    Protected _stateFlags As Short
    Protected _rowCounter As Integer
    Protected _fields As BufferList(Of ColumnDefinition)
    ''' <summary>
    ''' Maps a (fieldId, keyId) pair to the position of its ColumnDefinition in _fields; it is
    ''' passed to RecordCore.AddField with _fields and is read by FieldByKey and FindKeyIndex.
    ''' </summary>
    Protected _keyIndex As ArrayMap(Of GameData.SizePair, Integer)
    Protected _trackedFields As BufferList(Of GameData.SkillEntry)
    Protected _rows As CloneableList(Of ValueSequence)
    Protected _sortMode As GameData.SortOrder
    Protected _filterColumns As Integer()
    ''' <summary>
    ''' Key tables from key values to row id; SetKeyColumns creates the one matching the number of
    ''' key columns, and RecordCore.SetKey and FindKey are always given all three.
    ''' </summary>
    Protected _singleIndex As DisposableDictionary(Of TKey1, Integer)
    Protected _pairIndex As DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer)
    Protected _tripleIndex As DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer)
    Protected _sortColumns As Integer()
    Protected _comparer As IComparer(Of ValueSequence)
    Protected _indexState As IndexState
    Protected _isEditing As Boolean
    ''' <summary>
    ''' -1 means no row is being edited; BeginEdit sets it, EndEdit puts it back to -1, and Flag
    ''' compares it with Find(rowId) to decide whether to queue a column.
    ''' </summary>
    Protected _editIndex As Integer = -1
    Protected _editSnapshotIndex As Integer = -1
    Protected _editRow As ValueSequence
    Protected _originalRow As ValueSequence
    Protected _editMode As GameData.RowMode
    Protected _editRowsByKey As DisposableDictionary(Of Integer, ValueSequence)
    Protected _hasPendingIndex As Boolean
    Protected _pendingIndex As DisposableDictionary(Of Integer, Boolean)
    Protected _suspendCount As Integer
    Protected _cascadeDelete As Boolean
    Protected _cascadeUpdate As Boolean
    ''' <summary>
    ''' Row id to the column numbers flagged for it; created on the first Flag and set to Nothing by
    ''' ClearRows, Reset and ReleaseOwnership.
    ''' </summary>
    Protected _flaggedColumns As DisposableDictionary(Of Integer, Integer())
    Protected _snapshotCount As Integer
    Protected _lockManager As SessionCache
    Private _isLockEnabled As Boolean
    Protected _queuedFlags As Integer()
    Private _isDisposed As Boolean = False
    Private _label As String

    ''' <summary>
    ''' Backed by _stateFlags, which Reset sets back to 0.
    ''' </summary>
    Public Property Scale As Short Implements IRecordSet.Scale
        Get
            Return _stateFlags
        End Get
        Set(ByVal value As Short)
            _stateFlags = value
        End Set
    End Property

    Public ReadOnly Property FieldAt(ByVal index As Integer) As ColumnDefinition Implements IRecordReader.FieldAt
        Get
            Return _fields.Item(index)
        End Get
    End Property

    Public ReadOnly Property FieldByKey(ByVal fieldId As Short, ByVal keyId As Short) As ColumnDefinition Implements IRecordReader.FieldByKey
        Get
            ' Unlike FindKeyIndex, this does not test for an absent pair first, so it suits pairs
            ' known to be in the catalog; the result is whatever _keyIndex.GetValue gives.
            Dim key As GameData.SizePair
            key.Key = fieldId
            key.SubKey = keyId
            Return _fields.Item(_keyIndex.GetValue(key))
        End Get
    End Property

    Public ReadOnly Property FindKeyIndex(ByVal fieldId As Short, ByVal keyId As Short) As Integer Implements IRecordReader.FindKeyIndex
        Get
            ' Returns the field's position in _fields, or -1 when the (fieldId, keyId) pair was
            ' never added.
            Dim index As Integer
            Dim key As GameData.SizePair
            key.Key = fieldId
            key.SubKey = keyId
            If Not _keyIndex.TryGetValue(key, index) Then
                Return -1
            End If
            Return index
        End Get
    End Property

    Public ReadOnly Property FieldCount As Integer Implements IRecordReader.FieldCount
        Get
            Return _fields.Count
        End Get
    End Property

    Public Overridable ReadOnly Property Length As Integer Implements IRecordReader.Length
        Get
            Return _rows.Count
        End Get
    End Property

    Public Overridable ReadOnly Property GetRow(ByVal index As Integer) As ValueSequence Implements IRecordReader.GetRow
        Get
            Return _rows(index)
        End Get
    End Property

    Public ReadOnly Property SortColumns As Integer() Implements IRecordReader.SortColumns
        Get
            Return _sortColumns
        End Get
    End Property

    Public Property SortMode As GameData.SortOrder Implements IRecordSet.SortMode
        Get
            Return _sortMode
        End Get
        Set(ByVal value As GameData.SortOrder)
            _sortMode = value
        End Set
    End Property

    Public ReadOnly Property KeyColumns As Integer() Implements IRecordSet.KeyColumns
        Get
            Return _filterColumns
        End Get
    End Property

    ''' <summary>
    ''' Only this constructor creates the stores and sets _clearStores; key tables, the lock manager
    ''' and the flag map are created later on demand.
    ''' </summary>
    Public Sub New()
        _clearStores = True
        _fields = New BufferList(Of ColumnDefinition)(False)
        _keyIndex = New ArrayMap(Of GameData.SizePair, Integer)(False)
        _rows = New CloneableList(Of ValueSequence)(False)
        _indexState = New IndexState()
    End Sub

    ''' <summary>
    ''' Leaves every store Nothing, so until a subclass assigns them, members such as FieldCount and
    ''' Store would hit Nothing.
    ''' </summary>
    Public Sub New(ByVal skipInit As Boolean)
    End Sub

    Public Sub SetKeyColumns(ByVal column As Integer) Implements IRecordSet.SetKeyColumns
        SetKeyColumns(New Integer() {column})
    End Sub

    ''' <summary>
    ''' Only a column set that differs from the current one replaces _filterColumns and creates a
    ''' fresh key table for its length; a length outside 1 to 3 creates no table. Passing the same
    ''' set again keeps the existing table and its entries, and _indexState is recreated only if it
    ''' was Nothing.
    ''' </summary>
    Public Sub SetKeyColumns(ByVal columns As Integer()) Implements IRecordSet.SetKeyColumns
        If _filterColumns Is Nothing OrElse Not ValueComparer.ArraysEqual(_filterColumns, columns) Then
            _filterColumns = columns
            If columns.Length = 1 Then
                _singleIndex = New DisposableDictionary(Of TKey1, Integer)(False)
            ElseIf columns.Length = 2 Then
                _pairIndex = New DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer)(False)
            ElseIf columns.Length = 3 Then
                _tripleIndex = New DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer)(False)
            End If
            If _indexState Is Nothing Then
                _indexState = New IndexState()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-column form of ApplySort; both IndexOf overloads rely on the _sortColumns and
    ''' _comparer it leaves in place.
    ''' </summary>
    Public Sub SortBy(ByVal column As Integer) Implements IRecordReader.SortBy
        ApplySort(New Integer() {column})
    End Sub

    Public Sub AddField(ByVal value As ColumnDefinition, ByVal resetTracking As Boolean) Implements IRecordReader.AddField
        ' Clearing the flag first means the value is stored and keyed but gets no tracked-field entry.
        RecordCore.AddField(_fields, _keyIndex, _trackedFields, value, resetTracking)
    End Sub

    Public Sub AddField(ByVal fieldId As Short, ByVal dataType As DataTypes, ByVal keyId As Short, ByVal tracked As Boolean) Implements IRecordReader.AddField
        ' Builds the definition with RecordCore.NewField and adds it with resetTracking False.
        RecordCore.AddField(_fields, _keyIndex, _trackedFields, RecordCore.NewField(fieldId, dataType, keyId, tracked), False)
    End Sub

    ''' <summary>
    ''' Appends the row at the end; the key tables and the KeyMap entry are written before the row
    ''' is added, and OnRowStored runs last with the computed position.
    ''' </summary>
    Public Sub Store(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal replace As Boolean) Implements IRecordReader.Store
        Dim lockTaken As Boolean
        If _isLockingOn Then
            lockTaken = _lockManager.TryLock()
        End If
        Dim position, rowId As Integer
        Try
            position = _rows.Count
            ' The row id is read before the hook runs, so the KeyMap entry uses the id the row had
            ' on entry.
            rowId = row.RowId
            If _filterColumns IsNot Nothing Then
                AddRowKeys(row, rowId)
            End If
            If _indexState IsNot Nothing Then
                With _indexState
                    ' The stored position is the list count before the add, less
                    ' _indexState.Entries.Count plus RemovedKeys.Count; for example 10 rows, 2
                    ' entries and 1 removed key give 10 - 2 + 1 = 9.
                    position -= .Entries.Count
                    position += .RemovedKeys.Count
                    .KeyMap.Add(rowId, position)
                End With
            End If
            _rows.Add(row)
            If _indexState IsNot Nothing Then
                OnRowStored(row, notify, validate, position, replace)
            End If
        Catch ex As Exception
            ' Any failure releases the hold and is rethrown as a new Exception with the same
            ' message and the original as inner exception, so callers see the wrapper type.
            If _isLockingOn Then
                _lockManager.Unlock(lockTaken)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
        ' The success path releases the hold here, after the Try, so the hold is released once on
        ' either path.
        If _isLockingOn Then
            _lockManager.Unlock(lockTaken)
        End If
    End Sub

    ''' <summary>
    ''' Empty hook for subclasses; Store calls it only when _indexState exists, after the row is
    ''' already in _rows.
    ''' </summary>
    Protected Overridable Sub OnRowStored(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal position As Integer, ByVal replace As Boolean)
    End Sub

    ''' <summary>
    ''' Default keeps the id unchanged; AddRowKeys always passes False for the flag, and an override
    ''' may return another id for the key entry to point at.
    ''' </summary>
    Protected Overridable Function GetKeyedRowId(ByVal row As ValueSequence, ByVal rowId As Integer, ByVal flag As Boolean) As Integer
        Return rowId
    End Function

    Public Function IndexOf(ByVal row As ValueSequence) As Integer Implements IRecordSet.IndexOf
        ' Binary search with _comparer, so _rows must be sorted by it. A found row gives the
        ' negative value -index-1 and a missing one gives the insertion point: BinarySearch
        ' returning 3 gives -4, and returning -3 (insertion point 2) gives Not -3 = 2.
        Dim index As Integer = _rows.BinarySearch(row, _comparer)
        If index >= 0 Then
            Return -index - 1
        End If
        Return Not index
    End Function

    Public Function IndexOf(ByVal value As Object) As Integer Implements IRecordSet.IndexOf
        Dim index As Integer
        ' The probe is an empty row sized to the field count with only the first sort column set,
        ' so _sortColumns must come from a prior SortBy; Reset leaves it Nothing.
        Dim probe As New ValueSequence(0, _fields.Count)
        probe.Item(_sortColumns(0)) = value
        index = _rows.BinarySearch(probe, _comparer)
        If index >= 0 Then
            Return -index - 1
        End If
        Return Not index
    End Function

    ''' <summary>
    ''' Hook called by Insert after positions are rebuilt, always with count 1.
    ''' </summary>
    Protected Overridable Sub OnRowInserted(ByVal position As Integer, ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal count As Integer)
    End Sub

    Public Function Search(ByVal value As Object, ByVal column As Integer) As ValueSequence Implements IRecordReader.Search
        ' A Nothing value returns Nothing without calling Match; otherwise a negative Match result
        ' also gives Nothing.
        If value Is Nothing Then
            Return Nothing
        End If
        Dim index As Integer = Match(value, column, False)
        If index < 0 Then
            Return Nothing
        End If
        Return _rows(index)
    End Function

    Public Function FindRow(ByVal values As Object(), ByVal columns As Integer()) As ValueSequence
        ' Multi-column counterpart of Search: a negative Match result becomes Nothing.
        Dim index As Integer = Match(values, columns)
        If index < 0 Then
            Return Nothing
        End If
        Return _rows(index)
    End Function

    Protected Overridable Sub OnRowRemoving(ByVal position As Integer, ByVal row As ValueSequence)
    End Sub

    Protected Overridable Sub OnReset()
    End Sub

    Public Sub RemoveAt(ByVal index As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveAt
        ' RemoveAt and RemoveRange both go through RemoveRows with clearing False, so positions
        ' are rebuilt after the removal.
        RemoveRows(index, 1, False, dispose)
    End Sub

    Public Sub RemoveRange(ByVal start As Integer, ByVal count As Integer, ByVal dispose As Boolean) Implements IRecordReader.RemoveRange
        RemoveRows(start, count, False, dispose)
    End Sub

    ''' <summary>
    ''' Drops every row with its key entries, drops the flag map and empties the key tables, but
    ''' unlike Reset keeps key columns, sort columns, the field catalog and the label.
    ''' </summary>
    Public Overridable Sub ClearRows() Implements IRecordReader.ClearRows
        Dim lockTaken As Boolean
        If _isLockingOn Then
            lockTaken = _lockManager.TryLock()
        End If
        Try
            ' OnClearing runs before any row is removed, so an override still sees the full set.
            OnClearing()
            RemoveRows(0, _rows.Count, True, True)
            _rowCounter = 0
            If _flaggedColumns IsNot Nothing Then
                _flaggedColumns.Reset()
                _flaggedColumns = Nothing
            End If
            If _singleIndex IsNot Nothing Then
                _singleIndex.Reset()
            End If
            If _pairIndex IsNot Nothing Then
                _pairIndex.Reset()
            End If
            If _tripleIndex IsNot Nothing Then
                _tripleIndex.Reset()
            End If
        Catch ex As Exception
            If _isLockingOn Then
                _lockManager.Unlock(lockTaken)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
        If _isLockingOn Then
            _lockManager.Unlock(lockTaken)
        End If
    End Sub

    Protected Overridable Sub OnClearing()
    End Sub

    ''' <summary>
    ''' Removes all rows and returns sort, flag and state values to empty. With clearAll False the
    ''' key column set and the key and pending tables survive, emptied, so new rows are keyed
    ''' without calling SetKeyColumns again; with True they become Nothing.
    ''' </summary>
    Public Overridable Sub Reset(ByVal clearAll As Boolean) Implements IRecordReader.Reset
        Dim lockTaken As Boolean
        If _isLockingOn Then
            lockTaken = _lockManager.TryLock()
        End If
        Try
            ' OnResetting, like OnClearing, sees the rows before they are removed.
            OnResetting()
            RemoveRows(0, _rows.Count, True, True)
            _stateFlags = 0
            _rowCounter = 0
            _orderState = GameData.RowStatus.None
            _sortMode = GameData.SortOrder.None
            If clearAll Then
                _filterColumns = Nothing
            End If
            _sortColumns = Nothing
            _comparer = Nothing
            If _flaggedColumns IsNot Nothing Then
                _flaggedColumns.Reset()
                _flaggedColumns = Nothing
            End If
            If _pendingIndex IsNot Nothing Then
                _pendingIndex.Reset()
                If clearAll Then
                    _pendingIndex = Nothing
                End If
            End If
            _hasPendingIndex = False
            If _singleIndex IsNot Nothing Then
                _singleIndex.Reset()
                If clearAll Then
                    _singleIndex = Nothing
                End If
            End If
            If _pairIndex IsNot Nothing Then
                _pairIndex.Reset()
                If clearAll Then
                    _pairIndex = Nothing
                End If
            End If
            If _tripleIndex IsNot Nothing Then
                _tripleIndex.Reset()
                If clearAll Then
                    _tripleIndex = Nothing
                End If
            End If
            ' _clearStores is set only by the parameterless constructor. An instance built with
            ' New(skipInit) keeps its field catalog across Reset.
            If _clearStores Then
                _snapshotCount = 0
                _fields.Reset()
                _keyIndex.Reset()
                If _trackedFields IsNot Nothing Then
                    _trackedFields.Reset()
                    _trackedFields = Nothing
                End If
            End If
            ' The label is cleared on every Reset, including the one DisposeCore runs.
            _label = Nothing
        Catch ex As Exception
            If _isLockingOn Then
                _lockManager.Unlock(lockTaken)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
        If _isLockingOn Then
            _lockManager.Unlock(lockTaken)
        End If
    End Sub

    Protected Overridable Sub OnResetting()
    End Sub

    Public Sub Rewind() Implements IRecordSet.Rewind
        Rewind(Nothing)
    End Sub

    Public ReadOnly Property Rows As ValueSequence() Implements IRecordReader.Rows
        Get
            Return _rows.ToArray()
        End Get
    End Property

    Public Function BeginEdit(ByVal index As Integer, ByVal editing As Boolean) As ValueSequence Implements IRecordSet.BeginEdit
        If _isLockingOn Then
            ' The Exclusive hold taken here is ended only in EndEdit, so every BeginEdit must be
            ' followed by an EndEdit call.
            _lockManager.Enter(GameData.AccountStatus.Exclusive)
        End If
        _isEditing = editing
        ' With _editMode None the index goes through the overridable SetEditIndex; any other mode
        ' stores it directly, so an override of SetEditIndex is not consulted.
        If _editMode = GameData.RowMode.None Then
            SetEditIndex(index)
        Else
            _editIndex = index
        End If
        ' Edits go to a clone, and the stored row is unchanged until EndEdit commits it.
        _editRow = DirectCast(_rows(_editIndex).Clone(), ValueSequence)
        Return _editRow
    End Function

    Protected Overridable Sub SetEditIndex(ByVal index As Integer)
        _editIndex = index
    End Sub

    Public Function EndEdit(ByVal cancel As Boolean, ByVal unused As Boolean) As Integer Implements IRecordSet.EndEdit
        ' Must follow BeginEdit, since it reads _rows(_editIndex) and _editIndex is -1 otherwise.
        ' Commit puts the edited clone in place of the stored row; cancel leaves the stored row
        ' and drops the clone.
        _originalRow = _rows(_editIndex)
        Dim originalId As Integer = _originalRow.RowId
        Dim newId As Integer = originalId
        If Not cancel Then
            _rows(_editIndex) = _editRow
            ' GetEditedKey by default returns the clone's RowId; the method's result is that id
            ' after a commit and the stored row's id after a cancel.
            newId = GetEditedKey()
            If _editMode = GameData.RowMode.None Then
                ' With _editMode None the replaced original goes to RecordCore.DisposeReplaced
                ' together with the tracked fields and the flag map.
                RecordCore.DisposeReplaced(_editRow, _originalRow, _trackedFields, _flaggedColumns)
                ' Columns queued by Flag while this row was being edited are now recorded under
                ' the edited row's id.
                If _queuedFlags IsNot Nothing Then
                    Flag(_editRow.RowId, _queuedFlags)
                End If
            End If
        End If
        ' All edit state is cleared whether or not the edit was cancelled, so columns queued
        ' during a cancelled edit are discarded.
        _isEditing = False
        _editIndex = -1
        _editSnapshotIndex = -1
        _editRow = Nothing
        _originalRow = Nothing
        _queuedFlags = Nothing
        If _isLockingOn Then
            _lockManager.Leave(GameData.AccountStatus.Exclusive)
        End If
        If originalId <> newId Then
            Return newId
        End If
        Return originalId
    End Function

    Protected Overridable Function GetEditedKey() As Integer
        Return _editRow.RowId
    End Function

    Public Property Capacity As Integer Implements IRecordSet.Capacity
        Get
            Return _suspendCount
        End Get
        Set(ByVal value As Integer)
            _suspendCount = value
        End Set
    End Property

    Public Sub BeginIndexing() Implements IRecordSet.BeginIndexing
        If _isLockingOn Then
            ' This Update hold is ended in EndIndexing.
            _lockManager.Enter(GameData.AccountStatus.Update)
        End If
        ' _hasPendingIndex is raised only when an index state exists; EndIndexing lowers it and
        ' drops _pendingIndex.
        If _indexState IsNot Nothing Then
            _hasPendingIndex = True
        End If
    End Sub

    Protected Sub RebuildIndex()
        Dim i As Integer
        ' Resets the index state and maps each row's id to its current list position, so Find
        ' follows list order again; rows with ids 7, 3, 9 give 7→0, 3→1, 9→2. Callers check
        ' _indexState first, since the With block needs it.
        With _indexState
            .Reset()
            For i = 0 To _rows.Count - 1
                .KeyMap.Item(_rows(i).RowId) = i
            Next
            OnIndexRebuilt()
        End With
    End Sub

    ''' <summary>
    ''' Hook run after each rebuild, when KeyMap already holds every row's position.
    ''' </summary>
    Protected Overridable Sub OnIndexRebuilt()
    End Sub

    Public Sub EndIndexing() Implements IRecordSet.EndIndexing
        ' Clears the pending map and flag even when BeginIndexing did not raise them.
        If _pendingIndex IsNot Nothing Then
            _pendingIndex.Reset()
            _pendingIndex = Nothing
        End If
        _hasPendingIndex = False
        If _isLockingOn Then
            _lockManager.Leave(GameData.AccountStatus.Update)
        End If
    End Sub

    Public Sub Configure(ByVal cascadeDelete As Boolean, ByVal cascadeUpdate As Boolean) Implements IRecordSet.Configure
        _cascadeDelete = cascadeDelete
        _cascadeUpdate = cascadeUpdate
    End Sub

    Public ReadOnly Property FlaggedColumns(ByVal withLock As Boolean) As DisposableDictionary(Of Integer, Integer()) Implements IRecordSet.FlaggedColumns
        Get
            ' Without withLock, or with locking off, the live map is returned and may be Nothing.
            ' Otherwise a clone is taken under a Shared hold, or Nothing when no flag exists.
            If Not withLock OrElse Not _isLockingOn Then
                Return _flaggedColumns
            End If
            Dim copy As DisposableDictionary(Of Integer, Integer()) = Nothing
            _lockManager.BeginAccess(GameData.AccountStatus.[Shared])
            If _flaggedColumns IsNot Nothing Then
                copy = DirectCast(_flaggedColumns.Clone(), DisposableDictionary(Of Integer, Integer()))
            End If
            _lockManager.EndAccess(GameData.AccountStatus.[Shared])
            Return copy
        End Get
    End Property

    Protected Overridable Sub DisposeCore(ByVal disposing As Boolean)
        If Not _isDisposed Then
            ' Reset runs first because it needs the stores and the lock manager still in place.
            ' The _isDisposed flag makes any later call skip cleanup.
            Reset(True)
            _fields = Nothing
            _keyIndex = Nothing
            _trackedFields = Nothing
            _rows = Nothing
            _indexState = Nothing
            ' The lock manager is reset only here, after Reset(True) has released the hold it
            ' took.
            If _lockManager IsNot Nothing Then
                _lockManager.Reset()
                _lockManager = Nothing
            End If
        End If
        _isDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeCore(True)
        ' GC.SuppressFinalize tells the runtime no finalizer run is needed after explicit
        ' disposal.
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub MarkFieldCount() Implements IRecordSet.MarkFieldCount
        ' Reset puts _snapshotCount back to 0 only when _clearStores is True.
        _snapshotCount = _fields.Count
    End Sub

    Public Sub BeginSharedAccess() Implements IRecordSet.BeginSharedAccess
        ' BeginSharedAccess and EndSharedAccess must be called in pairs. They do nothing when
        ' locking is off.
        If _isLockingOn Then
            _lockManager.BeginAccess(GameData.AccountStatus.[Shared])
        End If
    End Sub

    Public Sub EndSharedAccess() Implements IRecordSet.EndSharedAccess
        If _isLockingOn Then
            _lockManager.EndAccess(GameData.AccountStatus.[Shared])
        End If
    End Sub

    Public Property IsLockEnabled As Boolean Implements IRecordSet.IsLockEnabled
        Get
            Return _isLockEnabled
        End Get
        Set(ByVal value As Boolean)
            _isLockEnabled = value
            ' Setting the flag to True turns locking on and creates the lock manager once.
            ' Setting it to False clears only the flag, and locking stays on.
            If value AndAlso Not _isLockingOn Then
                _isLockingOn = True
                _lockManager = New SessionCache()
            End If
        End Set
    End Property

    Public Sub Flag(ByVal rowId As Integer, ByVal columns As Integer()) Implements IRecordSet.Flag
        ' An id not yet in the map gets the given array as its entry. For a known id each column
        ' not already present is appended one slot at a time; current {2, 5} with columns {5, 7,
        ' 7} becomes {2, 5, 7}, since the second 7 is then found. Unlike the single-column
        ' overload this never queues, which lets EndEdit call it.
        If _flaggedColumns Is Nothing Then
            _flaggedColumns = New DisposableDictionary(Of Integer, Integer())(False)
        End If
        Dim changed As Boolean
        If Not _flaggedColumns.ContainsKey(rowId) Then
            _flaggedColumns.Add(rowId, columns)
        Else
            Dim current As Integer() = _flaggedColumns.Item(rowId)
            Dim i As Integer
            For i = 0 To columns.Length - 1
                If Not ValueComparer.Contains(columns(i), current) Then
                    changed = True
                    ReDim Preserve current(current.Length)
                    current(current.Length - 1) = columns(i)
                End If
            Next
            ' ReDim Preserve makes a new array, so the grown array has to be written back to the
            ' map.
            If changed Then
                _flaggedColumns.Item(rowId) = current
            End If
        End If
    End Sub

    Public Sub Unflag(ByVal rowId As Integer, ByVal column As Integer) Implements IRecordSet.Unflag
        ' Passes the row's current position from Find, -1 when the id is unknown, together with
        ' the id and column to RecordCore.Unflag.
        RecordCore.Unflag(_rows, Find(rowId), _flaggedColumns, rowId, column)
    End Sub

    Public Sub Flag(ByVal rowId As Integer, ByVal column As Integer) Implements IRecordSet.Flag
        Dim current As Integer()
        ' While this row is being edited, columns are queued in _queuedFlags and not in the
        ' map. EndEdit moves them under the edited row's id.
        If _editRow IsNot Nothing AndAlso _editIndex = Find(rowId) Then
            If _queuedFlags Is Nothing Then
                _queuedFlags = New Integer() {column}
                Return
            End If
            ' A column already queued is not added twice.
            If Not ValueComparer.Contains(column, _queuedFlags) Then
                ReDim Preserve _queuedFlags(_queuedFlags.Length)
                _queuedFlags(_queuedFlags.Length - 1) = column
            End If
            Return
        End If
        If _flaggedColumns Is Nothing Then
            _flaggedColumns = New DisposableDictionary(Of Integer, Integer())(False)
        End If
        ' Same append rule as the array overload, one column at a time: {4} plus 4 stays {4}, plus
        ' 6 becomes {4, 6}.
        If Not _flaggedColumns.ContainsKey(rowId) Then
            _flaggedColumns.Add(rowId, New Integer() {column})
        Else
            current = _flaggedColumns.Item(rowId)
            If Not ValueComparer.Contains(column, current) Then
                ReDim Preserve current(current.Length)
                current(current.Length - 1) = column
                _flaggedColumns.Item(rowId) = current
            End If
        End If
    End Sub

    Public Sub ReleaseOwnership() Implements IRecordSet.ReleaseOwnership
        ' The map and tracked-field list are dropped without disposing any stored values.
        If _flaggedColumns IsNot Nothing Then
            _flaggedColumns.Reset()
            _flaggedColumns = Nothing
        End If
        If _trackedFields IsNot Nothing Then
            _trackedFields.Reset()
            _trackedFields = Nothing
        End If
    End Sub

    Public Function Find(ByVal rowId As Integer) As Integer Implements IRecordSet.Find
        ' Looks up the id's stored position in KeyMap and returns -1 when absent; otherwise the
        ' result is what IndexState.Resolve gives for that position and id. It needs _indexState,
        ' which the skipInit constructor leaves Nothing.
        Dim position As Integer
        With _indexState
            If Not .KeyMap.TryGetValue(rowId, position) Then
                Return -1
            End If
            Return .Resolve(position, rowId)
        End With
    End Function

    Public ReadOnly Property StoredRow As ValueSequence Implements IRecordSet.StoredRow
        Get
            ' StoredRow and EditedRow are meaningful only between BeginEdit and EndEdit. StoredRow is
            ' the stored row and EditedRow is the edited clone.
            Return _rows(_editIndex)
        End Get
    End Property

    Public ReadOnly Property EditedRow As ValueSequence Implements IRecordSet.EditedRow
        Get
            Return _editRow
        End Get
    End Property

    ''' <summary>
    ''' Sorts the rows on the columns and rebuilds the row positions.
    ''' </summary>
    Private Sub ApplySort(ByVal columns As Integer())
        ' RecordCore.SetSort receives the rows, fields, new columns and the current sort columns
        ' and comparer; the rebuild follows because sorting moves rows, and KeyMap positions would
        ' otherwise point at the wrong rows.
        RecordCore.SetSort(_rows, _fields, columns, _sortColumns, _comparer)
        If _indexState IsNot Nothing Then
            RebuildIndex()
        End If
    End Sub

    ''' <summary>
    ''' Adds the row's key values, mapped to its id (which an override of GetKeyedRowId may change).
    ''' </summary>
    Private Sub AddRowKeys(ByVal row As ValueSequence, ByVal rowId As Integer)
        ' The False argument to SetKey adds entries, while RemoveRows passes True to take them
        ' out.
        RecordCore.SetKey(_filterColumns, row, GetKeyedRowId(row, rowId, False), False, _singleIndex, _pairIndex, _tripleIndex)
    End Sub

    ''' <summary>
    ''' Removes count rows from start, with their key entries and flags; positions are rebuilt, or
    ''' reset when clearing.
    ''' </summary>
    Private Sub RemoveRows(ByVal start As Integer, ByVal count As Integer, ByVal clearing As Boolean, ByVal dispose As Boolean)
        Dim i As Integer
        For i = start To start + count - 1
            ' Key entries are removed while the rows are still in _rows, since SetKey reads the
            ' key values from each row.
            If _filterColumns IsNot Nothing Then
                RecordCore.SetKey(_filterColumns, _rows(i), _rows(i).RowId, True, _singleIndex, _pairIndex, _tripleIndex)
            End If
            ' OnRowRemoving sees each row at its current position before it leaves the list.
            OnRowRemoving(i, _rows(i))
        Next
        ' RecordCore.RemoveRows takes the flag map and tracked fields along with the dispose
        ' choice.
        RecordCore.RemoveRows(_rows, start, count, dispose, _flaggedColumns, _trackedFields)
        If _indexState IsNot Nothing Then
            ' When clearing, every row is gone, so the index state is simply reset instead of
            ' rebuilt.
            If clearing Then
                _indexState.Reset()
            Else
                RebuildIndex()
            End If
        End If
    End Sub

    Public Function Match(ByVal value As Object, ByVal column As Integer, ByVal exact As Boolean) As Integer Implements IRecordReader.Match
        Return RecordCore.ScanMatch(_rows, value, column)
    End Function

    Public Function Match(ByVal values As Object(), ByVal columns As Integer()) As Integer Implements IRecordReader.Match
        Return RecordCore.ScanMatch(_rows, values, columns)
    End Function

    Public Function Collect(ByVal value As Object, ByVal column As Integer) As ValueSequence() Implements IRecordReader.Collect
        ' Collect, Rank and Resolve delegate to RecordCore with the row list and use neither the
        ' key tables nor KeyMap.
        Return RecordCore.Collect(_rows, value, column)
    End Function

    Public Function Rank(ByVal value As Object, ByVal column As Integer) As Integer() Implements IRecordReader.Rank
        Return RecordCore.Rank(_rows, value, column)
    End Function

    Public Function Resolve(ByVal value As Object, ByVal column As Integer) As Reference Implements IRecordReader.Resolve
        Return RecordCore.Resolve(_rows, value, column)
    End Function

    Public Function Read(ByVal index As Integer) As ValueSequence Implements IRecordReader.Read
        ' Goes through GetRow, so a subclass override of GetRow also changes Read.
        Return GetRow(index)
    End Function

    Public Sub ReadBatch(ByVal indexes As Integer(), ByVal flags As Boolean(), ByVal start As Integer, ByVal count As Integer) Implements IRecordReader.ReadBatch
        ' ReadBatch, BeginRead and BeginReadRange are not supported here: each throws the
        ' exception built by RecordCore.ReadNotSupported.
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
        If _isLockingOn Then
            lockTaken = _lockManager.TryLock()
        End If
        Try
            If _filterColumns IsNot Nothing Then
                ' Key entries use the row's own RowId through AddRowKeys, where an override of
                ' GetKeyedRowId may replace it.
                AddRowKeys(row, row.RowId)
            End If
            _rows.Insert(index, row)
            If _indexState IsNot Nothing Then
                ' Every later row shifts by one, so all positions are rebuilt instead of adding
                ' one KeyMap entry as Store does.
                RebuildIndex()
            End If
            OnRowInserted(index, row, notify, validate, 1)
        Finally
            ' Unlike Store, an exception passes through unwrapped; Finally releases the hold on
            ' both paths.
            If _isLockingOn Then
                _lockManager.Unlock(lockTaken)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The row whose key columns hold keys, through the key table; defaultValue when none.
    ''' </summary>
    Public Function Lookup(ByVal keys As Object(), ByVal defaultValue As Object) As Object Implements IRecordSet.Lookup
        Dim position As Integer = Find(RecordCore.FindKey(keys, _singleIndex, _pairIndex, _tripleIndex))
        ' A negative position from Find returns defaultValue.
        If position < 0 Then
            Return defaultValue
        End If
        Return _rows(position)
    End Function

    ''' <summary>
    ''' Puts the cursor back at its start.
    ''' </summary>
    Public Sub Rewind(ByRef position As GameData.Cursor) Implements IRecordSet.Rewind
        position = Nothing
    End Sub

    Public Function Slice(ByVal index As Integer) As ValueSequence() Implements IRecordSet.Slice
        Return RecordCore.Slice(_rows, index)
    End Function

    Public Function Slice(ByVal indexes As Integer()) As ValueSequence() Implements IRecordSet.Slice
        Return RecordCore.Slice(_rows, indexes)
    End Function


    ''' <summary>
    ''' Free text for callers; Reset sets it to Nothing.
    ''' </summary>
    Public Property Label As String Implements IRecordReader.Label
        Get
            Return _label
        End Get
        Set(ByVal value As String)
            _label = value
        End Set
    End Property

End Class
