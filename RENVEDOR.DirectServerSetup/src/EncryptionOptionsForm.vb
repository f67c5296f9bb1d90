' An encryption options page that, when loaded, replaces its designer captions with localized
' text. The captions cover choosing a key file or making a key, picking an encryption mode and key
' format, and clearing a stored key.
Imports RENVEDOR.Common

Friend Class EncryptionOptionsForm
    Private keyGenerated As Boolean
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Captions are assigned after the base OnLoad, so they override the designer text;
    ''' rdbNotEncrypt shares the None2 string with the database page's rdbNone.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Label1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ENCRYPTFILE_AND_KEY)
        Label2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.EXCLUDE_ENCRYPTION)
        btnCreateEncrypt.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.MAKE_KEY)
        rdbNotEncrypt.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.None2)
        rdbNormal.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.current_encrypt_mode)
        rdbInclude.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.next_encrypt_mode)
        Button1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SELECT_FILE)
        rdbKeyword.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Keyword)
        rdbHex.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Hex)
        rdbNotInclude.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.delay_encrypt_mode)
        chkClearEncrypt.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ClearEncryptKey)
    End Sub
End Class
