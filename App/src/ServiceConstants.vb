Imports System.ServiceProcess

Friend Class ServiceConstants

    Public Shared ReadOnly DisplayName As String
    Public Shared ReadOnly Description As String
    Public Shared ReadOnly ServiceKey As String
    Public Shared ReadOnly ServiceName As String
    Public Shared ReadOnly EventSourceName As String
    Public Shared ReadOnly DataFolderName As String
    Public Shared ReadOnly ConfigSectionName As String

    Private Shared _WaitSeconds As Integer

    Private Shared _Service As ServiceBase

    Private Shared _Settings As ServiceSettings

    Shared Sub New()
        DisplayName = StringBlobTable.α()
        Description = StringBlobTable.α()
        ServiceKey = StringBlobTable.BlobTextAt486Len36()
        ServiceName = StringBlobTable.α()
        EventSourceName = StringBlobTable.BlobTextAt58Len32()
        DataFolderName = StringBlobTable.BlobTextAt3570Len42()
        ConfigSectionName = StringBlobTable.BlobTextAt3266Len52()
        _WaitSeconds = 180
        _Settings = New ServiceSettings()
    End Sub

End Class
