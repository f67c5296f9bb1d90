''' <summary>
''' Holds one row: slot 0 keeps the row id, and slots 1 to fieldCount keep the field values. The
''' comparers in Common.vb read fields through GetItemValue by zero-based column. Clone wraps
''' m_values.Clone() in a new sequence.
''' </summary>
Friend Class ValueSequence
  Implements ICloneable

  Private m_values As BufferList(Of Object)
  Private m_position As Short = Short.MinValue
  Private m_isChanged As Boolean

  Public Sub New(ByVal rowId As Integer, ByVal fieldCount As Integer)
    ' One extra slot holds the id, so 4 fields need 5 slots and column 3 lives in slot 4.
    m_values = New BufferList(Of Object)(fieldCount + 1, False, False)
    m_values.SetAt(rowId, 0)
  End Sub

  Private Sub New(ByVal values As BufferList(Of Object))
    m_values = values
  End Sub

  Public ReadOnly Property RowId() As Integer
    Get
      Return CInt(m_values(0))
    End Get
  End Property

  ''' <summary>
  ''' Field values by catalog index: field i sits in slot i + 1.
  ''' </summary>
  Default Public Property Item(ByVal column As Integer) As Object
    Get
      Return m_values(column + 1)
    End Get
    Set(ByVal value As Object)
      m_values(column + 1) = value
    End Set
  End Property

  Public Function GetItemValue(ByVal column As Integer) As Object
    Return Item(column)
  End Function

  Public Function Clone() As Object Implements ICloneable.Clone
    Return New ValueSequence(DirectCast(m_values.Clone(), BufferList(Of Object)))
  End Function

End Class
