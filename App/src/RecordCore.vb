Imports RENVEDOR.Common.RENVEDORDefine

''' <summary>
''' The bodies that the record sets (SortedRowSet, IndexedRowSet) and the simple readers
''' (RowStoreBase, RecordSetBase) share. Each works on the stores the caller passes; state that a
''' routine may replace or drop is passed ByRef.
''' </summary>
Friend Module RecordCore

#Region " Fields "

    ''' <summary>
    ''' Appends a field to the catalog and maps its (Id, Size) key to the catalog index. A tracked
    ''' field (IsTracked) gets a history entry; clearTracked first clears the flag on the caller's object.
    ''' </summary>
    Friend Sub AddField(ByVal catalog As BufferList(Of ColumnDefinition), ByVal keyMap As ArrayMap(Of GameData.SizePair, Integer), _
                        ByRef tracked As BufferList(Of GameData.SkillEntry), ByVal field As ColumnDefinition, ByVal clearTracked As Boolean)
        If clearTracked AndAlso field.IsTracked Then
            field.IsTracked = False
        End If
        If field.IsTracked Then
            Dim entry As GameData.SkillEntry
            If tracked Is Nothing Then
                tracked = New BufferList(Of GameData.SkillEntry)(False)
            End If
            entry.Key = field.Id
            ' Read before the Add, so it equals the index the field receives.
            entry.Position = catalog.Count
            tracked.Add(entry)
        End If
        catalog.Add(field)
        keyMap.Add(FieldKey(field.Id, field.Size), catalog.Count - 1)
    End Sub

    Friend Function NewField(ByVal id As Short, ByVal dataType As DataTypes, ByVal subKey As Short, ByVal tracked As Boolean) As ColumnDefinition
        Dim field As New ColumnDefinition()
        field.Id = id
        field.Size = subKey
        field.DataType = dataType
        field.IsTracked = tracked
        Return field
    End Function

    Friend Function FieldKey(ByVal id As Short, ByVal subKey As Short) As GameData.SizePair
        Dim key As GameData.SizePair
        key.Key = id
        key.SubKey = subKey
        Return key
    End Function

    ''' <summary>
    ''' Catalog index of the field, or -1.
    ''' </summary>
    Friend Function FieldIndex(ByVal keyMap As ArrayMap(Of GameData.SizePair, Integer), ByVal id As Short, ByVal subKey As Short) As Integer
        Dim index As Integer
        If Not keyMap.TryGetValue(FieldKey(id, subKey), index) Then
            Return -1
        End If
        Return index
    End Function

#End Region

#Region " Search "

    ''' <summary>
    ''' Position of the first row whose column holds value, or -1.
    ''' </summary>
    Friend Function ScanMatch(ByVal rows As CloneableList(Of ValueSequence), ByVal value As Object, ByVal column As Integer) As Integer
        Return ScanMatch(rows, New Object() {value}, New Integer() {column})
    End Function

    ''' <summary>
    ''' Position of the first row whose columns hold values, or -1.
    ''' </summary>
    Friend Function ScanMatch(ByVal rows As CloneableList(Of ValueSequence), ByVal values As Object(), ByVal columns As Integer()) As Integer
        Dim i, j As Integer
        For i = 0 To rows.Count - 1
            j = 0
            Do While j < columns.Length AndAlso ValueComparer.ValuesEqual(rows(i)(columns(j)), values(j))
                j += 1
            Loop
            If j = columns.Length Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Positions of every row whose column holds value (empty when none).
    ''' </summary>
    Friend Function Rank(ByVal rows As CloneableList(Of ValueSequence), ByVal value As Object, ByVal column As Integer) As Integer()
        Dim found As New List(Of Integer)
        Dim i As Integer
        For i = 0 To rows.Count - 1
            If ValueComparer.ValuesEqual(rows(i)(column), value) Then
                found.Add(i)
            End If
        Next
        Return found.ToArray()
    End Function

    Friend Function Collect(ByVal rows As CloneableList(Of ValueSequence), ByVal value As Object, ByVal column As Integer) As ValueSequence()
        Return Slice(rows, Rank(rows, value, column))
    End Function

    Friend Function Resolve(ByVal rows As CloneableList(Of ValueSequence), ByVal value As Object, ByVal column As Integer) As Reference
        Dim found As New Reference()
        found.Position = ScanMatch(rows, value, column)
        If found.Position >= 0 Then
            found.Row = rows(found.Position)
        End If
        Return found
    End Function

    ''' <summary>
    ''' The rows at the given positions.
    ''' </summary>
    Friend Function Slice(ByVal rows As CloneableList(Of ValueSequence), ByVal indexes As Integer()) As ValueSequence()
        Dim result(indexes.Length - 1) As ValueSequence
        Dim i As Integer
        For i = 0 To indexes.Length - 1
            result(i) = rows(indexes(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' The rows from index to the end.
    ''' </summary>
    Friend Function Slice(ByVal rows As CloneableList(Of ValueSequence), ByVal index As Integer) As ValueSequence()
        Return rows.GetRange(index, rows.Count - index).ToArray()
    End Function

    ''' <summary>
    ''' No stream format is known for rows, so loading them from a stream is not supported.
    ''' </summary>
    Friend Function ReadNotSupported() As Exception
        Return New NotSupportedException()
    End Function

#End Region

#Region " Sort "

    ''' <summary>
    ''' Sorts the rows on the columns, by each field's data type, and keeps the comparer that
    ''' IndexOf searches with (a probe's Nothing in a later column counts as equal).
    ''' </summary>
    Friend Sub SetSort(ByVal rows As CloneableList(Of ValueSequence), ByVal catalog As BufferList(Of ColumnDefinition), ByVal columns As Integer(), _
                       ByRef sortColumns As Integer(), ByRef comparer As IComparer(Of ValueSequence))
        Dim types(columns.Length - 1) As DataTypes
        Dim i As Integer
        For i = 0 To columns.Length - 1
            types(i) = catalog(columns(i)).DataType
        Next
        sortColumns = columns
        rows.Sort(New MultiKeyComparer(columns, types))
        comparer = New TypedMultiKeyComparer(types, columns)
    End Sub

#End Region

#Region " Key tables "

    Private Function KeyValues(ByVal row As ValueSequence, ByVal columns As Integer()) As Object()
        Dim values(columns.Length - 1) As Object
        Dim i As Integer
        For i = 0 To columns.Length - 1
            values(i) = row(columns(i))
        Next
        Return values
    End Function

    ''' <summary>
    ''' Adds (or, with remove, drops) the row's key values in the table for the key-column count.
    ''' A duplicate key throws from Add.
    ''' </summary>
    Friend Sub SetKey(Of TKey1, TKey2, TKey3)(ByVal columns As Integer(), ByVal row As ValueSequence, ByVal rowId As Integer, ByVal remove As Boolean, _
            ByVal index1 As DisposableDictionary(Of TKey1, Integer), _
            ByVal index2 As DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer), _
            ByVal index3 As DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer))
        Dim values As Object() = KeyValues(row, columns)
        Select Case columns.Length
            Case 1
                If remove Then
                    index1.Remove(CType(values(0), TKey1))
                Else
                    index1.Add(CType(values(0), TKey1), rowId)
                End If
            Case 2
                Dim pair As GameData.DualKeyEntry(Of TKey1, TKey2) = DualKey(Of TKey1, TKey2)(values)
                If remove Then
                    index2.Remove(pair)
                Else
                    index2.Add(pair, rowId)
                End If
            Case 3
                Dim triple As GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3) = TripleKey(Of TKey1, TKey2, TKey3)(values)
                If remove Then
                    index3.Remove(triple)
                Else
                    index3.Add(triple, rowId)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The row id stored under the key values, or -1 (also when no table serves that many keys).
    ''' </summary>
    Friend Function FindKey(Of TKey1, TKey2, TKey3)(ByVal values As Object(), _
            ByVal index1 As DisposableDictionary(Of TKey1, Integer), _
            ByVal index2 As DisposableDictionary(Of GameData.DualKeyEntry(Of TKey1, TKey2), Integer), _
            ByVal index3 As DisposableDictionary(Of GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3), Integer)) As Integer
        Dim rowId As Integer = -1
        If values.Length = 1 AndAlso index1 IsNot Nothing Then
            index1.TryGetValue(CType(values(0), TKey1), rowId)
        ElseIf values.Length = 2 AndAlso index2 IsNot Nothing Then
            index2.TryGetValue(DualKey(Of TKey1, TKey2)(values), rowId)
        ElseIf values.Length = 3 AndAlso index3 IsNot Nothing Then
            index3.TryGetValue(TripleKey(Of TKey1, TKey2, TKey3)(values), rowId)
        End If
        Return rowId
    End Function

    Private Function DualKey(Of TKey1, TKey2)(ByVal values As Object()) As GameData.DualKeyEntry(Of TKey1, TKey2)
        Dim key As GameData.DualKeyEntry(Of TKey1, TKey2)
        key.Key1 = CType(values(0), TKey1)
        key.Key2 = CType(values(1), TKey2)
        Return key
    End Function

    Private Function TripleKey(Of TKey1, TKey2, TKey3)(ByVal values As Object()) As GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3)
        Dim key As GameData.TripleKeyEntry(Of TKey1, TKey2, TKey3)
        key.Key1 = CType(values(0), TKey1)
        key.Key2 = CType(values(1), TKey2)
        key.Key3 = CType(values(2), TKey3)
        Return key
    End Function

#End Region

#Region " Removal and owned values "

    ''' <summary>
    ''' Removes count rows from start. With dispose, the values the set owns (its flagged columns
    ''' and tracked fields) are disposed first; each row's flag entry is dropped either way.
    ''' </summary>
    Friend Sub RemoveRows(ByVal rows As CloneableList(Of ValueSequence), ByVal start As Integer, ByVal count As Integer, ByVal dispose As Boolean, _
                          ByRef flagMap As DisposableDictionary(Of Integer, Integer()), ByVal tracked As BufferList(Of GameData.SkillEntry))
        Dim i, j As Integer
        Dim columns As Integer() = Nothing
        For i = start To start + count - 1
            If dispose AndAlso tracked IsNot Nothing Then
                For j = 0 To tracked.Count - 1
                    DisposeValue(rows(i)(tracked(j).Position))
                Next
            End If
            If flagMap IsNot Nothing AndAlso flagMap.TryGetValue(rows(i).RowId, columns) Then
                If dispose Then
                    For j = 0 To columns.Length - 1
                        DisposeValue(rows(i)(columns(j)))
                    Next
                End If
                flagMap.Remove(rows(i).RowId)
            End If
        Next
        If flagMap IsNot Nothing AndAlso flagMap.Count = 0 Then
            flagMap = Nothing
        End If
        rows.RemoveRange(start, count)
    End Sub

    Private Sub DisposeValue(ByVal value As Object)
        Dim owned As IDisposable = TryCast(value, IDisposable)
        If owned IsNot Nothing Then
            owned.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' After an edit is committed: disposes the replaced values of tracked fields and of the row's
    ''' flagged columns, and consumes the row's flag entry (the map is dropped once empty).
    ''' </summary>
    Friend Sub DisposeReplaced(ByVal edited As ValueSequence, ByVal original As ValueSequence, ByVal tracked As BufferList(Of GameData.SkillEntry), _
                               ByRef flagMap As DisposableDictionary(Of Integer, Integer()))
        Dim oldValue As Object
        Dim i As Integer
        Dim columns As Integer()
        Dim staleValue As Object
        Dim j As Integer
        If tracked IsNot Nothing Then
            For i = 0 To tracked.Count - 1
                Dim entry As GameData.SkillEntry = tracked.Item(i)
                ' For each tracked field whose value changed, the replaced value is disposed. A
                ' non-Nothing value that is not IDisposable makes the DirectCast throw.
                If Not ValueComparer.ValuesEqual(edited.Item(entry.Position), original.Item(entry.Position)) Then
                    oldValue = original.Item(entry.Position)
                    If oldValue IsNot Nothing Then
                        DirectCast(oldValue, IDisposable).Dispose()
                    End If
                End If
            Next
        End If
        If flagMap IsNot Nothing Then
            columns = Nothing
            ' The map entry for the original row id is consumed here. Its changed column values
            ' are disposed and the entry is removed, and the map is dropped once empty.
            If flagMap.TryGetValue(original.RowId, columns) Then
                For j = 0 To columns.Length - 1
                    If Not ValueComparer.ValuesEqual(edited.Item(columns(j)), original.Item(columns(j))) Then
                        staleValue = original.Item(columns(j))
                        If staleValue IsNot Nothing Then
                            DirectCast(staleValue, IDisposable).Dispose()
                        End If
                    End If
                Next
                flagMap.Remove(original.RowId)
                If flagMap.Count = 0 Then
                    flagMap = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unflags one column of a row, disposing its current value first. A column not listed for the
    ''' row leaves the map unchanged; an empty entry and an empty map are dropped.
    ''' </summary>
    Friend Sub Unflag(ByVal rows As CloneableList(Of ValueSequence), ByVal position As Integer, ByRef flagMap As DisposableDictionary(Of Integer, Integer()), _
                      ByVal rowId As Integer, ByVal column As Integer)
        If flagMap IsNot Nothing Then
            Dim columns As Integer() = Nothing
            If flagMap.TryGetValue(rowId, columns) Then
                Dim index As Integer = ValueComparer.IndexOf(column, columns)
                If index >= 0 Then
                    Dim remaining As Integer()
                    ' The row id must resolve to a position, because -1 would index outside the
                    ' rows. The value is disposed before the column is dropped.
                    Dim value As Object = rows(position).Item(columns(index))
                    If value IsNot Nothing Then
                        DirectCast(value, IDisposable).Dispose()
                    End If
                    If columns.Length = 1 Then
                        flagMap.Remove(rowId)
                        If flagMap.Count = 0 Then
                            flagMap = Nothing
                            Return
                        End If
                    Else
                        ' The column is removed by copying around it. For example, {3, 8, 9} with
                        ' the column at position 1 becomes {3, 9}.
                        remaining = New Integer(columns.Length - 2) {}
                        If index > 0 Then
                            Array.Copy(columns, remaining, index)
                        End If
                        If columns.Length - 2 >= index Then
                            Array.Copy(columns, index + 1, remaining, index, columns.Length - index - 1)
                        End If
                        flagMap.Item(rowId) = remaining
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Module
