''' <summary>
''' The entries ItemListForm lists and their display texts.
''' </summary>
Friend Class ListHelper

    ''' <summary>
    ''' The share's entries, unfiltered; the note is the entry's Info.
    ''' </summary>
    Public Shared Function GetEntries() As ManagedArrayList(Of ArrayHelpers.ListEntry)
        Dim shareEntries As ManagedArrayList(Of ArrayHelpers.ShareEntry) = SetupReserve.GetShareEntries()
        Dim entries As New ManagedArrayList(Of ArrayHelpers.ListEntry)(False)
        Dim entry As ArrayHelpers.ListEntry
        For idx As Integer = 0 To shareEntries.Count - 1
            entry = New ArrayHelpers.ListEntry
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
    Public Shared Function ToDisplayText(ByVal kind As ArrayHelpers.EntryKind) As String
        If kind = ArrayHelpers.EntryKind.File Then
            Return Localizer.GetResource(ArrayHelpers.ResourceKey.FileAndFolder, ArrayHelpers.TextIndex.File)
        ElseIf kind = ArrayHelpers.EntryKind.Folder OrElse kind = ArrayHelpers.EntryKind.SharedFolder Then
            Return Localizer.GetResource(ArrayHelpers.ResourceKey.FileAndFolder, ArrayHelpers.TextIndex.Folder)
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' The size in megabytes, as FileListForm shows it.
    ''' </summary>
    Public Shared Function ToDisplayText(ByVal size As Long) As String
        Return ObjectHelper.RoundSize(size / 1000000.0).ToString(ArrayHelpers.SizeFormat)
    End Function

End Class
