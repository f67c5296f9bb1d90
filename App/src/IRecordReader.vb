''' <summary>
''' Declares a table of ValueSequence rows whose fields are ColumnDefinition values, with members to
''' add fields and to store, read, remove, sort and search rows. Fields can be reached by position
''' or by a pair of Short ids, fieldId and keyId. The search members take a value and a column index
''' and return a row, a position, a Reference, an array of rows or an Integer array. It inherits
''' IDisposable, and its BeginRead members take an IStreamWrapper, an offset and a RequestContext
''' and report an OperationResult.
''' </summary>
Friend Interface IRecordReader
    Inherits System.IDisposable

    ReadOnly Property FieldAt(ByVal index As Integer) As ColumnDefinition
    ReadOnly Property FieldByKey(ByVal fieldId As Short, ByVal keyId As Short) As ColumnDefinition
    ReadOnly Property FindKeyIndex(ByVal fieldId As Short, ByVal keyId As Short) As Integer
    ReadOnly Property FieldCount() As Integer
    ReadOnly Property Length() As Integer
    ReadOnly Property GetRow(ByVal index As Integer) As ValueSequence
    Sub AddField(ByVal value As ColumnDefinition, ByVal resetTracking As Boolean)
    ''' <summary>
    ''' This AddField overload takes a field key and a type instead of a ColumnDefinition.
    ''' </summary>
    Sub AddField(ByVal fieldId As Short, ByVal dataType As RENVEDOR.Common.RENVEDORDefine.DataTypes, ByVal keyId As Short, ByVal tracked As Boolean)
    Sub Store(ByVal row As ValueSequence, ByVal notify As Boolean, ByVal validate As Boolean, ByVal replace As Boolean)
    Sub RemoveAt(ByVal index As Integer, ByVal dispose As Boolean)
    Sub RemoveRange(ByVal start As Integer, ByVal count As Integer, ByVal dispose As Boolean)
    Sub ClearRows()
    Sub Reset(ByVal clearAll As Boolean)
    Function Read(ByVal index As Integer) As ValueSequence
    ''' <summary>
    ''' ReadBatch takes an Integer array of indexes and a Boolean array of flags, together with a
    ''' start and a count.
    ''' </summary>
    Sub ReadBatch(ByVal indexes As Integer(), ByVal flags As Boolean(), ByVal start As Integer, ByVal count As Integer)
    ReadOnly Property SortColumns() As Integer()
    Function Search(ByVal value As Object, ByVal column As Integer) As ValueSequence
    Function Match(ByVal value As Object, ByVal column As Integer, ByVal exact As Boolean) As Integer
    Function Resolve(ByVal value As Object, ByVal column As Integer) As Reference
    ''' <summary>
    ''' This Match overload takes arrays of values and column indexes and has no exact flag, unlike
    ''' the single-column overload above.
    ''' </summary>
    Function Match(ByVal values As Object(), ByVal columns As Integer()) As Integer
    Function Collect(ByVal value As Object, ByVal column As Integer) As ValueSequence()
    Function Rank(ByVal value As Object, ByVal column As Integer) As Integer()
    Sub SortBy(ByVal column As Integer)
    ReadOnly Property Rows() As ValueSequence()
    Property Label() As String
    Function BeginRead(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean, ByVal keepOpen As Boolean, ByVal async As Boolean) As OperationResult
    ''' <summary>
    ''' BeginReadRange adds start and length Longs to the offset that BeginRead takes, but has no
    ''' keepOpen or async flag.
    ''' </summary>
    Function BeginReadRange(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal start As Long, ByVal length As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean) As OperationResult
End Interface
