''' <summary>
''' Has no state of its own, and constructing it does nothing.
''' </summary>
Friend Class SetupReserve

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The folder of the setup program. With True it ends with a separator, so a file name can be
    ''' appended.
    ''' </summary>
    Public Shared Function GetBaseFolder(ByVal withSeparator As Boolean) As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar)
        If withSeparator Then
            Return folder & System.IO.Path.DirectorySeparatorChar
        End If
        Return folder
    End Function

    Public Shared Function FileExists(ByVal path As String) As Boolean
        Return System.IO.File.Exists(path)
    End Function

End Class
