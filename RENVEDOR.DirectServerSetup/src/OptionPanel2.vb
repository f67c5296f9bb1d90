Partial Friend Class OptionPanel2

    ''' <summary>
    ''' Checks RadioButton1 to 5 for a selected index of 1 to 5; 0 checks none. The index is the
    ''' one stored in the setup settings, where the wizard keeps the checked radio button's name.
    ''' </summary>
    Private Sub ApplySelection()
        Dim radio As System.Windows.Forms.Control
        Integer.TryParse(AppConfig.GetSetting(Me.GetType().Name).Replace("RadioButton", String.Empty), _selectedIndex)
        If _selectedIndex > 0 Then
            radio = Me.Controls("RadioButton" & _selectedIndex)
            If radio IsNot Nothing Then
                DirectCast(radio, System.Windows.Forms.RadioButton).Checked = True
            End If
        End If
    End Sub

End Class
