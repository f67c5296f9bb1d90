Partial Friend Class ServiceSettings

    Private _IsUpdated As Boolean

    Private _logFileName As String

    ''' <summary>
    ''' Held as a String rather than a Date, so no date parsing happens here.
    ''' </summary>
    Private _updateDateTime As String
End Class
