''' <summary>
''' This inherits IRecordReader and therefore IDisposable, so record sets need disposing just like
''' readers.
''' </summary>
Friend Interface IRecordSet
    Inherits IRecordReader

    Property Scale() As Short
    Property Layout() As RecordFormat
    ReadOnly Property Indexes() As Integer()
    Sub Assign(ByVal index As Integer)
    Sub Assign(ByVal indexes As Integer())
    Sub Insert(ByVal index As Integer, ByVal cell As Cell, ByVal replace As Boolean, ByVal notify As Boolean)
    Function IndexOf(ByVal cell As Cell) As Integer
    Function IndexOf(ByVal value As Object) As Integer
    Sub Rewind()
    ''' <summary>
    ''' position is passed ByRef, so this overload may overwrite the caller's Cursor.
    ''' </summary>
    Sub Rewind(ByRef position As Cursor)
    Function ReadAt(ByVal index As Integer, ByVal advance As Boolean) As Cell
    Function Compare(ByVal ascending As Boolean, ByVal ignoreCase As Boolean) As Integer
    Function Lookup(ByVal keys As Object(), ByVal defaultValue As Object) As Object
    Property Capacity() As Integer
    Sub Compact()
    Sub Prune()
    ''' <summary>
    ''' rebuild is an argument of the property itself, so it has to be supplied on every read.
    ''' </summary>
    ReadOnly Property GetIndexPairs(ByVal rebuild As Boolean) As IdTable(Of Integer, Integer())
    Sub Truncate()
    Sub Refresh()
    Sub Flush()
    Property IsLocked() As Boolean
    Sub Move(ByVal fromIndex As Integer, ByVal toIndex As Integer)
    ''' <summary>
    ''' Move and Slice have single-index and array overloads, so a one-element array and a plain
    ''' Integer select different overloads.
    ''' </summary>
    Sub Move(ByVal fromIndex As Integer, ByVal toIndexes As Integer())
    Sub Swap(ByVal firstIndex As Integer, ByVal secondIndex As Integer)
    Sub Sort()
    Function Find(ByVal key As Integer) As Integer
    ReadOnly Property First() As Cell
    ReadOnly Property Last() As Cell
    Sub Configure(ByVal cached As Boolean, ByVal [shared] As Boolean)
    Function Slice(ByVal index As Integer) As Cell()
    Function Slice(ByVal indexes As Integer()) As Cell()
End Interface
