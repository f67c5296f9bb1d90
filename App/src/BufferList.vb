''' <summary>
''' Growable array list with the same two storage modes as ArrayMap: a fixed mode resized to the
''' exact count on each change, and a preallocated mode that grows in steps. An optional reserved
''' size makes those steps a constant width. The backing array is exposed through Buffer and may be
''' returned as is by ToArray, so callers can see spare slots beyond Count. With ownerValueObjects
''' set, items that leave through RemoveAt, RemoveRange, Reset or ResetBuffer are disposed.
''' </summary>
Friend Class BufferList(Of T)
    Implements System.ICloneable
    Implements IResettable

#Region " Collection "

    ''' <summary>
    ''' When True, every non-Nothing item must implement IDisposable, since removal and reset
    ''' DirectCast it.
    ''' </summary>
    Private _ownerValueObjects As Boolean
    Private _array As T()
    Private _multiplicationFactor As Integer
    Private _isPreallocated As Boolean
    Private _count As Integer
    ''' <summary>
    ''' Nonzero when built with reserve True or given through the five-argument constructor; then
    ''' each growth adds exactly this many slots, and ResetBuffer keeps an array of this length.
    ''' </summary>
    Private _reservedSize As Integer

    Public ReadOnly Property Count() As Integer
        Get
            Return _count
        End Get
    End Property

    Public Sub New(ByVal ownerValueObjects As Boolean)
        _isPreallocated = True
        _ownerValueObjects = ownerValueObjects
    End Sub

    ''' <summary>
    ''' The live backing array: it may be Nothing or longer than Count, and writes to it change the
    ''' list.
    ''' </summary>
    Public ReadOnly Property Buffer() As T()
        Get
            Return _array
        End Get
    End Property

    Default Public Property Item(ByVal index As Integer) As T
        Get
            Return _array(index)
        End Get
        Set(ByVal value As T)
            _array(index) = value
        End Set
    End Property

    Public Sub Add(ByVal value As T)
        Dim arrayCount As Integer
        If (Not _array Is Nothing) Then
            arrayCount = _array.Length
        End If
        ' Fixed mode: one reallocation per Add, to exactly _count + 1 slots.
        If _isPreallocated = False Then
            ReDim Preserve _array(_count)
        ElseIf _count >= arrayCount Then
            Dim extraSpaceToAllocate As Integer
            ' Without a reserved size the step widens as GameData.Multiplier × factor²; with one,
            ' each step adds _reservedSize slots, e.g. 8 at a time, from 8 to 16 to 24.
            If _reservedSize = 0 Then
                _multiplicationFactor += 1
                extraSpaceToAllocate = GameData.Multiplier * _multiplicationFactor * _multiplicationFactor
            Else
                extraSpaceToAllocate = _reservedSize
            End If
            ReDim Preserve _array(_count + extraSpaceToAllocate - 1)
        End If
        _array(_count) = value
        _count += 1
    End Sub

    Public Sub Insert(ByVal index As Integer, ByVal value As T)
        Dim arrayCount As Integer
        If (Not _array Is Nothing) Then
            arrayCount = _array.Length
        End If
        If _isPreallocated = False Then
            ReDim Preserve _array(_count)
        ElseIf _count >= arrayCount Then
            Dim extraSpaceToAllocate As Integer
            If _reservedSize = 0 Then
                _multiplicationFactor += 1
                extraSpaceToAllocate = GameData.Multiplier * _multiplicationFactor * _multiplicationFactor
            Else
                extraSpaceToAllocate = _reservedSize
            End If
            ReDim Preserve _array(_count + extraSpaceToAllocate - 1)
        End If
        ' Items from index on move up one slot; an index equal to _count appends with nothing to
        ' move.
        If _count >= (index + 1) Then
            Array.Copy(_array, index, _array, index + 1, _count - index)
        End If
        _array(index) = value
        _count += 1
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        If _count = 0 Then
            Throw New ArgumentException()
        End If
        Dim arraySize As Integer = _array.Length
        ' An owned item is disposed before the shift overwrites its slot.
        If _ownerValueObjects AndAlso Not _array(index) Is Nothing Then
            DirectCast(_array(index), IDisposable).Dispose()
        End If
        If _count <= 1 Then
            _array = Nothing
            _multiplicationFactor = 0
        Else
            If _count - 2 >= index Then
                Array.Copy(_array, index + 1, _array, index, _count - index - 1)
            End If
            ' Clears the vacated last slot after the shift.
            _array(_count - 1) = Nothing

            ' Preallocated, with no reserved size and with growth steps taken: trims back to the
            ' exact count once the items left fit below the last step, as ArrayMap.RemoveAtIndex
            ' does.
            If _isPreallocated AndAlso _reservedSize = 0 AndAlso _multiplicationFactor > 0 Then
                If _count - 1 <= (arraySize - GameData.Multiplier * _multiplicationFactor * _multiplicationFactor) Then
                    ReDim Preserve _array(_count - 2)
                    _multiplicationFactor -= 1
                End If
            Else
                Dim multiplierValue As Integer
                ' multiplierValue stays 0 in fixed mode; the OrElse below does not evaluate the
                ' Mod in that case, so there is no division by zero.
                If _isPreallocated Then
                    If _reservedSize = 0 Then
                        multiplierValue = GameData.Multiplier
                    Else
                        multiplierValue = _reservedSize
                    End If
                End If
                ' Fixed mode trims on every removal; a preallocated list trims when the remaining
                ' count is a multiple of the step. Example: reserved size 8 and 9 items; removing
                ' one leaves 8, 8 Mod 8 = 0, so the array is cut to 8 slots.
                If (_isPreallocated = False) OrElse (((_count - 1) Mod multiplierValue) = 0) Then
                    ReDim Preserve _array(_count - 2)
                    _multiplicationFactor = 0
                End If
            End If
        End If
        _count -= 1
    End Sub

    Public Sub RemoveRange(ByVal index As Integer, ByVal count As Integer)
        Dim i As Integer

        ' RemoveAt is called at the same index each time because every removal shifts the next
        ' item into it; each step may resize the array.
        i = 0
        Do While i <= count - 1
            RemoveAt(index)
            i += 1
        Loop
    End Sub

    Public Sub Reset() Implements IResettable.Reset
        If _ownerValueObjects Then
            Dim i As Integer
            i = 0
            Do While i <= _count - 1
                If Not _array(i) Is Nothing Then
                    DirectCast(_array(i), IDisposable).Dispose()
                End If
                i += 1
            Loop
        End If
        ' Reset drops even a reserved array but keeps _reservedSize, so the next Add allocates a
        ' fresh block of that size.
        _count = 0
        _array = Nothing
        _multiplicationFactor = 0
        _isPreallocated = True
    End Sub

    Public Sub ResetBuffer()
        If _ownerValueObjects Then
            Dim i As Integer
            i = 0
            Do While i <= _count - 1
                If Not _array(i) Is Nothing Then
                    DirectCast(_array(i), IDisposable).Dispose()
                End If
                i += 1
            Loop
        End If
        _count = 0
        ' The array is kept for reuse when its length equals the reserved size; any other array is
        ' dropped.
        If (_array Is Nothing) OrElse (_array.Length <> _reservedSize) Then
            _array = Nothing
        End If
        _multiplicationFactor = 0
        _isPreallocated = True
    End Sub
#End Region

#Region " Constructors "

    Public Sub New(ByVal size As Integer, ByVal ownerValueObjects As Boolean, ByVal reserve As Boolean)
        ' Upper bound size − 1 gives exactly size slots. With reserve False, all slots count as
        ' items in fixed mode; with reserve True, there are no items yet and growth steps are size
        ' wide.
        _array = New T(size - 1) {}
        If reserve = False Then
            _count = size
            _isPreallocated = False
        Else
            _reservedSize = size
            _isPreallocated = True
        End If
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub New(ByVal items() As T, ByVal ownerValueObjects As Boolean)
        ' Nothing gives an empty fixed list; otherwise the caller's array becomes the storage as
        ' it is.
        If items IsNot Nothing Then
            _array = items
            _count = items.Length
        End If
        _isPreallocated = False
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub New(ByVal items() As T, ByVal count As Integer, ByVal reservedSize As Integer, _
                    ByVal isPreallocated As Boolean, ByVal ownerValueObjects As Boolean)
        _array = items
        _count = count
        _reservedSize = reservedSize
        _isPreallocated = isPreallocated
        _ownerValueObjects = ownerValueObjects
    End Sub

#End Region

#Region " Cloning Implementation "
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim i As Integer
        Dim isCloneable As Boolean
        i = 0
        Do While i <= _count - 1
            If Not _array(i) Is Nothing Then
                If Not TypeOf _array(i) Is ICloneable Then
                    Exit Do
                End If
                isCloneable = True
                Exit Do
            End If
            i += 1
        Loop
        If Not isCloneable Then
            If _array Is Nothing Then
                Return New BufferList(Of T)(_array, _count, _reservedSize, _isPreallocated, _ownerValueObjects)
            End If
            ' The items are shared with this list, which alone owns them.
            Return New BufferList(Of T)(DirectCast(_array.Clone, T()), _count, _reservedSize, _isPreallocated, False)
        End If

        Dim k As Integer
        ' A deep copy holds exactly _count items and uses the two-argument constructor, so it is
        ' in fixed mode and has no reserved size.
        Dim newArray(_count - 1) As T
        k = 0
        Do While k <= _count - 1
            If Not _array(k) Is Nothing Then
                newArray(k) = DirectCast(CType(_array(k), ICloneable).Clone, T)
            End If
            k += 1
        Loop
        ' The clone owns its cloned items as this list owns its own.
        Return New BufferList(Of T)(newArray, _ownerValueObjects)
    End Function
#End Region

#Region " Array Support "

    Public Function ToArray() As T()
        If _count = 0 Then
            ' An empty list gives Nothing, not an empty array.
            Return Nothing
        End If
        ' A copy is made only when the array has spare slots; otherwise the backing array itself
        ' is returned and shared with the list.
        If (_array IsNot Nothing) AndAlso (_count <> _array.Length) Then
            Dim returnValue(_count - 1) As T
            Array.Copy(_array, returnValue, _count)
            Return returnValue
        End If
        Return _array
    End Function

    Public Sub Assign(ByVal values() As T)
        ' The given array becomes the storage in fixed mode; Nothing throws on values.Length.
        _array = values
        _count = values.Length
        _multiplicationFactor = 0
        _isPreallocated = False
    End Sub

    Public Sub SetAt(ByVal value As T, ByVal index As Integer)
        ' Inside the array, the slot is written even past Count and Count stays the same; past the
        ' end, the array grows to index + 1 and Count becomes index + 1. Example: 4 slots and
        ' SetAt(v, 6) give 7 slots and Count 7, with slots 4 and 5 left at their defaults.
        If _array.Length > index Then
            _array(index) = value
        Else
            ReDim Preserve _array(index)
            _array(index) = value
            _count = index + 1
        End If
    End Sub
#End Region

#Region " Sorting "

    Public Sub Sort(ByVal comparer As IComparer(Of T))
        If _array IsNot Nothing Then
            ' Only the first _count items are sorted; spare slots stay where they are.
            Array.Sort(_array, 0, _count, comparer)
        End If
    End Sub
#End Region

End Class
