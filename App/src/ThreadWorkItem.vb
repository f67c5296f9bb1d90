Friend Class ThreadWorkItem

    Private _Sync As SyncHolder

    Private _Process As System.Threading.Thread

    Public Sub New()
        _Sync = New SyncHolder()
    End Sub

End Class
