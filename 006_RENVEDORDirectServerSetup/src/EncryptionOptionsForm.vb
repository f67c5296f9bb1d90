Imports RENVEDOR.Common

Friend Class EncryptionOptionsForm
    Private keyGenerated As Boolean
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Only captions are set on load. btnGenerate and GroupBox1 are not relabelled here and
        ' keep their designer text. The key and file boxes stay as the designer leaves them.
        Label1.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.ENCRYPTFILE_AND_KEY)
        Label2.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.EXCLUDE_ENCRYPTION)
        btnCreateEncrypt.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.MAKE_KEY)
        rdbNotEncrypt.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.NONE_ENCRYPTION)
        rdbNormal.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.current_encrypt_mode)
        rdbInclude.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.next_encrypt_mode)
        Button1.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.SELECT_FILE)
        rdbKeyword.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.char_16_11427)
        rdbHex.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.hex_32_11428)
        rdbNotInclude.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.delay_encrypt_mode)
        chkClearEncrypt.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.CLEAR_AND_ENCRYPT)
    End Sub
End Class
