Partial Friend Class RestoreForm

    ''' <summary>
    ''' Opens BackupInfoForm for a new backup taken now; on OK the backup, as the dialog leaves it,
    ''' joins the list, which shows the backups by time, newest first.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Dim record As New AppConfig.BackupRecord
        record.BackupTimestamp = Date.Now
        Using dialog As New BackupInfoForm(record)
            If dialog.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
                Return
            End If
            record = dialog.BackupRecord
        End Using
        _backupRecords.Append(record)
        _backupRecords.SortItems(New BackupDateComparer())
        ListView1.Items.Clear()
        For index As Integer = 0 To _backupRecords.Count - 1
            ListView1.Items.Add(_backupRecords(index).BackupTimestamp.ToString(SetupTypes.DateTimeFormat))
        Next
    End Sub

End Class
