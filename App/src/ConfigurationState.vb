Friend Class ConfigurationState

  ''' <summary>
  ''' This starts as False, the Boolean default, until it is assigned.
  ''' </summary>
  Private m_isConfigured As Boolean

End Class
