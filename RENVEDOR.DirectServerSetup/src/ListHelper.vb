''' <summary>
''' The entries ItemListForm lists and their display texts.
''' </summary>
Friend Class ListHelper

    ''' <summary>
    ''' The share's entries, unfiltered; the note is the entry's Info.
    ''' </summary>
    Public Shared Function GetEntries() As ManagedArrayList(Of SetupTypes.ListEntry)
        Dim shareEntries As ManagedArrayList(Of SetupTypes.ShareEntry) = SetupHelper.GetShareEntries()
        Dim entries As New ManagedArrayList(Of SetupTypes.ListEntry)(False)
        Dim entry As SetupTypes.ListEntry
        For idx As Integer = 0 To shareEntries.Count - 1
            entry = New SetupTypes.ListEntry
            entry.Name = shareEntries(idx).Name
            entry.Category = shareEntries(idx).Kind
            entry.Size = shareEntries(idx).Size
            entry.Note = shareEntries(idx).Info
            entries.Append(entry)
        Next
        Return entries
    End Function

    ''' <summary>
    ''' File for a file, Folder for a folder or shared folder, else empty.
    ''' </summary>
    Public Shared Function ToDisplayText(ByVal kind As SetupTypes.EntryKind) As String
        If kind = SetupTypes.EntryKind.File Then
            Return Localizer.GetResource(SetupTypes.ResourceKey.FileAndFolder, SetupTypes.TextIndex.File)
        ElseIf kind = SetupTypes.EntryKind.Folder OrElse kind = SetupTypes.EntryKind.SharedFolder Then
            Return Localizer.GetResource(SetupTypes.ResourceKey.FileAndFolder, SetupTypes.TextIndex.Folder)
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' The size in megabytes, as FileListForm shows it.
    ''' </summary>
    Public Shared Function ToDisplayText(ByVal size As Long) As String
        Return ObjectHelper.RoundSize(size / 1000000.0).ToString(SetupTypes.SizeFormat)
    End Function

End Class
