''' <summary>
''' Describes a keyed collection that enumerates as key/value pairs and also inherits IResettable
''' and ICloneable, with a settable Item by key, Add, ContainsKey and Remove.
''' </summary>
Friend Interface IKeyedCollection(Of TKey, TValue)
    Inherits IEnumerable(Of KeyValuePair(Of TKey, TValue)), IResettable, ICloneable

    ReadOnly Property Count() As Integer
    Property Item(ByVal key As TKey) As TValue
    Sub Add(ByVal key As TKey, ByVal value As TValue)
    Function ContainsKey(ByVal key As TKey) As Boolean
    Function Remove(ByVal key As TKey) As Boolean
    ReadOnly Property Keys() As IEnumerable(Of TKey)
    ReadOnly Property Values() As IEnumerable(Of TValue)
    Sub CopyTo(ByVal keys As TKey(), ByVal index As Integer)
End Interface
