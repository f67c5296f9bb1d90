' Supplies the enumerators behind ArrayMap's GetEnumerator, GetKeys and GetValues. Each one is
' handed the map's entry array and entry count when it is created. It walks positions 0 to count −
' 1 with an index that starts at −1, so it copies no entries and does not see entries added
' afterwards. The two enumerable classes hand out a fresh enumerator over that same array and
' count on every GetEnumerator call. The typed enumerators implement IDisposable by dropping their
' array reference; the two untyped ones do not implement IDisposable.
Partial Friend Class ArrayMap(Of TKey, TValue)


    ''' <summary>
    ''' Yields each entry as a KeyValuePair through the generic Current; the non-generic Current
    ''' returns the stored GameData.KeyValueEntry itself as an Object.
    ''' </summary>
    Private Class KeyValueEnumerator
        Implements System.Collections.Generic.IEnumerator(Of KeyValuePair(Of TKey, TValue))

#Region " Members "

        ''' <summary>
        ''' −1 places the cursor before the first entry, so the first MoveNext moves to position 0.
        ''' </summary>
        Private _index As Integer = -1
        ''' <summary>
        ''' The map's own entry array, held by reference; it may have spare slots beyond _count.
        ''' </summary>
        Private _list As GameData.KeyValueEntry(Of TKey, TValue)()
        ''' <summary>
        ''' Number of valid entries, fixed when the enumerator is built; array slots at or beyond it
        ''' are not visited.
        ''' </summary>
        Private _count As Integer
        Private _disposed As Boolean = False

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " Methods "

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The index moves on even past the end: with a count of 2, calls return True (0), True
            ' (1), False (2), and every later call returns False as well.
            _index += 1
            Return (_index < _count)
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _index = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                ' Only an index at or past the count is refused here, which gives
                ' InvalidOperationException once MoveNext has returned False.
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index)
            End Get
        End Property

#End Region

#Region " IEnumerator(Of KeyValuePair(Of TKey, TValue)) Members "

        Private ReadOnly Property Current1() As KeyValuePair(Of TKey, TValue) Implements System.Collections.Generic.IEnumerator(Of KeyValuePair(Of TKey, TValue)).Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                ' A new KeyValuePair is built from the entry's key and value fields on every read
                ' of Current.
                Return New KeyValuePair(Of TKey, TValue)(_list(_index).key, _list(_index).value)
            End Get
        End Property

#End Region

#Region " IDisposable Members "

        ''' <summary>
        ''' Drops the reference to the map's array the first time; _disposed is set on every call,
        ''' so a second Dispose does nothing more.
        ''' </summary>
        Protected Overridable Sub Release(ByVal disposing As Boolean)
            If Not _disposed Then
                If _list IsNot Nothing Then
                    _list = Nothing
                End If
            End If
            _disposed = True
        End Sub

        Public Sub Dispose() Implements System.IDisposable.Dispose
            Release(True)
            System.GC.SuppressFinalize(Me)
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Returned by the map's non-generic GetEnumerator; it makes the same walk as
    ''' KeyValueEnumerator, with Current giving the stored entry as an Object, and it has no
    ''' Dispose.
    ''' </summary>
    Private Class UntypedKeyValueEnumerator
        Implements System.Collections.IEnumerator

#Region " Members "

        Private _index As Integer = -1
        Private _list As GameData.KeyValueEntry(Of TKey, TValue)()
        Private _count As Integer

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " Methods "

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _index += 1
            Return (_index < _count)
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _index = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index)
            End Get
        End Property

#End Region
    End Class

    ''' <summary>
    ''' Returned by GetKeys; it keeps the array and count it was built with, so a key added to the
    ''' map later is not among the keys its enumerators yield.
    ''' </summary>
    Private Class KeyEnumerable
        Implements System.Collections.Generic.IEnumerable(Of TKey)

#Region " Members "

        Private _list As GameData.KeyValueEntry(Of TKey, TValue)()
        Private _count As Integer

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " IEnumerable Members "

        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of TKey) Implements System.Collections.Generic.IEnumerable(Of TKey).GetEnumerator
            ' Typed walk over the keys; each call starts a new cursor at −1.
            Return New KeyEnumerator(_list, _count)
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Non-generic callers get the key walk without IDisposable.
            Return New UntypedKeyEnumerator(_list, _count)
        End Function

#End Region
    End Class

    ''' <summary>
    ''' Yields the key field of each entry; both Current properties return the same key, the
    ''' non-generic one as an Object.
    ''' </summary>
    Private Class KeyEnumerator
        Implements System.Collections.Generic.IEnumerator(Of TKey)

#Region " Members "

        Private _index As Integer = -1
        Private _list() As GameData.KeyValueEntry(Of TKey, TValue)
        Private _count As Integer
        Private _disposed As Boolean = False

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " Methods "

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _index += 1
            Return (_index < _count)
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _index = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index).key
            End Get
        End Property

#End Region

#Region " IEnumerator Implementation "

        Private ReadOnly Property Current1() As TKey Implements System.Collections.Generic.IEnumerator(Of TKey).Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index).key
            End Get
        End Property

#End Region

#Region " IDisposable Members "

        ''' <summary>
        ''' Same single release of the array reference as KeyValueEnumerator.Release.
        ''' </summary>
        Protected Overridable Sub Release(ByVal disposing As Boolean)
            If Not _disposed Then
                If _list IsNot Nothing Then
                    _list = Nothing
                End If
            End If
            _disposed = True
        End Sub

        Public Sub Dispose() Implements System.IDisposable.Dispose
            Release(True)
            System.GC.SuppressFinalize(Me)
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Key walk for the non-generic IEnumerable path of KeyEnumerable; it has no Dispose.
    ''' </summary>
    Private Class UntypedKeyEnumerator
        Implements System.Collections.IEnumerator

#Region " Members "

        Private _index As Integer = -1
        Private _list() As GameData.KeyValueEntry(Of TKey, TValue)
        Private _count As Integer

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " Methods "

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _index += 1
            Return (_index < _count)
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _index = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index).key
            End Get
        End Property

#End Region
    End Class

    ''' <summary>
    ''' Returned by GetValues; like KeyEnumerable, it captures the array and count at construction.
    ''' </summary>
    Private Class ValueEnumerable
        Implements System.Collections.Generic.IEnumerable(Of TValue)

#Region " Members "

        Private _list As GameData.KeyValueEntry(Of TKey, TValue)()
        Private _count As Integer

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " IEnumerable Members "

        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of TValue) Implements System.Collections.Generic.IEnumerable(Of TValue).GetEnumerator
            Return New ValueEnumerator(_list, _count)
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The non-generic request also gets the typed ValueEnumerator, whose Current property
            ' returning Object serves IEnumerator.
            Return New ValueEnumerator(_list, _count)
        End Function

#End Region
    End Class

    ''' <summary>
    ''' Yields the value field of each entry in position order, Nothing values included.
    ''' </summary>
    Private Class ValueEnumerator
        Implements System.Collections.Generic.IEnumerator(Of TValue)

#Region " Members "

        Private _index As Integer = -1
        Private _list() As GameData.KeyValueEntry(Of TKey, TValue)
        Private _count As Integer
        Private _disposed As Boolean = False

#End Region

#Region " Initialization "

        Public Sub New(ByVal list() As GameData.KeyValueEntry(Of TKey, TValue), ByVal count As Integer)
            _list = list
            _count = count
        End Sub

#End Region

#Region " Methods "

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _index += 1
            Return (_index < _count)
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _index = -1
        End Sub

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index).value
            End Get
        End Property
#End Region

#Region " IEnumerator(Of TValue) Members "

        Private ReadOnly Property Current1() As TValue Implements System.Collections.Generic.IEnumerator(Of TValue).Current
            Get
                If _count <= _index Then
                    Throw New InvalidOperationException()
                End If
                Return _list(_index).value
            End Get
        End Property

#End Region

#Region " IDisposable Members "

        ''' <summary>
        ''' Same single release of the array reference as the other typed enumerators.
        ''' </summary>
        Protected Overridable Sub Release(ByVal disposing As Boolean)
            If Not _disposed Then
                If _list IsNot Nothing Then
                    _list = Nothing
                End If
            End If
            _disposed = True
        End Sub

        Public Sub Dispose() Implements System.IDisposable.Dispose
            Release(True)
            System.GC.SuppressFinalize(Me)
        End Sub

#End Region
    End Class

End Class
