''' <summary>
''' Stand-in: stands for text that the program hides from a reader. Nothing is decoded here;
''' every accessor returns String.Empty.
''' </summary>
Friend Class StringTable

    Friend Shared Function TextAt1902Len10() As String
        Return String.Empty
    End Function

    Friend Shared Function SuffixText() As String
        Return String.Empty
    End Function

    Friend Shared Function TextAt1508Len10() As String
        Return String.Empty
    End Function

    Friend Shared Function TextAt1416Len10() As String
        Return String.Empty
    End Function

End Class
