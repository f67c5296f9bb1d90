''' <summary>
''' List(Of T) that can own its items: with ownerValueObjects set, Reset, RemoveAtAndDispose and
''' RemoveRangeAndDispose dispose the non-Nothing items they drop, which must implement IDisposable.
''' Clone copies shallowly or deeply depending on whether the first non-Nothing item is ICloneable.
''' </summary>
Friend Class CloneableList(Of T)
    Inherits List(Of T)
    Implements ICloneable
    Implements IResettable

#Region " Properties "

    Private _ownerValueObjects As Boolean

#End Region

#Region " Methods "

    Public Sub New(ByVal ownerValueObjects As Boolean)
        _ownerValueObjects = ownerValueObjects
    End Sub

    Public Sub Reset() Implements IResettable.Reset
        If _ownerValueObjects Then
            Dim i As Integer
            Dim value As T
            i = 0
            Do While i <= Count - 1
                value = Me.Item(i)
                If value IsNot Nothing Then
                    DirectCast(value, IDisposable).Dispose()
                End If
                i += 1
            Loop
        End If
        MyBase.Clear()
        ' Clear keeps the capacity, so TrimExcess is called to release the emptied storage.
        MyBase.TrimExcess()
    End Sub

    Public Sub RemoveAtAndDispose(ByVal index As Integer)
        ' RemoveAt inherited from List(Of T) is still available and disposes nothing.
        If _ownerValueObjects AndAlso Not MyBase.Item(index) Is Nothing Then
            DirectCast(MyBase.Item(index), IDisposable).Dispose()
        End If
        MyBase.RemoveAt(index)
    End Sub

    Public Sub RemoveRangeAndDispose(ByVal index As Integer, ByVal count As Integer)
        If _ownerValueObjects Then
            Dim i As Integer
            Dim value As T
            i = index
            Do While i <= index + count - 1
                value = Me.Item(i)
                If Not value Is Nothing Then
                    DirectCast(value, IDisposable).Dispose()
                End If
                i += 1
            Loop
        End If
        MyBase.RemoveRange(index, count)
        ' / divides in floating point: 4 items in capacity 16 gives 0.25 ≤ 0.3, so excess capacity
        ' is released; 5 items give 0.3125 and keep it.
        If (Capacity > 0) AndAlso (Count / Capacity <= 0.3) Then
            MyBase.TrimExcess()
        End If
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim isCloneable As Boolean
        ' A shallow copy never owns its items, so resetting it disposes nothing; a deep copy owns
        ' its cloned items as this list owns its own.
        Dim cloneValue As New CloneableList(Of T)(False)
        Dim value As T
        Dim i As Integer
        i = 0
        ' The first non-Nothing item decides: if it is not ICloneable, the scan ends with a
        ' shallow copy; if it is, every later non-Nothing item is cloned, and one that is not
        ' ICloneable throws InvalidCastException.
        Do While i <= Count - 1
            value = MyBase.Item(i)
            If Not value Is Nothing Then
                If Not TypeOf value Is ICloneable Then
                    Exit Do
                End If
                isCloneable = True
                Exit Do
            End If
            i += 1
        Loop
        If Not isCloneable Then
            cloneValue.AddRange(Me.ToArray)
        Else
            cloneValue._ownerValueObjects = _ownerValueObjects
            Dim k As Integer
            k = 0
            Do While k <= Count - 1
                value = MyBase.Item(k)
                If value Is Nothing Then
                    cloneValue.Add(value)
                Else
                    cloneValue.Add(DirectCast(CType(value, ICloneable).Clone, T))
                End If
                k += 1
            Loop
        End If
        Return cloneValue
    End Function

#End Region

End Class
