''' <summary>
''' Dictionary(Of TKey, TValue) exposed as IKeyedCollection that can own its values: with
''' disposeValues set, Reset disposes all non-Nothing values before clearing, and Remove disposes
''' the removed value. ContainsKey, Add and Remove are Shadows, so they run only through a
''' DisposableDictionary or IKeyedCollection reference. Called through a Dictionary reference,
''' Remove disposes nothing.
''' </summary>
Friend Class DisposableDictionary(Of TKey, TValue)
    Inherits Dictionary(Of TKey, TValue)
    Implements IKeyedCollection(Of TKey, TValue)


    ''' <summary>
    ''' When True, every value must implement IDisposable, or the DirectCast in Reset throws
    ''' InvalidCastException.
    ''' </summary>
    Protected _disposeValues As Boolean


    Public Sub New(ByVal disposeValues As Boolean)
        _disposeValues = disposeValues
    End Sub

    Public Sub Reset() Implements IResettable.Reset
        If _disposeValues Then
            Dim value As TValue
            ' Every non-Nothing value is disposed first; Clear then drops all entries.
            For Each value In Me.Values
                If value IsNot Nothing Then
                    DirectCast(value, IDisposable).Dispose()
                End If
            Next
        End If
        MyBase.Clear()
    End Sub

    Public Shadows Function ContainsKey(ByVal key As TKey) As Boolean Implements IKeyedCollection(Of TKey, TValue).ContainsKey
        Return MyBase.ContainsKey(key)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim isCloneable As Boolean = False
        Dim modeDecided As Boolean = False
        ' A shallow copy never owns its values, so resetting it leaves shared items undisposed; a
        ' deep copy owns its cloned values as this dictionary owns its own.
        Dim copy As New DisposableDictionary(Of TKey, TValue)(False)
        Dim kvpair As KeyValuePair(Of TKey, TValue)
        ' The dictionary's enumeration order decides which value is seen first; the first
        ' non-Nothing one chooses between a deep and a shallow copy, and the Nothing values before
        ' it are copied as Nothing.
        For Each kvpair In Me
            If Not modeDecided AndAlso Not kvpair.Value Is Nothing Then
                modeDecided = True
                If TypeOf kvpair.Value Is ICloneable Then
                    isCloneable = True
                End If
            End If
            ' In deep mode each later non-Nothing value is cloned, and one that is not ICloneable
            ' throws InvalidCastException.
            If isCloneable AndAlso kvpair.Value IsNot Nothing Then
                copy.Add(kvpair.Key, DirectCast(CType(kvpair.Value, ICloneable).Clone, TValue))
            Else
                copy.Add(kvpair.Key, kvpair.Value)
            End If
        Next
        ' The copy owns its values only when they were cloned and this dictionary owns its own.
        copy._disposeValues = _disposeValues AndAlso isCloneable
        Return copy
    End Function

    Public Function GetKeyList() As BufferList(Of TKey)
        Dim i As Integer
        ' A fixed BufferList of exactly Size() items, filled in the order Keys enumerates.
        Dim returnList As New BufferList(Of TKey)(Me.Size(), False, False)
        Dim key As TKey
        i = 0
        For Each key In Me.GetKeys()
            returnList(i) = key
            i += 1
        Next
        Return returnList
    End Function

    Public Shadows Sub Add(ByVal key As TKey, ByVal value As TValue) Implements IKeyedCollection(Of TKey, TValue).Add
        MyBase.Add(key, value)
    End Sub

    Public Shadows Function Remove(ByVal key As TKey) As Boolean Implements IKeyedCollection(Of TKey, TValue).Remove
        If _disposeValues Then
            Dim value As TValue = Nothing
            ' The value is disposed before removal; a missing key disposes nothing and returns
            ' False.
            If Me.TryGetValue(key, value) AndAlso value IsNot Nothing Then
                DirectCast(value, IDisposable).Dispose()
            End If
        End If
        Return MyBase.Remove(key)
    End Function

    Public Function Size() As Integer
        Return Count
    End Function

    Public Function GetValue(ByVal key As TKey) As TValue
        ' A missing key throws KeyNotFoundException from the dictionary indexer.
        Return MyBase.Item(key)
    End Function

    Public Sub SetValue(ByVal key As TKey, ByVal value As TValue)
        ' Adds or replaces; a replaced value is not disposed.
        MyBase.Item(key) = value
    End Sub

    Public Function GetKeys() As IEnumerable(Of TKey)
        Return Keys
    End Function

    Public Sub CopyKeysTo(ByVal array() As TKey, ByVal arrayIndex As Integer) Implements IKeyedCollection(Of TKey, TValue).CopyTo
        Keys.CopyTo(array, arrayIndex)
    End Sub

    Public Function GetValues() As IEnumerable(Of TValue)
        Return Values
    End Function

    Private ReadOnly Property KeyedCount() As Integer Implements IKeyedCollection(Of TKey, TValue).Count
        Get
            Return Size()
        End Get
    End Property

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
End Class
