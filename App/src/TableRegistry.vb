Friend Class TableRegistry

    Public Class TableEntry
    End Class

End Class
