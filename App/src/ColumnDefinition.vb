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

  ''' <summary>
  ''' The field id, the first half of the field key.
  ''' </summary>
  Public Property Id() As Short
    Get
      Return m_index
    End Get
    Set(ByVal value As Short)
      m_index = value
    End Set
  End Property

  ''' <summary>
  ''' The second half of the field key.
  ''' </summary>
  Public Property Size() As Short
    Get
      Return m_ordinal
    End Get
    Set(ByVal value As Short)
      m_ordinal = value
    End Set
  End Property

  Public Property DataType() As DataTypes
    Get
      Return m_dataType
    End Get
    Set(ByVal value As DataTypes)
      m_dataType = value
    End Set
  End Property

  ''' <summary>
  ''' A tracked field: the record set disposes a value of it that an edit replaces.
  ''' </summary>
  Public Property IsKey() As Boolean
    Get
      Return m_isKey
    End Get
    Set(ByVal value As Boolean)
      m_isKey = value
    End Set
  End Property

End Class
