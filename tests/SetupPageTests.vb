Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.DirectServerSetup
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig
Imports Xunit

''' <summary>The setup wizard's pages, each hosted in a shown wizard or form.</summary>
<Collection("Setup")>
Public Class SetupPageTests
    Inherits SetupSettingsTest

    Private Shared Function Host(ByVal page As Control) As Form
        Dim form As New Form()
        form.Controls.Add(page)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Texts(ByVal ParamArray controls() As Control) As String()
        Return Array.ConvertAll(controls, Function(c) c.Text)
    End Function

    Private Shared Function Page(ByVal wizard As WizardForm) As Control
        Return wizard.Panel2.Controls(0)
    End Function

    <Fact>
    Public Sub NextWalksThroughEveryPageAndFinishSavesTheChoices()
        Save("PortList" & SetupConfig.PortListId & vbTab & "80,dev")
        Dim licence As LicenseAgreementForm
        Dim stream As Stream
        Using wizard As New WizardForm()
            wizard.Show()
            Application.DoEvents()
            wizard.btnNext.PerformClick()
            licence = DirectCast(Page(wizard), LicenseAgreementForm)
            Assert.StartsWith("The licence agreement text", licence.rtxDocument.Text)
            Assert.Equal({"Agree", "Not agree", "Precautions"}, Texts(licence.rdbAgree, licence.rdbNotAgree, licence.GroupBox1))
            Assert.False(wizard.btnNext.Enabled)
            licence.rdbAgree.Checked = True
            Assert.True(wizard.btnNext.Enabled)
            licence.rdbNotAgree.Checked = True
            Assert.False(wizard.btnNext.Enabled)
            licence.rdbAgree.Checked = True
            stream = DirectCast(GetType(LicenseAgreementForm).GetField("mStream", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(licence), Stream)
            Assert.True(stream.CanRead)
            Dim seen As New List(Of Type)
            Do While wizard.Visible AndAlso seen.Count < 10
                wizard.btnNext.PerformClick()
                If wizard.Visible Then
                    seen.Add(Page(wizard).GetType())
                    If TypeOf Page(wizard) Is ProtocolSelectionPanel Then
                        Assert.True(DirectCast(Page(wizard), ProtocolSelectionPanel).RadioButton1.Focused)
                    End If
                    If TypeOf Page(wizard) Is DatabaseOptionsForm Then
                        Dim options = DirectCast(Page(wizard), DatabaseOptionsForm)
                        options.txtDataBaseDirectory.Text = "/srv/first"
                        options.chkAutoRecovery.Checked = True
                        wizard.btnNext.PerformClick()
                        Assert.Equal("/srv/first", DirectCast(Page(wizard), DatabasePathPanel).txtDataBaseDirectory.Text)
                        wizard.btnBack.PerformClick()
                        options.txtDataBaseDirectory.Text = "/srv/new"
                    End If
                    If TypeOf Page(wizard) Is DatabasePathPanel Then
                        Assert.Equal("/srv/new", DirectCast(Page(wizard), DatabasePathPanel).txtDataBaseDirectory.Text)
                        DirectCast(Page(wizard), DatabasePathPanel).txtDataBaseDirectory.Text = "/srv/typed"
                    End If
                    If TypeOf Page(wizard) Is EncryptionOptionsForm2 Then
                        Dim encryption = DirectCast(Page(wizard), EncryptionOptionsForm2)
                        encryption.rdbKeyword.Checked = True
                        encryption.rdbInclude.Checked = True
                        encryption.txtEncryptFile.Text = "/srv/key.bin"
                        encryption.chkClearEncrypt.Checked = True
                    End If
                    If TypeOf Page(wizard) Is NetworkSettingsForm Then
                        Dim network = DirectCast(Page(wizard), NetworkSettingsForm)
                        network.txtDomain.Text = "my-host"
                        network.txtPort.Text = "8080"
                        network.cmbDsn.SelectedIndex = 0
                        network.chkInternet.Checked = True
                        network.txtDnsPassword.Text = "secret"
                    End If
                End If
            Loop
            Assert.Equal({GetType(OptionPanel), GetType(ProtocolSelectionPanel), GetType(DatabaseOptionsForm), GetType(DatabasePathPanel),
                          GetType(EncryptionOptionsForm2), GetType(NetworkSettingsForm)}, seen.ToArray())
            Assert.Equal(DialogResult.OK, wizard.DialogResult)
            Assert.False(wizard.Visible)
        End Using
        Assert.Equal({"/srv/typed", "/srv/new", "True", "False", "rdbKeyword", "my-host", "8080", "dev", "True", ""},
                     Array.ConvertAll({SetupConfig.DatabaseFolderKey, "DatabaseOptionsForm.txtDataBaseDirectory", "DatabaseOptionsForm.chkAutoRecovery",
                                       "NetworkSettingsForm.chkDnsAdd", "EncryptionOptionsForm2.Panel1", "NetworkSettingsForm.txtDomain", "NetworkSettingsForm.txtPort",
                                       "NetworkSettingsForm.cmbDsn", "NetworkSettingsForm.chkInternet", "NetworkSettingsForm.txtDnsPassword"}, AddressOf SetupConfig.GetSetting))
        Assert.True(licence.IsDisposed)
        Assert.False(stream.CanRead)
        ' A later run shows the encryption page as it was saved.
        Using form = Host(New EncryptionOptionsForm2()), page = DirectCast(form.Controls(0), EncryptionOptionsForm2)
            Assert.True(page.rdbKeyword.Checked AndAlso page.rdbInclude.Checked AndAlso page.chkClearEncrypt.Checked)
            Assert.Equal("/srv/key.bin", page.txtEncryptFile.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionPanelOffersTheExportSettingOnlyWhenItsFileExists()
        Dim exportFile As String = SetupHelper.GetBaseFolder(True) & ConfigReader.ExportSettingFileName
        File.Delete(exportFile)
        Using form = Host(New OptionPanel()), page = DirectCast(form.Controls(0), OptionPanel)
            Assert.Equal({"Confirm install on image", "Not confirm install on image", "Set export setting"},
                         Texts(page.RadioButton1, page.RadioButton2, page.RadioButton3))
            Assert.False(page.RadioButton3.Enabled)
        End Using
        File.WriteAllText(exportFile, String.Empty)
        Try
            Using form = Host(New OptionPanel())
                Assert.True(DirectCast(form.Controls(0), OptionPanel).RadioButton3.Enabled)
            End Using
        Finally
            File.Delete(exportFile)
        End Try
    End Sub

    <Fact>
    Public Sub OptionPanel2ChecksTheStoredSelection()
        Save("OptionPanel2" & vbTab & "RadioButton3")
        Using form = Host(New OptionPanel2()), page = DirectCast(form.Controls(0), OptionPanel2)
            Assert.Equal({"Setup option 1", "Setup option 2", "Setup option 3", "Setup option 4", "Setup option 5"},
                         Texts(page.RadioButton1, page.RadioButton2, page.RadioButton3, page.RadioButton4, page.RadioButton5))
            Assert.True(page.RadioButton3.Checked)
            Assert.False(page.RadioButton1.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ProtocolAndDatabaseOptionPagesSetTheirCaptions()
        Using form = Host(New ProtocolSelectionPanel()), page = DirectCast(form.Controls(0), ProtocolSelectionPanel)
            Assert.Equal({"One image file only", "Split files"}, Texts(page.RadioButton1, page.RadioButton2))
        End Using
        Using form = Host(New DatabaseOptionsForm()), page = DirectCast(form.Controls(0), DatabaseOptionsForm)
            Assert.Equal({"Install directory", "Temp folder", "Encryption mode", "Compression scramble", "Auto recovery", "None", "Two doing", "Doing"},
                         Texts(page.Label1, page.Label2, page.Label3, page.chkScrambleFile, page.chkAutoRecovery, page.rdbNone, page.rdbTowDoing, page.rdbDoing))
        End Using
    End Sub

    <Fact>
    Public Sub EncryptionPageFollowsTheSavedSettings()
        Save("EncryptionOptionsForm2.txtEncryptFile" & vbTab & "x", "EncryptionOptionsForm2.chkScrambleFile" & vbTab & "True")
        Using form = Host(New EncryptionOptionsForm2()), page = DirectCast(form.Controls(0), EncryptionOptionsForm2)
            Assert.Equal({"Encryption settings", "Hex", "Keyword"}, Texts(page.GroupBox1, page.rdbHex, page.rdbKeyword))
            Assert.True(page.chkScrambleFile.Checked)
            Assert.False(page.rdbInclude.Enabled OrElse page.rdbNotInclude.Enabled)
            Assert.True(page.btnClearEncryptFile.Enabled)
            Assert.Equal("1" & SetupTypes.UnitSuffix, page.Label3.Text)
            page.btnClearEncryptFile.PerformClick()
            Assert.True(page.txtEncryptFile.Text = String.Empty AndAlso page.rdbInclude.Enabled AndAlso Not page.btnClearEncryptFile.Enabled)
        End Using
        Save()
        Using form = Host(New EncryptionOptionsForm2()), page = DirectCast(form.Controls(0), EncryptionOptionsForm2)
            Assert.True(page.rdbHex.Checked AndAlso page.rdbNotInclude.Checked)
            Assert.True(page.rdbInclude.Enabled AndAlso page.rdbNotInclude.Enabled)
            Assert.False(page.btnClearEncryptFile.Enabled OrElse page.chkScrambleFile.Checked)
            Assert.Equal("0" & SetupTypes.UnitSuffix, page.Label3.Text)
            page.rdbNotEncrypt.Checked = True
            Assert.False(page.txtEncryptKey.Enabled)
        End Using
        Using form = Host(New EncryptionOptionsForm()), page = DirectCast(form.Controls(0), EncryptionOptionsForm)
            Assert.Equal({"Keyword", "Hex", "None", "Generate", "Encryption"}, Texts(page.rdbKeyword, page.rdbHex, page.rdbNotEncrypt, page.btnGenerate, page.GroupBox1))
            Assert.NotEqual(String.Empty, page.Label1.Text & page.chkClearEncrypt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NetworkPageSortsThePortListAndFiltersItsBoxes()
        Save("PortList" & SetupConfig.PortListId & vbTab & "80,b;81,a")
        Using wizard As New WizardForm(), page As New NetworkSettingsForm()
            wizard.Panel2.Controls.Add(page)
            wizard.Show()
            Application.DoEvents()
            Assert.Equal({"a", "b"}, page.cmbDsn.Items.Cast(Of String)().ToArray())
            Assert.Equal("Port", page.Label7.Text)
            page.txtPort.Text = "12"
            page.txtPort.Text = "1a"
            Assert.Equal("12", page.txtPort.Text)
            page.txtDomain.Text = "host.example"
            page.txtDomain.Text = "host example"
            Assert.Equal("host.example", page.txtDomain.Text)
        End Using
        ' OnLoad is called itself, since a shown form would swallow its exception.
        Save()
        Using wizard As New WizardForm(), page As New NetworkSettingsForm()
            wizard.Panel2.Controls.Add(page)
            GetType(NetworkSettingsForm).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(page, {EventArgs.Empty})
            Assert.Empty(page.cmbDsn.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ClashStateShowsTheSavedStateUntilCleared()
        Save("ClashContent" & vbTab & "Two servers hold the database.", "ClashSolution" & vbTab & "Stop one of them.")
        Using form = Host(New ClashStateDialog()), page = DirectCast(form.Controls(0), ClashStateDialog)
            Assert.Equal({"Error content", "Answer method", "Clear clash state"}, Texts(page.GroupBox1, page.GroupBox2, page.btnClearClashState))
            Assert.Equal("Two servers hold the database.", page.txtContent.Text)
            Assert.Equal("Stop one of them.", page.txtPossibleSolution.Text)
            page.btnClearClashState.PerformClick()
            Assert.Equal(String.Empty, page.txtContent.Text & page.txtPossibleSolution.Text)
        End Using
        Assert.Equal(String.Empty, SetupConfig.GetSetting(SetupConfig.ClashContentKey))
    End Sub

    <Fact>
    Public Sub RestorePageStartsEmptyAndAddsABackupThroughItsDialog()
        Using form = Host(New RestoreForm()), page = DirectCast(form.Controls(0), RestoreForm)
            Assert.Equal({"Backup target", "Backup files", "Execute restore", "Add backup directory", "File name"},
                         {page.GroupBox1.Text, page.GroupBox2.Text, page.btnExecuteRestore.Text, page.btnAdd.Text, page.ColumnHeader1.Text})
            Assert.Empty(page.ListView1.Items)
            Assert.Empty(page.ListView2.Items)
            Using ActOn(Of BackupInfoForm)(Sub(d) d.btnOK.PerformClick())
                page.btnAdd.PerformClick()
            End Using
            Assert.Equal(1, page.ListView1.Items.Count)
        End Using
    End Sub

End Class
