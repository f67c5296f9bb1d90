''' <summary>
''' This inherits IRecordReader and therefore IDisposable, so record sets need disposing just like
''' readers.
''' </summary>
Friend Interface IRecordSet
    Inherits IRecordReader

    Property Scale() As Short
    Property Layout() As GameData.SortOrder
    ReadOnly Property Indexes() As Integer()
    Sub Assign(ByVal index As Integer)
    Sub Assign(ByVal indexes As Integer())
    Sub Insert(ByVal index As Integer, ByVal cell As ValueSequence, ByVal replace As Boolean, ByVal notify As Boolean)
    Function IndexOf(ByVal cell As ValueSequence) As Integer
    Function IndexOf(ByVal value As Object) As Integer
    Sub Rewind()
    ''' <summary>
    ''' position is passed ByRef, so this overload may overwrite the caller's Cursor.
    ''' </summary>
    Sub Rewind(ByRef position As GameData.Cursor)
    Function ReadAt(ByVal index As Integer, ByVal advance As Boolean) As ValueSequence
    Function Compare(ByVal ascending As Boolean, ByVal ignoreCase As Boolean) As Integer
    Function Lookup(ByVal keys As Object(), ByVal defaultValue As Object) As Object
    Property Capacity() As Integer
    Sub Compact()
    Sub Prune()
    ''' <summary>
    ''' rebuild is an argument of the property itself, so it has to be supplied on every read.
    ''' </summary>
    ReadOnly Property GetIndexPairs(ByVal rebuild As Boolean) As DisposableDictionary(Of Integer, Integer())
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
    ReadOnly Property First() As ValueSequence
    ReadOnly Property Last() As ValueSequence
    Sub Configure(ByVal cached As Boolean, ByVal [shared] As Boolean)
    Function Slice(ByVal index As Integer) As ValueSequence()
    Function Slice(ByVal indexes As Integer()) As ValueSequence()
End Interface
