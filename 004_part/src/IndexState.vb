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

End Class
