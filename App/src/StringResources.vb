''' <summary>
''' Stand-in: stands for text that the program hides from a reader. Nothing is decoded here;
''' every accessor returns String.Empty.
''' </summary>
Friend Class StringResources

    Friend Shared Function DecodeText079() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText080() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText081() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText082() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText083() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText084() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText085() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText086() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText087() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText088() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText089() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText090() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText091() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText092() As String
        Return String.Empty
    End Function

    Friend Shared Function DecodeText093() As String
        Return String.Empty
    End Function

End Class
