Friend Class ServiceSettings
    Inherits StateBase

    Private _IsUpdated As Boolean

    Private _logFileName As String

    Private _updateDateTime As String
End Class
