Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.DirectServerSetup
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig
Imports Xunit

''' <summary>The setup wizard's pages, each hosted in a shown wizard or form.</summary>
<Collection("Setup")>
Public Class SetupPageTests
    Implements IDisposable

    Private ReadOnly _settingsFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        SetupConfig.SettingsFilePath = _settingsFile
        SetupConfig.AutoStarted = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(_settingsFile)
    End Sub

    Private Sub Save(ByVal ParamArray lines() As String)
        File.WriteAllLines(_settingsFile, lines)
    End Sub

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
        Save("DatabaseFolder" & vbTab & "/srv/db", "KeyFormat" & vbTab & "1")
        Dim licence As LicenseAgreementForm
        Dim stream As Stream
        Using wizard As New WizardForm()
            wizard.Show()
            Application.DoEvents()
            wizard.btnNext.PerformClick()
            licence = DirectCast(Page(wizard), LicenseAgreementForm)
            Assert.StartsWith("LICENSE AGREEMENT", licence.rtxDocument.Text)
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
                        DirectCast(Page(wizard), DatabaseOptionsForm).txtDataBaseDirectory.Text = "/srv/new"
                    End If
                    If TypeOf Page(wizard) Is DatabasePathPanel Then
                        Assert.Equal("/srv/new", DirectCast(Page(wizard), DatabasePathPanel).txtDataBaseDirectory.Text)
                    End If
                End If
            Loop
            Assert.Equal({GetType(OptionPanel), GetType(ProtocolSelectionPanel), GetType(DatabaseOptionsForm), GetType(DatabasePathPanel),
                          GetType(EncryptionOptionsForm2), GetType(NetworkSettingsForm)}, seen.ToArray())
            Assert.Equal(DialogResult.OK, wizard.DialogResult)
            Assert.False(wizard.Visible)
        End Using
        Assert.Equal("/srv/new", SetupConfig.GetSetting(SetupConfig.DatabaseFolderKey))
        Assert.Equal("rdbKeyword", SetupConfig.GetSetting("EncryptionOptionsForm2.Panel1"))
        Assert.Equal("rdbNotInclude", SetupConfig.GetSetting("EncryptionOptionsForm2.GroupBox1"))
        Assert.True(licence.IsDisposed)
        Assert.False(stream.CanRead)
    End Sub

    <Fact>
    Public Sub OptionPanelOffersTheExportSettingOnlyWhenItsFileExists()
        Dim exportFile As String = SetupReserve.GetBaseFolder(True) & ConfigReader.ExportSettingFileName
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
    Public Sub BrowseButtonPutsTheChosenFolderInItsBox()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       Dim ok = open.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                                       If ok IsNot Nothing AndAlso open.Visible Then
                                           timer.Stop()
                                           ok.PerformClick()
                                           Return
                                       End If
                                   Next
                               End Sub
        Using form = Host(New DatabaseOptionsForm()), page = DirectCast(form.Controls(0), DatabaseOptionsForm)
            page.txtTempFolder.Text = Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)
            timer.Start()
            page.Button2.PerformClick()
            Assert.Equal(Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar), page.txtTempFolder.Text)
            Assert.False(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EncryptionPageFollowsTheSavedSettings()
        Save("EncryptFilePath" & vbTab & "x", "KeyFormat" & vbTab & "1", "KeyIncluded" & vbTab & "True", "ScrambleFile" & vbTab & "3", "ClearEncrypt" & vbTab & "True")
        Using form = Host(New EncryptionOptionsForm2()), page = DirectCast(form.Controls(0), EncryptionOptionsForm2)
            Assert.Equal({"Encryption settings", "Hex", "Keyword"}, Texts(page.GroupBox1, page.rdbHex, page.rdbKeyword))
            Assert.True(page.rdbKeyword.Checked AndAlso page.rdbInclude.Checked AndAlso page.chkClearEncrypt.Checked AndAlso page.chkScrambleFile.Checked)
            Assert.False(page.rdbInclude.Enabled OrElse page.rdbNotInclude.Enabled)
            Assert.True(page.btnClearEncryptFile.Enabled)
            Assert.Equal("x", page.txtEncryptFile.Text)
            Assert.Equal("3" & ArrayHelpers.UnitSuffix, page.Label3.Text)
            page.btnClearEncryptFile.PerformClick()
            Assert.True(page.txtEncryptFile.Text = String.Empty AndAlso page.rdbInclude.Enabled AndAlso Not page.btnClearEncryptFile.Enabled)
        End Using
        Save("KeyFormat" & vbTab & "0")
        Using form = Host(New EncryptionOptionsForm2()), page = DirectCast(form.Controls(0), EncryptionOptionsForm2)
            Assert.True(page.rdbHex.Checked AndAlso page.rdbNotInclude.Checked)
            Assert.True(page.rdbInclude.Enabled AndAlso page.rdbNotInclude.Enabled)
            Assert.False(page.btnClearEncryptFile.Enabled OrElse page.chkScrambleFile.Checked)
            Assert.Equal("0" & ArrayHelpers.UnitSuffix, page.Label3.Text)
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
        Save("PortList" & SetupConfig.kza & vbTab & "80,b;81,a")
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
        Save()
        Using wizard As New WizardForm(), page As New NetworkSettingsForm()
            wizard.Panel2.Controls.Add(page)
            wizard.Show()
            Application.DoEvents()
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
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms
                                           If TypeOf open Is BackupInfoForm AndAlso open.Visible Then
                                               timer.Stop()
                                               DirectCast(open, BackupInfoForm).btnOK.PerformClick()
                                               Return
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            page.btnAdd.PerformClick()
            Assert.Equal(1, page.ListView1.Items.Count)
        End Using
    End Sub

End Class
