''' <summary>
''' A key/value store over an array of KeyValueSlot items that keeps entries in insertion order and
''' finds keys by linear search. Append grows the array and RemoveAtIndex shrinks it as
''' ManagedArrayList does, without the block-size mode. Each private sequence and enumerator class
''' captures the array reference and count when it is created. An enumeration already under way
''' therefore misses an Append that reallocates the array. It does see writes into the same array,
''' such as ValueAt assignments or the shifting a removal does before any resize.
''' </summary>
Friend Class OrderedArrayDictionary(Of TKey, TValue)
    Implements IKeyedStore(Of TKey, TValue)

    ''' <summary>
    ''' When set, removal and clearing dispose non-Nothing values, which then must implement
    ''' IDisposable.
    ''' </summary>
    Private _disposeValues As Boolean
    ''' <summary>
    ''' Quadratic growth steps taken. Growth and shrink sizes are the growth step times this level
    ''' squared.
    ''' </summary>
    Private _growthLevel As Integer
    ''' <summary>
    ''' False keeps the array exactly as long as its entries: each Append adds one slot and each
    ''' removal drops one.
    ''' </summary>
    Private _growable As Boolean = True
    Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
    Private _count As Integer

    Public ReadOnly Property EntryCount() As Integer Implements IKeyedStore(Of TKey, TValue).Count
        Get
            Return _count
        End Get
    End Property

    ''' <summary>
    ''' Scans from the first entry and returns the first key that Equals the one given, so with
    ''' duplicate keys the earlier entry wins. A missing key throws ArgumentException. key must not
    ''' be Nothing, because Equals is called on it.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal key As TKey) As TValue Implements IKeyedStore(Of TKey, TValue).Item
        Get
            Dim idx As Integer
            For idx = 0 To _count - 1
                With _entries(idx)
                    If key.Equals(.Key) Then
                        Return .Value
                    End If
                End With
            Next
            Throw New ArgumentException
        End Get
    End Property

    ''' <summary>
    ''' Reads or replaces a value by position without disposing the old one; only the array bounds
    ''' are checked, not EntryCount.
    ''' </summary>
    Public Property ValueAt(ByVal idx As Integer) As TValue
        Get
            Return Me._entries(idx).Value
        End Get
        Set(ByVal value As TValue)
            Me._entries(idx).Value = value
        End Set
    End Property

    ''' <summary>
    ''' No existing key is checked, so duplicates are stored and Item finds only the first of them.
    ''' </summary>
    Public Sub Append(ByVal key As TKey, ByVal value As TValue) Implements IKeyedStore(Of TKey, TValue).Add
        Dim capacity As Integer
        If Not Me._entries Is Nothing Then
            capacity = Me._entries.Length
        End If

        If Not Me._growable Then
            ' Non-growable: the array becomes exactly one slot longer than the entry count.
            ReDim Preserve Me._entries(Me._count)
        Else
            If Me._count >= capacity Then
                Me._growthLevel += 1
                ' With a step of 4, the array grows to 4, 20 and then 56 slots as the level goes
                ' 1, 2, 3.
                ReDim Preserve Me._entries(Me._count + SetupTypes.GetGrowthStep() * Me._growthLevel * Me._growthLevel - 1)
            End If
        End If

        Dim entry As SetupTypes.KeyValueSlot(Of TKey, TValue)
        entry.Key = key
        entry.Value = value
        ' The filled slot goes into the first free position, at index EntryCount.
        Me._entries(Me._count) = entry
        Me._count += 1
    End Sub

    ''' <summary>
    ''' Removes by position and disposes the value first when _disposeValues is set. An empty store
    ''' throws ArgumentException.
    ''' </summary>
    Public Sub RemoveAtIndex(ByVal idx As Integer)
        If Me._count = 0 Then
            Throw New ArgumentException
        Else
            Dim capacity As Integer = Me._entries.Length

            If Me._disposeValues AndAlso Me._entries(idx).Value IsNot Nothing Then
                DirectCast(Me._entries(idx).Value, IDisposable).Dispose()
            End If

            If (Me._count <= 1) Then
                Me._entries = Nothing
                Me._growthLevel = 0
            Else
                ' Later entries shift left unless idx is the last entry.
                If Not Me._count - 2 < idx Then
                    Array.Copy(Me._entries, idx + 1, Me._entries, idx, Me._count - idx - 1)
                End If
                ' Resets the vacated last slot to its default so it no longer holds the moved key
                ' and value.
                Me._entries(Me._count - 1) = Nothing

                If Me._growable AndAlso (Me._growthLevel > 0) Then
                    ' Shrinks one growth step once the entries fit without the last growth. With a
                    ' step of 4 at level 2, a 20-slot array shrinks to 4 slots when 4 entries
                    ' remain.
                    If (Me._count - 1) <= CInt(capacity - (SetupTypes.GetGrowthStep() * Me._growthLevel * Me._growthLevel)) Then
                        ReDim Preserve Me._entries(Me._count - 2)
                        Me._growthLevel -= 1
                    End If
                Else
                    ' A non-growable store shrinks on every removal. A growable store at level 0
                    ' trims to the remaining count when that count is a multiple of the growth
                    ' step; with a step of 4, this happens when 8 entries remain.
                    If (Not Me._growable OrElse (((Me._count - 1) Mod SetupTypes.GetGrowthStep()) = 0)) Then
                        ReDim Preserve Me._entries(Me._count - 2)
                        Me._growthLevel = 0
                    End If
                End If
            End If

            Me._count -= 1
        End If
    End Sub

    Public Sub ClearAndDispose() Implements IKeyedStore(Of TKey, TValue).ClearAndDispose
        If Me._disposeValues Then
            Dim idx As Integer
            For idx = 0 To Me._count - 1
                With Me._entries(idx)
                    If ((.Value) IsNot Nothing) Then
                        DirectCast(.Value, IDisposable).Dispose()
                    End If
                End With
            Next
        End If
        Me._count = 0
        ' Dropping the array and turning growth back on returns the store to its freshly built
        ' state, except for the disposal flag.
        Me._entries = Nothing
        Me._growthLevel = 0
        Me._growable = True
    End Sub

    Public Sub New(ByVal disposeValues As Boolean)
        Me._disposeValues = disposeValues
    End Sub
    ''' <summary>
    ''' Creates capacity entries with default keys and values that count toward EntryCount, and
    ''' makes the store non-growable.
    ''' </summary>
    Public Sub New(ByVal capacity As Integer, ByVal disposeValues As Boolean)
        ReDim Me._entries(capacity)
        Me._count = capacity
        Me._growable = False
        Me._disposeValues = disposeValues
    End Sub
    ''' <summary>
    ''' Adopts source as the storage without copying; source must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal source() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal disposeValues As Boolean)
        Me._entries = source
        Me._count = source.Length
        Me._growable = False
        Me._disposeValues = disposeValues
    End Sub
    ''' <summary>
    ''' Takes the array, count and growth mode as given, with level 0; Clone uses it for shallow
    ''' copies.
    ''' </summary>
    Public Sub New(ByVal data() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer, ByVal growable As Boolean, ByVal disposeValues As Boolean)
        Me._entries = data
        Me._count = count
        Me._growable = growable
        Me._disposeValues = disposeValues
    End Sub

    Public Function Clone() As Object Implements IKeyedStore(Of TKey, TValue).Clone
        Dim hasCloneable As Boolean
        Dim idx As Integer
        For idx = 0 To Me._count - 1
            With Me._entries(idx)
                ' Only the first non-Nothing value decides between a shallow and a deep copy.
                If Not .Value Is Nothing Then
                    If Not TypeOf .Value Is ICloneable Then
                        Exit For
                    End If
                    hasCloneable = True
                    Exit For
                End If
            End With
        Next

        If Not hasCloneable Then
            If (Me._entries Is Nothing) Then
                ' With no array there are no entries to share, so the copy keeps this store's
                ' disposal flag.
                Return New OrderedArrayDictionary(Of TKey, TValue)(_entries, Me._count, Me._growable, Me._disposeValues)
            Else
                ' Array.Clone copies slots only, so both stores share the same values, which only
                ' this one disposes.
                Return New OrderedArrayDictionary(Of TKey, TValue)(DirectCast(Me._entries.Clone, SetupTypes.KeyValueSlot(Of TKey, TValue)()), Me._count, Me._growable, False)
            End If
        Else
            ' The deep copy is sized to the entry count, which drops spare slots. Keys are copied
            ' as they are and not cloned, and every non-Nothing value must implement ICloneable.
            Dim copies(Me._count - 1) As SetupTypes.KeyValueSlot(Of TKey, TValue)
            For idx = 0 To (Me._count - 1)
                copies(idx).Key = Me._entries(idx).Key
                If (Me._entries(idx).Value IsNot Nothing) Then
                    copies(idx).Value = DirectCast(DirectCast(Me._entries(idx).Value, ICloneable).Clone(), TValue)
                End If
            Next
            ' The deep copy is fixed-size and disposes its clones as this store disposes its values.
            ' A Nothing value stays Nothing.
            Return New OrderedArrayDictionary(Of TKey, TValue)(copies, Me._disposeValues)
        End If
    End Function

    ''' <summary>
    ''' Key by position; like ValueAt, only the array bounds are checked.
    ''' </summary>
    Public ReadOnly Property KeyAt(ByVal idx As Integer) As TKey
        Get
            Return Me._entries(idx).Key
        End Get
    End Property
    ''' <summary>
    ''' Each call captures the current array and count, so call it again after adding entries to see
    ''' them.
    ''' </summary>
    Public ReadOnly Property AllKeys() As IEnumerable(Of TKey) Implements IKeyedStore(Of TKey, TValue).Keys
        Get
            Return New KeySequence(Me._entries, Me._count)
        End Get
    End Property
    Public ReadOnly Property AllValues() As IEnumerable(Of TValue) Implements IKeyedStore(Of TKey, TValue).Values
        Get
            Return New ValueSequence(Me._entries, Me._count)
        End Get
    End Property

    ''' <summary>
    ''' Yields each entry as a KeyValuePair in insertion order, up to the count at the moment of the
    ''' call.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of TKey, TValue)) Implements IEnumerable(Of KeyValuePair(Of TKey, TValue)).GetEnumerator
        Return New KeyValueEntryEnumerator(Me._entries, Me._count)
    End Function

    ''' <summary>
    ''' Non-generic enumeration yields the KeyValueSlot items themselves rather than KeyValuePairs.
    ''' </summary>
    Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return New UntypedEntryEnumerator(Me._entries, Me._count)
    End Function

    ''' <summary>
    ''' startIndex picks the first entry to copy, and target is written from position 0. With 5
    ''' entries and startIndex 2, keys 2, 3 and 4 go to target(0) through target(2), so target must
    ''' hold EntryCount − startIndex keys.
    ''' </summary>
    Public Sub CopyKeysTo(ByVal target() As TKey, ByVal startIndex As Integer) Implements IKeyedStore(Of TKey, TValue).CopyKeysTo
        Dim targetIndex As Integer
        Dim idx As Integer
        For idx = startIndex To Me._count - 1
            target(targetIndex) = _entries(idx).Key
            targetIndex += 1
        Next
    End Sub

    ''' <summary>
    ''' Typed entry enumerator. Its generic Current builds a KeyValuePair, while its non-generic
    ''' Current returns the raw KeyValueSlot.
    ''' </summary>
    Private Class KeyValueEntryEnumerator
        Implements IEnumerator(Of KeyValuePair(Of TKey, TValue))

        ''' <summary>
        ''' Starts before the first entry; MoveNext advances and then compares with the count.
        ''' </summary>
        Private _position As Integer = -1
        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer
        Private _disposed As Boolean = False

        Public Sub New(ByVal entries() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = entries
            Me._count = count
        End Sub
        Public ReadOnly Property Current() As Object Implements IEnumerator.Current
            Get
                ' Only reading past the end is guarded. Before the first MoveNext the position is
                ' -1, and the array itself throws IndexOutOfRangeException.
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position)
            End Get
        End Property
        Private ReadOnly Property CurrentEntry() As KeyValuePair(Of TKey, TValue) Implements IEnumerator(Of KeyValuePair(Of TKey, TValue)).Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return New KeyValuePair(Of TKey, TValue)(Me._entries(Me._position).Key, Me._entries(Me._position).Value)
            End Get
        End Property

        ''' <summary>
        ''' Returns False once the position reaches the count captured at construction.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._position += 1
            Return (Me._position < Me._count)
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me._position = -1
        End Sub

        ''' <summary>
        ''' Releases the array reference the first time only; later calls do nothing.
        ''' </summary>
        Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
            If (Not Me._disposed) Then
                If (Me._entries IsNot Nothing) Then
                    Me._entries = Nothing
                End If
                Me._disposed = True
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.ReleaseResources(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Non-generic entry enumerator returned by GetEnumerator1; it yields KeyValueSlot items and
    ''' has no Dispose.
    ''' </summary>
    Private Class UntypedEntryEnumerator
        Implements IEnumerator

        Private _position As Integer = -1
        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer

        Public Sub New(ByVal source() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = source
            Me._count = count
        End Sub

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._position += 1
            Return (Me._position < Me._count)
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me._position = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements IEnumerator.Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Key view returned by AllKeys. Each GetEnumerator call starts a fresh enumerator over the
    ''' same captured array and count.
    ''' </summary>
    Private Class KeySequence
        Implements IEnumerable(Of TKey)

        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer

        Public Sub New(ByVal data() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = data
            Me._count = count
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TKey) Implements IEnumerable(Of TKey).GetEnumerator
            Return New KeyEnumerator(Me._entries, Me._count)
        End Function

        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New UntypedKeyEnumerator(Me._entries, Me._count)
        End Function

    End Class

    ''' <summary>
    ''' Typed key enumerator; both Current properties return the key of the current slot under the
    ''' same end-of-range check.
    ''' </summary>
    Private Class KeyEnumerator
        Implements IEnumerator(Of TKey)

        Private _position As Integer = -1
        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer
        Private _disposed As Boolean = False

        Public Sub New(ByVal data() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = data
            Me._count = count
        End Sub

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._position += 1
            Return (Me._position < Me._count)
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me._position = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements IEnumerator.Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position).Key
            End Get
        End Property
        Private ReadOnly Property CurrentKey() As TKey Implements IEnumerator(Of TKey).Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position).Key
            End Get
        End Property

        Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
            If (Not Me._disposed) Then
                If (Me._entries IsNot Nothing) Then
                    Me._entries = Nothing
                End If
                Me._disposed = True
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.ReleaseResources(True)
            GC.SuppressFinalize(Me)
        End Sub

    End Class

    ''' <summary>
    ''' Non-generic key enumerator with no Dispose, used when AllKeys is enumerated without a type.
    ''' </summary>
    Private Class UntypedKeyEnumerator
        Implements IEnumerator

        Private _position As Integer = -1
        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer

        Public Sub New(ByVal source() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = source
            Me._count = count
        End Sub

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._position += 1
            Return (Me._position < Me._count)
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me._position = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements IEnumerator.Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position).Key
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Value view returned by AllValues. Both GetEnumerator methods return a ValueEnumerator, which
    ''' also serves the non-generic interface because IEnumerator(Of TValue) inherits IEnumerator.
    ''' </summary>
    Private Class ValueSequence
        Implements IEnumerable(Of TValue)

        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer

        Public Sub New(ByVal data() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = data
            Me._count = count
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TValue) Implements IEnumerable(Of TValue).GetEnumerator
            Return New ValueEnumerator(Me._entries, Me._count)
        End Function

        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New ValueEnumerator(Me._entries, Me._count)
        End Function

    End Class

    ''' <summary>
    ''' Typed value enumerator; a Nothing value comes back as Nothing.
    ''' </summary>
    Private Class ValueEnumerator
        Implements IEnumerator(Of TValue)

        Private _position As Integer = -1
        Private _entries() As SetupTypes.KeyValueSlot(Of TKey, TValue)
        Private _count As Integer
        Private _disposed As Boolean = False

        Public Sub New(ByVal data() As SetupTypes.KeyValueSlot(Of TKey, TValue), ByVal count As Integer)
            Me._entries = data
            Me._count = count
        End Sub

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._position += 1
            Return (Me._position < Me._count)
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me._position = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements IEnumerator.Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position).Value
            End Get
        End Property
        Private ReadOnly Property CurrentValue() As TValue Implements IEnumerator(Of TValue).Current
            Get
                If (Me._count <= Me._position) Then
                    Throw New InvalidOperationException()
                End If
                Return Me._entries(Me._position).Value
            End Get
        End Property

        ''' <summary>
        ''' Releases the array reference only once, whatever the disposing argument.
        ''' </summary>
        Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
            If (Not Me._disposed) Then
                If (Me._entries IsNot Nothing) Then
                    Me._entries = Nothing
                End If
                Me._disposed = True
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.ReleaseResources(True)
            GC.SuppressFinalize(Me)
        End Sub

    End Class

End Class
