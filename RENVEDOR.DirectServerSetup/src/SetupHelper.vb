''' <summary>
''' Has no state of its own, and constructing it does nothing.
''' </summary>
Friend Class SetupHelper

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

    ''' <summary>
    ''' Formats a number with digits decimals, grouped when groupDigits is True. -1 takes the
    ''' system's decimals and -2 the number's own, which FormatNumber does not take.
    ''' </summary>
    Public Shared Function FormatValue(ByVal value As Object, ByVal digits As Integer, ByVal groupDigits As Boolean) As String
        Dim group As TriState = TriState.False
        If groupDigits Then
            group = TriState.True
        End If
        If digits = -2 Then
            Return CDbl(value).ToString(If(groupDigits, "#,##0.##########", "0.##########"))
        End If
        Return FormatNumber(value, digits, TriState.UseDefault, TriState.UseDefault, group)
    End Function

    Public Shared Function FileExists(ByVal path As String) As Boolean
        Return System.IO.File.Exists(path)
    End Function

    ''' <summary>
    ''' The entries of the server's share: the files and folders of the saved database folder, or
    ''' of the base folder when none is saved. Info is the entry's full path; a folder has Size 0.
    ''' </summary>
    Public Shared Function GetShareEntries() As ManagedArrayList(Of SetupTypes.ShareEntry)
        Dim entries As New ManagedArrayList(Of SetupTypes.ShareEntry)(False)
        Dim entry As SetupTypes.ShareEntry
        Dim folder As String = AppConfig.GetSetting(AppConfig.DatabaseFolderKey)
        If folder = String.Empty Then
            folder = GetBaseFolder(False)
        End If
        If Not System.IO.Directory.Exists(folder) Then
            Return entries
        End If
        For Each info As System.IO.FileSystemInfo In New System.IO.DirectoryInfo(folder).GetFileSystemInfos()
            entry = New SetupTypes.ShareEntry
            entry.Name = info.Name
            entry.Info = info.FullName
            If TypeOf info Is System.IO.FileInfo Then
                entry.Kind = SetupTypes.EntryKind.File
                entry.Size = DirectCast(info, System.IO.FileInfo).Length
            Else
                entry.Kind = SetupTypes.EntryKind.Folder
            End If
            entries.Append(entry)
        Next
        Return entries
    End Function

End Class
