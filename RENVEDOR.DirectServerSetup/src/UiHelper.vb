Partial Friend Class UiHelper

    ''' <summary>
    ''' Lets the user pick a folder for the box, starting at the box's folder; Cancel keeps the text.
    ''' </summary>
    Public Shared Sub BrowseFolder(ByVal owner As IWin32Window, ByVal box As TextBox)
        Using dialog As New FolderBrowserDialog
            dialog.SelectedPath = box.Text
            If dialog.ShowDialog(owner) = DialogResult.OK Then
                box.Text = dialog.SelectedPath
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Plays the system sound of a severity; Silent plays none. Where user32 is absent (Mono), none.
    ''' </summary>
    Public Shared Sub PlaySound(ByVal severity As ApplicationInfo.MessageSeverity)
        Dim type As Integer
        Select Case severity
            Case ApplicationInfo.MessageSeverity.Information
                type = MessageBoxIcon.Information
            Case ApplicationInfo.MessageSeverity.Question
                type = MessageBoxIcon.Question
            Case ApplicationInfo.MessageSeverity.Warning
                type = MessageBoxIcon.Warning
            Case ApplicationInfo.MessageSeverity.Error, ApplicationInfo.MessageSeverity.Critical
                type = MessageBoxIcon.Error
            Case Else
                Return
        End Select
        Try
            WindowApi.MessageBeep(type)
        Catch ex As EntryPointNotFoundException
        Catch ex As DllNotFoundException
        End Try
    End Sub

End Class
