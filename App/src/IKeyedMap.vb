''' <summary>
''' IRecordSet declares members with these same names but does not inherit this interface.
''' </summary>
Friend Interface IKeyedMap(Of TKey, TValue)
    Inherits IKeyedCollection(Of TKey, TValue)

    Property IsLocked() As Boolean
    Sub Compact()
    Sub Prune()
    Sub Refresh()
    Sub Flush()
End Interface
