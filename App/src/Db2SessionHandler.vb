Imports IBM.Data.DB2

Friend Class Db2SessionHandler
    Inherits DbHandlerBase

    Private isOpen As Boolean
    Private retryCount As Integer
    ''' <summary>
    ''' Each instance keeps its own DB2Transaction, unlike the Shared fields below.
    ''' </summary>
    Private transaction As DB2Transaction
    ''' <summary>
    ''' Shared, so all instances see these same two lists and one lock holder.
    ''' </summary>
    Private Shared sessionIds As New BufferList(Of Integer)(False)
    Private Shared connections As New BufferList(Of AppConfig.ConnectionInfo)(False)
    Private Shared gate As New SyncHolder()

End Class
