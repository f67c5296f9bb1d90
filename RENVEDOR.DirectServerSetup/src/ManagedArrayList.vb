''' <summary>
''' A list over a plain array that counts its items apart from the array length, so spare slots can
''' exist past Count. Append and Insert grow the array in one of three ways. A non-growable list
''' resizes to exactly one more slot. A list with a block size grows by that block. Any other list
''' grows quadratically with _growthLevel. RemoveAtIndex shrinks the array by the same mode. The
''' disposal flag makes removal and clearing call Dispose on items, which then must implement
''' IDisposable.
''' </summary>
Friend Class ManagedArrayList(Of T)
    Implements ICloneable, IReusableCollection

    Private _disposeItems As Boolean
    Private _items() As T
    ''' <summary>
    ''' Number of quadratic growth steps taken. Both the next growth size and the shrink point are
    ''' the growth step times this level squared.
    ''' </summary>
    Private _growthLevel As Integer
    ''' <summary>
    ''' False keeps the array exactly as long as its items: each add resizes to Count + 1 slots and
    ''' each removal to Count − 1.
    ''' </summary>
    Private _growable As Boolean = True
    Private _count As Integer
    ''' <summary>
    ''' A nonzero value replaces quadratic growth with a fixed increment of this many slots.
    ''' </summary>
    Private _blockSize As Integer

    Public ReadOnly Property Count() As Integer
        Get
            Return Me._count
        End Get
    End Property
    Public ReadOnly Property Items() As T()
        Get
            Return Me._items
        End Get
    End Property

    ''' <summary>
    ''' Only the array's own bounds apply here, not Count, so slots past Count can be read and
    ''' written.
    ''' </summary>
    Default Public Property Item(ByVal idx As Integer) As T
        Get
            Return Me._items(idx)
        End Get
        Set(ByVal value As T)
            Me._items(idx) = value
        End Set
    End Property

    Public Sub Append(ByVal newItem As T)
        Dim capacity As Integer
        If Not Me._items Is Nothing Then
            capacity = Me._items.Length
        End If

        If Not Me._growable Then
            ReDim Preserve Me._items(Me._count)
        Else
            If (Me._count >= capacity) Then
                Dim growBy As Integer
                If (Me._blockSize = 0) Then
                    Me._growthLevel += 1
                    ' With a step of 4, an empty list grows to 4 slots, then 20, then 56, as the
                    ' level goes 1, 2, 3.
                    growBy = SetupTypes.GetGrowthStep() * Me._growthLevel * Me._growthLevel
                Else
                    growBy = Me._blockSize
                End If
                ReDim Preserve Me._items(Me._count + growBy - 1)
            End If
        End If
        Me._items(Me._count) = newItem

        Me._count += 1
    End Sub


    Public Sub Insert(ByVal index As Integer, ByVal newItem As T)
        Dim capacity As Integer
        If Me._items IsNot Nothing Then
            capacity = Me._items.Length
        End If

        If (Not Me._growable) Then
            ReDim Preserve Me._items(Me._count)
        Else
            If (Me._count >= capacity) Then
                Dim growBy As Integer
                If (Me._blockSize = 0) Then
                    Me._growthLevel += 1
                    growBy = SetupTypes.GetGrowthStep() * Me._growthLevel * Me._growthLevel
                Else
                    growBy = Me._blockSize

                End If
                ReDim Preserve Me._items(Me._count + growBy - 1)
            End If
        End If

        ' Items from index onward shift one slot right only when index lies inside the current
        ' items; inserting at Count needs no shift.
        If (Not (Me._count < (index + 1))) Then
            Array.Copy(Me._items, index, Me._items, (index + 1), (Me._count - index))
        End If
        Me._items(index) = newItem
        If (index > 0) Then
            Array.Copy(Me._items, Me._items, index)
        End If

        Me._count += 1
    End Sub

    Public Sub RemoveAtIndex(ByVal index As Integer)
        If (Me._count = 0) Then
            ' Removing from an empty list throws ArgumentException; index itself is checked only
            ' by the array bounds.
            Throw New ArgumentException
        Else
            Dim capacity As Integer = Me._items.Length

            If Me._disposeItems AndAlso Me._items(index) IsNot Nothing Then
                DirectCast(Me._items(index), IDisposable).Dispose()
            End If

            Dim blockStep As Integer

            If (Me._count <= 1) Then
                Me._items = Nothing
                Me._growthLevel = 0
            Else
                If Not Me._count - 2 < index Then
                    Array.Copy(Me._items, index + 1, Me._items, index, Me._count - index - 1)
                End If
                ' Clears the vacated last slot so the array keeps no second reference to the moved
                ' item.
                Me._items(Me._count - 1) = Nothing

                If Me._growable AndAlso Me._blockSize = 0 AndAlso Me._growthLevel > 0 Then
                    ' Shrinks one quadratic step once the items fit without the last growth. With
                    ' a step of 4 at level 2, capacity 20 shrinks to 4 slots when 4 items remain.
                    If (Me._count - 1) <= CInt(capacity - (SetupTypes.GetGrowthStep() * Me._growthLevel * Me._growthLevel)) Then
                        ReDim Preserve Me._items(Me._count - 2)
                        Me._growthLevel -= 1
                    End If
                Else
                    If Me._growable Then

                        If (Me._blockSize = 0) Then
                            blockStep = SetupTypes.GetGrowthStep()

                        Else
                            blockStep = Me._blockSize
                        End If
                    End If

                    ' A non-growable list shrinks on every removal. Otherwise the array is trimmed
                    ' to exactly the remaining items when their count is a multiple of the block;
                    ' with block 8, going from 9 items to 8 trims to 8 slots. OrElse keeps Mod
                    ' from running when blockStep is 0.
                    If (Not Me._growable OrElse (((Me._count - 1) Mod blockStep) = 0)) Then
                        ReDim Preserve Me._items(Me._count - 2)
                        Me._growthLevel = 0
                    End If

                End If
            End If

            Me._count -= 1
        End If
    End Sub

    ''' <summary>
    ''' Removes at the same index itemCount times, because each removal shifts the next item into
    ''' that place. Each removal disposes and may shrink on its own.
    ''' </summary>
    Public Sub RemoveRange(ByVal index As Integer, ByVal itemCount As Integer)
        Dim idx As Integer
        For idx = 0 To itemCount - 1
            RemoveAtIndex(index)
        Next
    End Sub

    Public Sub ClearAndDispose() Implements IReusableCollection.ClearAndDispose
        If Me._disposeItems Then
            Dim idx As Integer
            For idx = 0 To Me._count - 1
                If ((Me._items(idx)) IsNot Nothing) Then
                    DirectCast(Me._items(idx), IDisposable).Dispose()
                End If
            Next
        End If
        Me._count = 0
        Me._items = Nothing
        Me._growthLevel = 0
        ' The list becomes growable again even if it was built fixed.
        Me._growable = True
    End Sub

    Public Sub ClearKeepCapacity()
        If Me._disposeItems Then
            Dim idx As Integer
            For idx = 0 To Me._count - 1
                If ((Me._items(idx)) IsNot Nothing) Then
                    DirectCast(Me._items(idx), IDisposable).Dispose()
                End If
            Next
        End If
        Me._count = 0

        ' The array is kept only when its length equals the block size, so a block-sized buffer is
        ' reused; any other array is dropped.
        If ((Me._items Is Nothing) OrElse (Me._items.Length <> Me._blockSize)) Then
            Me._items = Nothing
        End If
        Me._growthLevel = 0
        Me._growable = True
    End Sub

    Public Sub New(ByVal disposeItems As Boolean)
        Me._disposeItems = disposeItems
    End Sub
    ''' <summary>
    ''' fixedLength False makes a list of size default items that cannot grow. True makes an empty
    ''' list with size preallocated slots that grows in blocks of size.
    ''' </summary>
    Public Sub New(ByVal size As Integer, ByVal disposeItems As Boolean, ByVal fixedLength As Boolean)
        ReDim Me._items(size - 1)
        If Not fixedLength Then
            Me._count = size
            Me._growable = False
        Else
            Me._blockSize = size
            Me._growable = True
        End If
        Me._disposeItems = disposeItems
    End Sub
    ''' <summary>
    ''' Wraps source itself, not a copy, as a non-growable list; a Nothing source gives an empty
    ''' list.
    ''' </summary>
    Public Sub New(ByVal source() As T, ByVal disposeItems As Boolean)
        If source IsNot Nothing Then
            Me._items = source
            Me._count = source.Length
        End If
        Me._growable = False
        Me._disposeItems = disposeItems
    End Sub
    ''' <summary>
    ''' Takes all state as given, with growth level 0; Clone uses it to carry a list's settings
    ''' over.
    ''' </summary>
    Public Sub New(ByVal data() As T, ByVal itemCount As Integer, ByVal blockSize As Integer, ByVal growable As Boolean, ByVal disposeItems As Boolean)
        Me._items = data
        Me._count = itemCount
        Me._blockSize = blockSize
        Me._growable = growable
        Me._disposeItems = disposeItems
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim hasCloneable As Boolean

        Dim idx As Integer
        For idx = 0 To Me._count - 1
            ' Only the first non-Nothing item decides between a shallow and a deep copy.
            If (Me._items(idx) IsNot Nothing) Then
                If (Not TypeOf Me._items(idx) Is ICloneable) Then
                    Exit For

                Else
                    hasCloneable = True
                    Exit For
                End If
            End If
        Next
        If (Not hasCloneable) Then
            If Me._items Is Nothing Then
                Return New ManagedArrayList(Of T)(Me._items, Me._count, Me._blockSize, Me._growable, Me._disposeItems)

            Else
                ' Both lists hold the same items, which only this one disposes.
                Return New ManagedArrayList(Of T)(DirectCast(Me._items.Clone(), T()), Me._count, Me._blockSize, Me._growable, False)

            End If

        Else
            ' The deep copy is sized to Count, cannot grow, disposes as this list does, and keeps
            ' Nothing items as Nothing. Every non-Nothing item must implement ICloneable.
            Dim tmps(Me._count - 1) As T
            For idx = 0 To (Me._count - 1)
                If (Me._items(idx) IsNot Nothing) Then
                    tmps(idx) = DirectCast(DirectCast(Me._items(idx), ICloneable).Clone(), T)
                End If
            Next
            Return New ManagedArrayList(Of T)(tmps, Me._disposeItems)
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when the list is empty and a trimmed copy when the array has spare slots.
    ''' Otherwise it returns the internal array itself, so writes to that result reach this list.
    ''' </summary>
    Public Function ToTrimmedArray() As T()
        If (Me._count = 0) Then
            Return Nothing
        End If

        If (Me._items IsNot Nothing) AndAlso (Me._count <> Me._items.Length) Then
            Dim tmps(Me._count - 1) As T
            Array.Copy(Me._items, tmps, Me._count)
            Return tmps
        Else
            Return Me._items
        End If
    End Function

    ''' <summary>
    ''' Adopts values as the storage without copying and makes the list non-growable; values must
    ''' not be Nothing.
    ''' </summary>
    Public Sub SetItems(ByVal values() As T)
        Me._items = values
        Me._count = values.Length
        Me._growthLevel = 0
        Me._growable = False
    End Sub
    ''' <summary>
    ''' An index inside the array overwrites in place without changing Count. A larger index extends
    ''' the array to index + 1 slots and sets Count to that, leaving skipped slots at their default.
    ''' </summary>
    Public Sub SetItemAtIndex(ByVal value As T, ByVal index As Integer)
        If (Me._items.Length > index) Then
            Me._items(index) = value
        Else
            ReDim Preserve Me._items(index)
            Me._items(index) = value

            Me._count = (index + 1)
        End If
    End Sub

    ''' <summary>
    ''' Sorts only the first Count items and leaves spare slots untouched.
    ''' </summary>
    Public Sub SortItems(ByVal comparer As IComparer(Of T))
        If (Me._items IsNot Nothing) Then
            Array.Sort(Of T)(Me._items, 0, Me._count, comparer)
        End If
    End Sub

End Class
