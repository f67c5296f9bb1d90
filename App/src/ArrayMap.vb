' Keeps key–value entries in one array in insertion order and finds keys by a linear Equals scan,
' so lookups cost time in proportion to the count and Add does not check for duplicates. Two
' storage modes decide how the array changes size. A fixed mode resizes it to the exact entry
' count on each Add or removal. A preallocated mode grows it in steps of GameData.Multiplier ×
' factor² and trims it back as entries leave. When ownerValueObjects is set, values are disposed
' as they leave through RemoveAtIndex, Remove or Reset.
Partial Friend Class ArrayMap(Of TKey, TValue)
    Implements IKeyedCollection(Of TKey, TValue)


#Region " Keyed element collection "

    ''' <summary>
    ''' When True, every non-Nothing value must implement IDisposable: RemoveAtIndex and Reset
    ''' DirectCast it, which throws InvalidCastException otherwise.
    ''' </summary>
    Private _ownerValueObjects As Boolean
    ''' <summary>
    ''' Growth step counter for the preallocated mode: the nth growth adds GameData.Multiplier × n²
    ''' slots, and trimming on removal counts it back down.
    ''' </summary>
    Private _multiplicationFactor As Integer
    ''' <summary>
    ''' True: capacity may exceed _count and grows in steps; False: the array is resized to exactly
    ''' the entry count on each Add or removal.
    ''' </summary>
    Private _isPreallocated As Boolean
    Private _keyArray As GameData.KeyValueEntry(Of TKey, TValue)()
    ''' <summary>
    ''' Number of live entries; slots from _count to the end of the array are spare.
    ''' </summary>
    Private _count As Integer


    Public Function Size() As Integer
        Return _count
    End Function

    Public Function GetValue(ByVal key As TKey) As TValue
        Dim i As Integer = IndexOfKey(key)
        If i < 0 Then
            ' A missing key gives ArgumentException here, while TryGetValue returns False.
            Throw New ArgumentException()
        End If
        Return _keyArray(i).value
    End Function

    ''' <summary>
    ''' Position of the first entry with this key, or -1.
    ''' </summary>
    Private Function IndexOfKey(ByVal key As TKey) As Integer
        Dim i As Integer
        i = 0
        Do While i <= _count - 1
            ' Equals is called on the argument, so a reference-type key that is Nothing throws
            ' NullReferenceException before any comparison.
            If key.Equals(_keyArray(i).key) Then
                Return i
            End If
            i += 1
        Loop
        Return -1
    End Function

    Public Function TryGetValue(ByVal key As TKey, ByRef value As TValue) As Boolean
        Dim i As Integer = IndexOfKey(key)
        If i < 0 Then
            Return False
        End If
        value = _keyArray(i).value
        Return True
    End Function

    ''' <summary>
    ''' Replaces the value of the first entry with this key, or adds the key.
    ''' </summary>
    Public Sub SetValue(ByVal key As TKey, ByVal value As TValue)
        Dim i As Integer = IndexOfKey(key)
        If i < 0 Then
            Add(key, value)
        Else
            ' Only the first matching entry changes; a duplicate added later through Add keeps its
            ' own value.
            _keyArray(i).value = value
        End If
    End Sub

    Public Function ContainsKey(ByVal key As TKey) As Boolean Implements IKeyedCollection(Of TKey, TValue).ContainsKey
        Return IndexOfKey(key) >= 0
    End Function

    ''' <summary>
    ''' Removes the first entry with this key through RemoveAtIndex, which disposes an owned value.
    ''' </summary>
    Public Function Remove(ByVal key As TKey) As Boolean Implements IKeyedCollection(Of TKey, TValue).Remove
        Dim i As Integer = IndexOfKey(key)
        If i < 0 Then
            Return False
        End If
        RemoveAtIndex(i)
        Return True
    End Function

    ''' <summary>
    ''' Positional access in insertion order; a removal shifts every later entry down one position,
    ''' so an index taken before it moves.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As TValue
        Get
            Return _keyArray(index).value
        End Get
        Set(ByVal value As TValue)
            _keyArray(index).value = value
        End Set
    End Property

    Public Sub Add(ByVal key As TKey, ByVal value As TValue) Implements IKeyedCollection(Of TKey, TValue).Add
        Dim keyCount As Integer
        ' keyCount stays 0 when there is no array yet, so a preallocated map with no array takes
        ' the growth branch on its first Add.
        If (Not _keyArray Is Nothing) Then
            keyCount = _keyArray.Length
        End If
        If _isPreallocated = False Then
            ' Fixed mode: the array becomes exactly _count + 1 long, one reallocation per Add.
            ReDim Preserve _keyArray(_count)
        ElseIf _count >= keyCount Then
            ' Each growth raises the factor, so the steps widen quadratically: with M =
            ' GameData.Multiplier, an empty map grows to M slots, then at M entries to 5M, then at
            ' 5M to 14M.
            _multiplicationFactor += 1
            ReDim Preserve _keyArray(_count + GameData.Multiplier * _multiplicationFactor * _multiplicationFactor - 1)
        End If
        Dim keyItem As GameData.KeyValueEntry(Of TKey, TValue)
        keyItem.key = key
        keyItem.value = value
        _keyArray(_count) = keyItem
        _count += 1
    End Sub

    Public Sub RemoveAtIndex(ByVal index As Integer)
        ' An empty map rejects the removal with ArgumentException.
        If _count = 0 Then
            Throw New ArgumentException()
        End If
        ' Length before any shrinking, used below to judge how much spare room the last growth
        ' step left.
        Dim arraySize As Integer = _keyArray.Length
        ' An owned value is disposed before the shift overwrites its slot.
        If _ownerValueObjects AndAlso Not _keyArray(index).value Is Nothing Then
            DirectCast(_keyArray(index).value, IDisposable).Dispose()
        End If
        ' Removing the last entry drops the array entirely and restarts the growth steps.
        If (_count <= 1) Then
            _keyArray = Nothing
            _multiplicationFactor = 0
        Else
            ' Entries after index move down one; when index is the last live position there is
            ' nothing to move.
            If _count - 2 >= index Then
                Array.Copy(_keyArray, index + 1, _keyArray, index, _count - index - 1)
            End If
            ' The vacated last slot is reset to a default entry so it keeps no reference to the
            ' value that moved down.
            _keyArray(_count - 1) = New GameData.KeyValueEntry(Of TKey, TValue)()
            If _isPreallocated AndAlso _multiplicationFactor > 0 Then
                ' Trims once the entries left fit in what the array held before its last growth
                ' step. Example with M = GameData.Multiplier: length 5M and factor 2; when a
                ' removal leaves M entries (M ≤ 5M − 4M), the array is cut to M slots and the
                ' factor drops to 1, so the next Add grows it by 4M.
                If _count - 1 <= (arraySize - GameData.Multiplier * _multiplicationFactor * _multiplicationFactor) Then
                    ReDim Preserve _keyArray(_count - 2)
                    _multiplicationFactor -= 1
                End If
            ElseIf Not _isPreallocated OrElse ((_count - 1) Mod GameData.Multiplier = 0) Then
                ReDim Preserve _keyArray(_count - 2)
                _multiplicationFactor = 0
            End If
        End If
        _count -= 1
    End Sub

    ''' <summary>
    ''' Disposes owned values, then empties the map and puts it in preallocated mode, even if it was
    ''' built fixed.
    ''' </summary>
    Public Sub Reset() Implements IResettable.Reset
        If _ownerValueObjects Then
            Dim i As Integer

            i = 0
            Do While i <= _count - 1
                If (Not _keyArray(i).value Is Nothing) Then
                    DirectCast(_keyArray(i).value, IDisposable).Dispose()
                End If
                i += 1
            Loop
        End If
        _count = 0
        _keyArray = Nothing
        _multiplicationFactor = 0
        _isPreallocated = True
    End Sub

    ''' <summary>
    ''' Empty map in preallocated mode; the first Add creates the array.
    ''' </summary>
    Public Sub New(ByVal ownerValueObjects As Boolean)
        _isPreallocated = True
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub New(ByVal size As Integer, ByVal ownerValueObjects As Boolean)
        ' Upper bound size gives size + 1 slots; all size entries count as present, with default
        ' keys and values, in fixed mode.
        _keyArray = New GameData.KeyValueEntry(Of TKey, TValue)(size) {}
        _count = size
        _isPreallocated = False
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub New(ByVal entries() As GameData.KeyValueEntry(Of TKey, TValue), ByVal ownerValueObjects As Boolean)
        ' The caller's array becomes the storage as it is, and every element counts as an entry.
        _keyArray = entries
        _count = entries.Length
        _isPreallocated = False
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub New(ByVal entries() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer, _
                    ByVal isPreallocated As Boolean, ByVal ownerValueObjects As Boolean)
        ' For an array with spare slots: count sets how many are live, and isPreallocated chooses
        ' the resizing mode.
        _keyArray = entries
        _count = count
        _isPreallocated = isPreallocated
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim i, k As Integer
        Dim isCloneable As Boolean
        i = 0
        ' Only the first non-Nothing value decides the mode; once it is ICloneable, every later
        ' non-Nothing value is cast to ICloneable too, and one that is not throws
        ' InvalidCastException.
        Do While i <= _count - 1
            If Not _keyArray(i).value Is Nothing Then
                If Not TypeOf _keyArray(i).value Is ICloneable Then
                    Exit Do
                End If
                isCloneable = True
                Exit Do
            End If
            i += 1
        Loop
        If Not isCloneable Then
            If _keyArray Is Nothing Then
                Return New ArrayMap(Of TKey, TValue)(_keyArray, _count, _
                       _isPreallocated, _ownerValueObjects)
            End If
            ' The copied array holds the same value references, so the values themselves are
            ' shared with this map, which alone owns them.
            Return New ArrayMap(Of TKey, TValue)( _
                   DirectCast(_keyArray.Clone, GameData.KeyValueEntry(Of TKey, TValue)()), _
                   _count, _isPreallocated, False)
        End If
        ' The deep copy is trimmed to _count entries and becomes fixed-size; it owns its clones as
        ' this map owns its values.
        Dim newEntries(_count - 1) As GameData.KeyValueEntry(Of TKey, TValue)
        k = 0
        Do While k <= _count - 1
            newEntries(k).key = _keyArray(k).key
            If Not _keyArray(k).value Is Nothing Then
                ' Each non-Nothing value is replaced by its own Clone; Nothing values stay
                ' Nothing.
                newEntries(k).value = DirectCast(CType(_keyArray(k).value, ICloneable).Clone, TValue)
            End If
            k += 1
        Loop
        Return New ArrayMap(Of TKey, TValue)(newEntries, _ownerValueObjects)
    End Function

    Public ReadOnly Property GetKey(ByVal index As Integer) As TKey
        Get
            Return _keyArray(index).key
        End Get
    End Property

    ''' <summary>
    ''' The enumerable captures the current array and count; keys added afterwards are not included.
    ''' </summary>
    Public Function GetKeys() As IEnumerable(Of TKey)
        Return New KeyEnumerable(_keyArray, _count)
    End Function

    Public Function GetValues() As IEnumerable(Of TValue)
        Return New ValueEnumerable(_keyArray, _count)
    End Function

    Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of TKey, TValue)) Implements _
           System.Collections.Generic.IEnumerable(Of KeyValuePair(Of TKey, TValue)).GetEnumerator
        Return New KeyValueEnumerator(_keyArray, _count)
    End Function

    Public Function GetEnumerator1() As IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return New UntypedKeyValueEnumerator(_keyArray, _count)
    End Function

    ''' <summary>
    ''' Serves CopyTo with keys only; array needs arrayIndex + Size() slots, or the write past its
    ''' end throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub CopyKeysTo(ByVal array() As TKey, ByVal arrayIndex As Integer) _
           Implements IKeyedCollection(Of TKey, TValue).CopyTo
        Dim j As Integer = arrayIndex
        Dim i As Integer
        i = 0
        Do While i <= _count - 1
            array(j) = _keyArray(i).key
            j += 1
            i += 1
        Loop
    End Sub

    Private ReadOnly Property KeyedCount() As Integer Implements IKeyedCollection(Of TKey, TValue).Count
        Get
            Return Size()
        End Get
    End Property

    ''' <summary>
    ''' Keyed indexer: reading a missing key throws ArgumentException through GetValue, and writing
    ''' adds the key when it is absent.
    ''' </summary>
    Private Property KeyedItem(ByVal key As TKey) As TValue Implements IKeyedCollection(Of TKey, TValue).Item
        Get
            Return GetValue(key)
        End Get
        Set(ByVal value As TValue)
            SetValue(key, value)
        End Set
    End Property

    Private ReadOnly Property KeyedKeys() As IEnumerable(Of TKey) Implements IKeyedCollection(Of TKey, TValue).Keys
        Get
            Return GetKeys()
        End Get
    End Property

    Private ReadOnly Property KeyedValues() As IEnumerable(Of TValue) Implements IKeyedCollection(Of TKey, TValue).Values
        Get
            Return GetValues()
        End Get
    End Property

#End Region

End Class
