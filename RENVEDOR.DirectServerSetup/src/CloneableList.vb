''' <summary>
''' A List(Of T) that can dispose its items as it removes them, and can copy itself shallowly or
''' deeply. The constructor flag decides whether clearing and removal call Dispose. When the flag is
''' set, every non-Nothing item must implement IDisposable, or DirectCast throws
''' InvalidCastException.
''' </summary>
Friend Class CloneableList(Of T)
    Inherits List(Of T)
    Implements ICloneable, IReusableCollection

    Private _disposeItems As Boolean

    Public Sub New(ByVal disposeItems As Boolean)
        Me._disposeItems = disposeItems
    End Sub
    Public Sub ClearAndDispose() Implements IReusableCollection.ClearAndDispose
        If Me._disposeItems Then
            Dim idx As Integer
            For idx = 0 To MyBase.Count - 1
                Dim current As T = MyBase.Item(idx)
                If current IsNot Nothing Then
                    DirectCast(current, IDisposable).Dispose()
                End If
            Next
        End If
        MyBase.Clear()
        ' TrimExcess after Clear releases the backing array, so a cleared list keeps no memory for
        ' its old capacity.
        MyBase.TrimExcess()
    End Sub

    Public Sub RemoveAtAndDispose(ByVal index As Integer)
        If Me._disposeItems AndAlso MyBase.Item(index) IsNot Nothing Then
            DirectCast(MyBase.Item(index), IDisposable).Dispose()
        End If
        MyBase.RemoveAt(index)
    End Sub

    Public Sub RemoveRangeAndDispose(ByVal index As Integer, ByVal itemCount As Integer)
        If Me._disposeItems Then
            Dim idx As Integer
            ' Items are disposed before RemoveRange runs, because after it these indexes no longer
            ' reach them.
            For idx = index To (((index + itemCount) - 1))
                Dim current As T = MyBase.Item(idx)
                If current IsNot Nothing Then
                    DirectCast(current, IDisposable).Dispose()
                End If
            Next
        End If
        MyBase.RemoveRange(index, itemCount)

        Const THRESH As Double = 0.3
        ' Capacity shrinks once the list is at most 30 percent full. With capacity 16, four items
        ' left gives 0.25 and trims, while five gives 0.3125 and keeps it. Capacity 0 is skipped
        ' so it is never divided by.
        If (MyBase.Capacity > 0) AndAlso ((CDbl(MyBase.Count) / CDbl(MyBase.Capacity)) <= THRESH) Then
            MyBase.TrimExcess()
        End If
    End Sub

    ''' <summary>
    ''' Only the first non-Nothing item decides whether to clone. A shallow copy never disposes; a
    ''' deep copy disposes its clones as this list disposes its items. Nothing items keep their
    ''' positions.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim has_clone_intf As Boolean
        Dim lst As New CloneableList(Of T)(False)

        Dim idx As Integer

        For idx = 0 To MyBase.Count - 1
            Dim o As T
            o = MyBase.Item(idx)
            If (o IsNot Nothing) Then
                If (Not TypeOf o Is ICloneable) Then
                    Exit For
                End If
                has_clone_intf = True
                Exit For
            End If
        Next

        If (Not has_clone_intf) Then
            ' The shallow copy shares the same item objects as this list.
            lst.AddRange(MyBase.ToArray)
            Return lst
        End If

        Dim o2 As T
        lst._disposeItems = Me._disposeItems
        For idx = 0 To MyBase.Count - 1

            o2 = MyBase.Item(idx)
            If (o2 Is Nothing) Then
                lst.Add(CType(Nothing, T))

            Else
                ' Only the first item was tested, so each non-Nothing item must implement
                ' ICloneable here or DirectCast throws InvalidCastException.
                lst.Add(DirectCast(DirectCast(o2, ICloneable).Clone(), T))

            End If
        Next

        Return lst
    End Function

End Class
