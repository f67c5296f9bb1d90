Partial Friend Class WizardForm

    ''' <summary>
    ''' The saved port lists that NetworkSettingsForm reads through GetHostForm().
    ''' </summary>
    Public ReadOnly objPortSettingPage As New PortSettingPage

    ''' <summary>
    ''' The pages in step order; step 0 is the install type page that OnLoad shows.
    ''' </summary>
    Private Shared ReadOnly StepTypes() As Type = {GetType(InstallTypePanel), GetType(LicenseAgreementForm),
        GetType(OptionPanel), GetType(ProtocolSelectionPanel), GetType(DatabaseOptionsForm), GetType(DatabasePathPanel),
        GetType(EncryptionOptionsForm2), GetType(NetworkSettingsForm)}

    ''' <summary>
    ''' Builds the controls, disables Back and seeds the string settings with the saved ones, so a
    ''' page can read the database folder key even on a first run.
    ''' </summary>
    Private Sub InitializeWizard()
        InitializeComponent()
        btnBack.Enabled = False
        For Each pair As KeyValuePair(Of String, String) In AppConfig.LoadSettings()
            _stringValues(pair.Key) = pair.Value
        Next
        If Not _stringValues.HasKey(AppConfig.DatabaseFolderKey) Then
            _stringValues.AddEntry(AppConfig.DatabaseFolderKey, String.Empty)
        End If
    End Sub

    Public Function Values() As DisposingDictionary(Of String, String) Implements IWizardHost.Values
        Return _stringValues
    End Function

    ''' <summary>
    ''' Stores the page's choice and moves on; on the last page the wizard finishes with OK and
    ''' saves the settings.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        Dim page As Control = Panel2.Controls(0)
        StoreChoice(page, page)
        If Not _objectValues.HasKey(CStr(_stepIndex)) Then
            _objectValues.AddEntry(CStr(_stepIndex), page)
        End If
        If _stepIndex = StepTypes.Length - 1 Then
            _isFinished = True
            AppConfig.SaveSettings(_stringValues)
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return
        End If
        _stepIndex += 1
        ShowStep()
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        If _stepIndex > 0 Then
            _stepIndex -= 1
            ShowStep()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the page of the current step in Panel2, made once and then kept, and focuses it.
    ''' </summary>
    Private Sub ShowStep()
        Dim page As BaseUserControl
        If _objectValues.HasKey(CStr(_stepIndex)) Then
            page = DirectCast(_objectValues.Entry(CStr(_stepIndex)), BaseUserControl)
        Else
            page = DirectCast(Activator.CreateInstance(StepTypes(_stepIndex)), BaseUserControl)
            page.Initialize(_stepIndex)
            page.Dock = System.Windows.Forms.DockStyle.Fill
            _objectValues.AddEntry(CStr(_stepIndex), page)
        End If
        Panel2.Controls.Clear()
        Panel2.Controls.Add(page)
        Me.ActiveControl = page
        btnBack.Enabled = _stepIndex > 0
        UpdateButtons()
    End Sub

    Public Sub UpdateButtons() Implements IWizardHost.UpdateButtons
        btnNext.Enabled = DirectCast(Panel2.Controls(0), BaseUserControl).CanMoveNext()
    End Sub

    ''' <summary>
    ''' The page's choice is the name of its checked radio button, kept under the page's type name;
    ''' a group in a container of the page is kept under the type name, a dot and the container's
    ''' name, so one group does not overwrite another. Each check box's state and each text or
    ''' combo box's text is kept under the type name, a dot and the control's name; a masked box
    ''' (a password) is not kept.
    ''' </summary>
    Private Sub StoreChoice(ByVal page As Control, ByVal container As Control)
        Dim radio As RadioButton
        Dim key As String
        For Each child As Control In container.Controls
            radio = TryCast(child, RadioButton)
            key = page.GetType().Name & "." & child.Name
            If radio IsNot Nothing AndAlso radio.Checked Then
                If container Is page Then
                    _stringValues(page.GetType().Name) = radio.Name
                Else
                    _stringValues(page.GetType().Name & "." & container.Name) = radio.Name
                End If
            ElseIf TypeOf child Is CheckBox Then
                _stringValues(key) = CStr(DirectCast(child, CheckBox).Checked)
            ElseIf TypeOf child Is ComboBox OrElse (TypeOf child Is TextBox AndAlso Not DirectCast(child, TextBox).UseSystemPasswordChar) Then
                _stringValues(key) = child.Text
            End If
            StoreChoice(page, child)
        Next
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
        _objectValues.ClearAndDispose()
    End Sub

End Class
