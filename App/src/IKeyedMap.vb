''' <summary>
''' Extends IKeyedCollection with a lock switch and with begin and end calls for indexing and shared
''' access.
''' </summary>
Friend Interface IKeyedMap(Of TKey, TValue)
    Inherits IKeyedCollection(Of TKey, TValue)

    Property IsLockEnabled() As Boolean
    Sub BeginIndexing()
    Sub EndIndexing()
    Sub BeginSharedAccess()
    Sub EndSharedAccess()
End Interface
