Imports RENVEDOR.Common.RENVEDORDefine

Friend Class ColumnDefinition

  ''' <summary>
  ''' Both index and ordinal are Short, which caps them at 32767.
  ''' </summary>
  Private m_index As Short
  Private m_ordinal As Short
  Private m_dataType As DataTypes
  Private m_isKey As Boolean
  Private m_defaultValue As Object

End Class
