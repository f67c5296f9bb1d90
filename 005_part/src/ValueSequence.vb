Friend Class ValueSequence
  Implements ICloneable

  Private m_values As ObjectBuffer(Of Object)
  Private m_position As Short = Short.MinValue
  Private m_isChanged As Boolean

  Public Sub New(ByVal rowId As Integer, ByVal fieldCount As Integer)
    ' Slot 0 holds the row id, so field values sit after it. For example, a fieldCount of 3 needs
    ' 4 slots.
    m_values = New ObjectBuffer(Of Object)(fieldCount + 1, False, False)
    m_values.SetItem(0, rowId)
  End Sub

  Private Sub New(ByVal values As ObjectBuffer(Of Object))
    m_values = values
  End Sub

  Public Function Clone() As Object Implements ICloneable.Clone
    ' Only the buffer is passed, so the clone starts with m_position at Short.MinValue and
    ' m_isChanged set to False.
    Return New ValueSequence(DirectCast(m_values.Clone(), ObjectBuffer(Of Object)))
  End Function

End Class
