Partial Friend Class BackupInfoForm

    ''' <summary>
    ''' A dialog for one backup record.
    ''' </summary>
    Public Sub New(ByVal record As AppConfig.BackupRecord)
        Me.New()
        _backupRecord = record
    End Sub

    ''' <summary>
    ''' Lists the record's files that exist: backup time, path, file date and size.
    ''' </summary>
    Private Sub ShowBackupFiles()
        Dim item As System.Windows.Forms.ListViewItem
        Dim info As System.IO.FileInfo
        ListView1.Items.Clear()
        If _backupRecord.Files Is Nothing Then
            Return
        End If
        For Each path As String In _backupRecord.Files
            info = New System.IO.FileInfo(path)
            If info.Exists Then
                item = ListView1.Items.Add(lblBackupDateTime.Text)
                item.SubItems.Add(path)
                item.SubItems.Add(info.LastWriteTime.ToString(ArrayHelpers.DateTimeFormat))
                item.SubItems.Add(info.Length.ToString())
            End If
        Next
    End Sub

End Class
