Partial Friend Class IndexState

    ''' <summary>
    ''' The start, end, low and high indexes begin at -1. The lists and row map are created empty
    ''' with each instance.
    ''' </summary>
    Private _startIndex As Integer = -1
    Private _endIndex As Integer = -1
    Private _keyList As SortedKeyList(Of Integer) = New SortedKeyList(Of Integer)(False)
    Private _lowIndex As Integer = -1
    Private _highIndex As Integer = -1
    Private _pairList As SortedPairList(Of Integer, Integer) = New SortedPairList(Of Integer, Integer)(False)
    Private _rowMap As IdTable(Of Integer, Integer) = New IdTable(Of Integer, Integer)(False)

End Class
