''' <summary>
''' Holds one private Boolean flag, m_isConfigured, as its only state.
''' </summary>
Friend Class ConfigurationState

  Private m_isConfigured As Boolean

End Class
