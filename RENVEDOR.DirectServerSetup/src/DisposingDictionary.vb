''' <summary>
''' A Dictionary that can dispose its values when they are removed or cleared, with wrappers that
''' give it the IKeyedStore shape that OrderedArrayDictionary also implements. The constructor flag
''' is kept in DisposeValues, which both ClearAndDispose and RemoveAndDispose read; with it set,
''' each non-Nothing value must implement IDisposable. Clone builds another DisposingDictionary
''' through AddEntry, and GetKeyList copies the keys into a fixed-size ManagedArrayList.
''' </summary>
Friend Class DisposingDictionary(Of TKey, TValue)
    Inherits Dictionary(Of TKey, TValue)
    Implements IKeyedStore(Of TKey, TValue)

    Protected DisposeValues As Boolean

    Public Sub New(ByVal disposeItems As Boolean)
        Me.DisposeValues = disposeItems
    End Sub

    Public Sub ClearAndDispose() Implements IKeyedStore(Of TKey, TValue).ClearAndDispose
        Dim item As TValue
        If Me.DisposeValues Then
            For Each item In MyBase.Values
                If item IsNot Nothing Then
                    DirectCast(item, IDisposable).Dispose()
                End If
            Next
        End If
        ' Values are disposed while the Values collection still reaches them; only then are the
        ' entries removed.
        MyBase.Clear()
    End Sub

    ''' <summary>
    ''' Disposes the value, if any, before removing its key. When the key is absent it disposes
    ''' nothing and returns False.
    ''' </summary>
    Public Function RemoveAndDispose(ByVal key As TKey) As Boolean
        If Me.DisposeValues Then
            Dim value As TValue = Nothing
            If MyBase.TryGetValue(key, value) AndAlso value IsNot Nothing Then
                DirectCast(value, IDisposable).Dispose()
            End If
        End If
        Return MyBase.Remove(key)
    End Function

    ''' <summary>
    ''' Only the first non-Nothing value is tested for ICloneable. If it passes, every later
    ''' non-Nothing value is cast and cloned too. A shallow copy never disposes its values; a deep
    ''' copy disposes its clones as this dictionary disposes its values.
    ''' </summary>
    Public Function Clone() As Object Implements IKeyedStore(Of TKey, TValue).Clone
        Dim checkedFirst As Boolean
        Dim hasCloneable As Boolean
        Dim copy As New DisposingDictionary(Of TKey, TValue)(False)
        Dim pair As KeyValuePair(Of TKey, TValue)
        For Each pair In Me
            ' Dictionary enumeration order decides which value is the first one tested.
            If Not checkedFirst AndAlso Not pair.Value Is Nothing Then
                checkedFirst = True
                If TypeOf pair.Value Is ICloneable Then
                    hasCloneable = True
                End If
            End If
            If (Not hasCloneable) OrElse (pair.Value Is Nothing) Then
                copy.AddEntry(pair.Key, pair.Value)
            Else
                copy.AddEntry(pair.Key, DirectCast(DirectCast(pair.Value, ICloneable).Clone(), TValue))
            End If
        Next
        copy.DisposeValues = Me.DisposeValues AndAlso hasCloneable
        Return copy
    End Function

    Public Function GetKeyList() As ManagedArrayList(Of TKey)
        Dim index As Integer
        ' With fixedLength False this constructor sets Count to EntryCount and makes the list
        ' non-growable. The loop therefore fills preallocated slots by index instead of appending,
        ' and the keys follow the dictionary's enumeration order.
        Dim list As New ManagedArrayList(Of TKey)(Me.EntryCount, False, False)
        Dim key As TKey
        For Each key In Me.AllKeys
            list(index) = key
            index += 1
        Next
        Return list
    End Function

    ''' <summary>
    ''' A duplicate key throws ArgumentException, as Dictionary.Add does.
    ''' </summary>
    Public Sub AddEntry(ByVal key As TKey, ByVal value As TValue) Implements IKeyedStore(Of TKey, TValue).Add
        MyBase.Add(key, value)
    End Sub

    Public Function HasKey(ByVal key As TKey) As Boolean
        Return MyBase.ContainsKey(key)
    End Function

    Public ReadOnly Property EntryCount() As Integer Implements IKeyedStore(Of TKey, TValue).Count
        Get
            Return MyBase.Count
        End Get
    End Property

    Public ReadOnly Property AllKeys() As IEnumerable(Of TKey) Implements IKeyedStore(Of TKey, TValue).Keys
        Get
            Return MyBase.Keys
        End Get
    End Property

    ''' <summary>
    ''' Getting a missing key throws KeyNotFoundException. Setting a missing key adds it, and
    ''' setting an existing key replaces its value without disposing the old one.
    ''' </summary>
    Public Property Entry(ByVal key As TKey) As TValue Implements IKeyedStore(Of TKey, TValue).Item
        Get
            Return MyBase.Item(key)
        End Get
        Set(ByVal value As TValue)
            MyBase.Item(key) = value
        End Set
    End Property

    ''' <summary>
    ''' arrayIndex is the first position written in target, which must have room for every key from
    ''' there.
    ''' </summary>
    Public Sub CopyKeysTo(ByVal target() As TKey, ByVal arrayIndex As Integer) Implements IKeyedStore(Of TKey, TValue).CopyKeysTo
        MyBase.Keys.CopyTo(target, arrayIndex)
    End Sub

    Public ReadOnly Property AllValues() As IEnumerable(Of TValue) Implements IKeyedStore(Of TKey, TValue).Values
        Get
            Return MyBase.Values
        End Get
    End Property

End Class
