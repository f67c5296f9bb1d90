''' <summary>
''' Extends IRecordSet's base reader with key columns, positional Insert, BeginEdit and EndEdit,
''' cursor rewinding, per-row column flags and lock and shared-access toggles. It declares the same
''' IsLockEnabled, BeginIndexing, EndIndexing, BeginSharedAccess and EndSharedAccess members as
''' IKeyedMap without inheriting that interface.
''' </summary>
Friend Interface IRecordSet
    Inherits IRecordReader

    Property Scale() As Short
    Property SortMode() As GameData.SortOrder
    ReadOnly Property KeyColumns() As Integer()
    ''' <summary>
    ''' Key columns can be set as one column or as an array, while KeyColumns reads them back as an
    ''' array.
    ''' </summary>
    Sub SetKeyColumns(ByVal column As Integer)
    Sub SetKeyColumns(ByVal columns As Integer())
    Sub Insert(ByVal index As Integer, ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean)
    Function IndexOf(ByVal row As ValueSequence) As Integer
    Function IndexOf(ByVal value As Object) As Integer
    Sub Rewind()
    ''' <summary>
    ''' This Rewind overload takes a GameData.Cursor ByRef, so the implementation can change the
    ''' caller's variable.
    ''' </summary>
    Sub Rewind(ByRef position As GameData.Cursor)
    Function BeginEdit(ByVal index As Integer, ByVal editing As Boolean) As ValueSequence
    Function EndEdit(ByVal cancel As Boolean, ByVal unused As Boolean) As Integer
    Function Lookup(ByVal keys As Object(), ByVal defaultValue As Object) As Object
    Property Capacity() As Integer
    Sub BeginIndexing()
    Sub EndIndexing()
    ''' <summary>
    ''' FlaggedColumns returns a DisposableDictionary from Integer to Integer array, and takes a
    ''' withLock flag.
    ''' </summary>
    ReadOnly Property FlaggedColumns(ByVal withLock As Boolean) As DisposableDictionary(Of Integer, Integer())
    Sub MarkFieldCount()
    Sub BeginSharedAccess()
    Sub EndSharedAccess()
    Property IsLockEnabled() As Boolean
    Sub Flag(ByVal rowId As Integer, ByVal column As Integer)
    Sub Flag(ByVal rowId As Integer, ByVal columns As Integer())
    Sub Unflag(ByVal rowId As Integer, ByVal column As Integer)
    Sub ReleaseOwnership()
    Function Find(ByVal rowId As Integer) As Integer
    ReadOnly Property StoredRow() As ValueSequence
    ReadOnly Property EditedRow() As ValueSequence
    Sub Configure(ByVal cached As Boolean, ByVal [shared] As Boolean)
    Function Slice(ByVal index As Integer) As ValueSequence()
    Function Slice(ByVal indexes As Integer()) As ValueSequence()
End Interface
