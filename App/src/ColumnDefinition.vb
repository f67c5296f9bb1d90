Imports RENVEDOR.Common.RENVEDORDefine

Friend Class ColumnDefinition

  Private m_id As Short
  Private m_size As Short
  Private m_dataType As DataTypes
  Private m_isTracked As Boolean
  Private m_defaultValue As Object

  ''' <summary>
  ''' The field id, the first half of the field key.
  ''' </summary>
  Public Property Id() As Short
    Get
      Return m_id
    End Get
    Set(ByVal value As Short)
      m_id = value
    End Set
  End Property

  ''' <summary>
  ''' The second half of the field key.
  ''' </summary>
  Public Property Size() As Short
    Get
      Return m_size
    End Get
    Set(ByVal value As Short)
      m_size = value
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
  Public Property IsTracked() As Boolean
    Get
      Return m_isTracked
    End Get
    Set(ByVal value As Boolean)
      m_isTracked = value
    End Set
  End Property

End Class
