' Shows the stored encryption settings and turns the key and file controls on or off depending on
' whether data is encrypted. OnLoad sets the captions, reads each setting through ConfigReader,
' then calls UpdateControlState once with False, so filling the panel does not count as a change.
' Later the not-encrypt radio and the clear-file button call UpdateControlState with True. The
' include radios and the clear button are set apart from UpdateControlState, in OnLoad and
' btnClearEncryptFile_Click.
Imports RENVEDOR.Common.RENVEDORDefine

Partial Class EncryptionOptionsForm2
    Inherits BaseUserControl

    ''' <summary>
    ''' Once any call passes True, this flag stays True, because UpdateControlState only ORs new
    ''' values into it.
    ''' </summary>
    Private mChanged As Boolean
    Private mEncryptKey As String
    Private mEncryptFile As String
    Private mTempFolder As String

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        GroupBox1.Text = Localizer.GetResource(LangResourceIds.EncryptionSettings)
        Label1.Text = Localizer.GetResource(LangResourceIds.EncryptKey)
        rdbHex.Text = Localizer.GetResource(LangResourceIds.Hex)
        rdbKeyword.Text = Localizer.GetResource(LangResourceIds.Keyword)
        Button2.Text = Localizer.GetResource(LangResourceIds.SelectFile)
        btnCreateEncrypt.Text = Localizer.GetResource(LangResourceIds.CreateEncryptFile)
        rdbNotInclude.Text = Localizer.GetResource(LangResourceIds.NotInclude)
        rdbInclude.Text = Localizer.GetResource(LangResourceIds.IncludeEncryptFileKey)
        chkScrambleFile.Text = Localizer.GetResource(LangResourceIds.ScrambleFile)
        Label2.Text = Localizer.GetResource(LangResourceIds.EncryptFile)
        chkClearEncrypt.Text = Localizer.GetResource(LangResourceIds.ClearEncryptKey)
        rdbNormal.Text = Localizer.GetResource(LangResourceIds.NormalEncryption)
        rdbNotEncrypt.Text = Localizer.GetResource(LangResourceIds.NotDataEncrypt)
        Button1.Text = Localizer.GetResource(LangResourceIds.Browse)
        Label3.Text = SetupHelper.FormatValue(ConfigReader.GetScrambleFile(False), -2, False) & SetupTypes.UnitSuffix
        chkClearEncrypt.Checked = ConfigReader.GetClearEncrypt(False)
        ' A key format of 0 checks the hex radio and 1 checks the keyword radio. Any other value
        ' leaves both radios as the designer set them.
        If ConfigReader.GetKeyFormat(False) = 0 Then
            rdbHex.Checked = True
        ElseIf ConfigReader.GetKeyFormat(False) = 1 Then
            rdbKeyword.Checked = True
        End If
        ' If IsMatch returns False for the stored encrypt file path, the clear button is enabled
        ' and both include radios are locked. UpdateControlState never touches these, so they stay
        ' that way until btnClearEncryptFile_Click undoes it.
        If Not ObjectHelper.IsMatch(ConfigReader.GetEncryptFilePath(False)) Then
            btnClearEncryptFile.Enabled = True
            rdbNotInclude.Enabled = False
            rdbInclude.Enabled = False
        End If
        If Not AppConfig.IsKeyIncluded() Then
            rdbNotInclude.Checked = True
        Else
            rdbInclude.Checked = True
        End If
        txtEncryptFile.Text = ConfigReader.GetEncryptFilePath(False)
        chkScrambleFile.Checked = ConfigReader.GetScrambleFile(False)
        ' Passing False keeps mChanged as it was, so loading the stored values is not recorded as
        ' a user change.
        UpdateControlState(False)
    End Sub

    ''' <summary>
    ''' The key and file settings are usable only while data is encrypted. The include radios
    ''' are left as OnLoad set them, so a set encrypt file keeps them locked.
    ''' </summary>
    Private Sub UpdateControlState(ByVal changed As Boolean)
        ' Every key and file control follows this one value, so checking the not-encrypt radio
        ' disables all six of them at once.
        Dim encrypting As Boolean = Not rdbNotEncrypt.Checked
        mChanged = mChanged OrElse changed
        txtEncryptKey.Enabled = encrypting
        btnGenerate.Enabled = encrypting
        btnCreateEncrypt.Enabled = encrypting
        Panel1.Enabled = encrypting
        txtEncryptFile.Enabled = encrypting
        Button2.Enabled = encrypting
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        UiHelper.BrowseFolder(Me, txtTempFolder)
    End Sub

    Private Sub rdbNotEncrypt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbNotEncrypt.CheckedChanged
        UpdateControlState(True)
    End Sub

    ''' <summary>
    ''' Clears the encrypt file; the key-inclusion choice is free again, as OnLoad leaves it
    ''' when no file is set.
    ''' </summary>
    Private Sub btnClearEncryptFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearEncryptFile.Click
        ' Clearing the path comes before re-enabling the include radios, which matches the state
        ' OnLoad gives a panel with no encrypt file.
        txtEncryptFile.Clear()
        btnClearEncryptFile.Enabled = False
        rdbNotInclude.Enabled = True
        rdbInclude.Enabled = True
        ' Passing True records the cleared file as a change.
        UpdateControlState(True)
    End Sub
End Class
