''' <summary>
''' Stand-in for hidden strings. The program hides these texts from a reader; none is decoded here, and each
''' accessor returns String.Empty.
''' </summary>
Friend Class BlobStrings

    Public Shared Function BlobText000() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText001() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText002() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText003() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText004() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText007() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText008() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText009() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText018() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText019() As String
        Return String.Empty
    End Function

    Public Shared Function BlobText046() As String
        Return String.Empty
    End Function

End Class
