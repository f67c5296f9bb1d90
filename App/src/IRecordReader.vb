''' <summary>
''' This inherits IDisposable, so every reader, including each IRecordSet, should be disposed after
''' use, for example in a Using block.
''' </summary>
Friend Interface IRecordReader
    Inherits System.IDisposable

    ReadOnly Property GetFieldValue(ByVal index As Integer) As ColumnDefinition
    ''' <summary>
    ''' row and key are Short, so converting an Integer above 32767 to pass here raises
    ''' OverflowException under VB's default checked conversion.
    ''' </summary>
    ReadOnly Property GetFieldValueByKey(ByVal row As Short, ByVal key As Short) As ColumnDefinition
    ReadOnly Property FindKeyIndex(ByVal row As Short, ByVal key As Short) As Integer
    ReadOnly Property FieldCount() As Integer
    ReadOnly Property Length() As Integer
    ReadOnly Property GetRow(ByVal index As Integer) As ValueSequence
    Sub Write(ByVal value As ColumnDefinition, ByVal flush As Boolean)
    ''' <summary>
    ''' This Write overload takes a key, a type and a size instead of a ColumnDefinition. size is also
    ''' Short, capped at 32767.
    ''' </summary>
    Sub Write(ByVal key As Short, ByVal dataType As RENVEDOR.Common.RENVEDORDefine.DataTypes, ByVal size As Short, ByVal flush As Boolean)
    Sub Store(ByVal cell As ValueSequence, ByVal replace As Boolean, ByVal notify As Boolean, ByVal flush As Boolean)
    Sub Seek(ByVal index As Integer, ByVal relative As Boolean)
    Sub Skip(ByVal start As Integer, ByVal count As Integer, ByVal forward As Boolean)
    Sub Commit()
    Sub Restore(ByVal discard As Boolean)
    Function Read(ByVal index As Integer) As ValueSequence
    Sub ReadBatch(ByVal indexes As Integer(), ByVal flags As Boolean(), ByVal start As Integer, ByVal count As Integer)
    ReadOnly Property Offsets() As Integer()
    Function Search(ByVal value As Object, ByVal column As Integer) As ValueSequence
    Function Match(ByVal value As Object, ByVal column As Integer, ByVal exact As Boolean) As Integer
    Function Resolve(ByVal value As Object, ByVal column As Integer) As Reference
    ''' <summary>
    ''' The multi-column Match takes values and columns as two separate arrays, and the signature
    ''' does not tie their lengths together.
    ''' </summary>
    Function Match(ByVal values As Object(), ByVal columns As Integer()) As Integer
    Function Collect(ByVal value As Object, ByVal column As Integer) As ValueSequence()
    Function Rank(ByVal value As Object, ByVal column As Integer) As Integer()
    Sub Remove(ByVal index As Integer)
    ReadOnly Property Cells() As ValueSequence()
    Property Label() As String
    ''' <summary>
    ''' offset is Long but count is Integer, so count stays within Int32 even when the stream is
    ''' longer.
    ''' </summary>
    Function BeginRead(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean, ByVal keepOpen As Boolean, ByVal async As Boolean) As OperationResult
    Function BeginReadRange(ByVal stream As IStreamWrapper, ByVal offset As Long, ByVal start As Long, ByVal length As Long, ByVal context As RequestContext, ByVal count As Integer, ByVal validate As Boolean) As OperationResult
End Interface
