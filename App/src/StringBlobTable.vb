''' <summary>
''' Stand-in: stands for text that the program hides from a reader. Nothing is decoded here;
''' every accessor returns String.Empty.
''' </summary>
Friend Class StringBlobTable

    Friend Shared Function α() As String
        Return String.Empty
    End Function

    Friend Shared Function BlobTextAt486Len36() As String
        Return String.Empty
    End Function

    Friend Shared Function BlobTextAt58Len32() As String
        Return String.Empty
    End Function

    Friend Shared Function BlobTextAt3570Len42() As String
        Return String.Empty
    End Function

    Friend Shared Function BlobTextAt3266Len52() As String
        Return String.Empty
    End Function

End Class
