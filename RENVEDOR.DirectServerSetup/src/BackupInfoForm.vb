Partial Friend Class BackupInfoForm

    ''' <summary>
    ''' A dialog for one backup record.
    ''' </summary>
    Public Sub New(ByVal record As AppConfig.BackupRecord)
        Me.New()
        _backupRecord = record
    End Sub

    ''' <summary>
    ''' The record, with the folder chosen by Change.
    ''' </summary>
    Public ReadOnly Property BackupRecord() As AppConfig.BackupRecord
        Get
            Return _backupRecord
        End Get
    End Property

    ''' <summary>
    ''' Change picks another backup folder in ConnectionInfoForm; its files and its date become the
    ''' record's.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
        Dim contents As New AppConfig.ConnectionInfo
        Dim folder As String
        If _backupRecord.Files IsNot Nothing AndAlso _backupRecord.Files.Length > 0 Then
            contents.TargetPath = System.IO.Path.GetDirectoryName(_backupRecord.Files(0))
        End If
        Using dialog As New ConnectionInfoForm(ConnectionInfoForm.ConnectionInfoMode.Default, contents)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then
                Return
            End If
            folder = dialog.ConnectionInfo.TargetPath
        End Using
        If Not System.IO.Directory.Exists(folder) Then
            Return
        End If
        _backupRecord.Files = System.IO.Directory.GetFiles(folder)
        Array.Sort(_backupRecord.Files)
        _backupRecord.BackupTimestamp = System.IO.Directory.GetLastWriteTime(folder)
        lblBackupDateTime.Text = _backupRecord.BackupTimestamp.ToString(SetupTypes.DateTimeFormat)
        ShowBackupFiles()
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
                item.SubItems.Add(info.LastWriteTime.ToString(SetupTypes.DateTimeFormat))
                item.SubItems.Add(info.Length.ToString())
            End If
        Next
    End Sub

End Class
