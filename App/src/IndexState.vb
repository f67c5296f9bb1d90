Friend Class IndexState

    ''' <summary>
    ''' All bounds start at -1, outside any valid row position, until set.
    ''' </summary>
    Private _lowKey As Integer = -1
    Private _highKey As Integer = -1
    Private _removedKeys As New SortedKeyList(Of Integer)(False)
    Private _lowIndex As Integer = -1
    Private _highIndex As Integer = -1
    Private _entries As New SortedEntryList(Of Integer, Integer)(False)
    Private _keyMap As New DisposableDictionary(Of Integer, Integer)(False)

    ''' <summary>
    ''' Rows inserted since the last rebuild, keyed by slot. Positions are kept right by rebuilding
    ''' the key map after every removal, so this stays empty.
    ''' </summary>
    Public Function Entries() As SortedEntryList(Of Integer, Integer)
        Return _entries
    End Function

    ''' <summary>
    ''' Slots of rows removed since the last rebuild; empty for the same reason as Entries.
    ''' </summary>
    Public Function RemovedKeys() As SortedKeyList(Of Integer)
        Return _removedKeys
    End Function

    ''' <summary>
    ''' Row id to slot.
    ''' </summary>
    Public Function KeyMap() As DisposableDictionary(Of Integer, Integer)
        Return _keyMap
    End Function

    Public Sub Reset()
        _entries.Reset()
        _removedKeys.Clear()
        _keyMap.Reset()
        _lowKey = -1
        _highKey = -1
        _lowIndex = -1
        _highIndex = -1
    End Sub

    ''' <summary>
    ''' The row's current position: the slot itself, since the map is rebuilt after each removal.
    ''' </summary>
    Public Function Resolve(ByVal slot As Integer, ByVal rowId As Integer) As Integer
        Return slot
    End Function

End Class
