Friend Class Definitions

    Public Enum DbMode
        None = 0
    End Enum

End Class
