Imports RENVEDOR.Common

Friend Class DatabaseOptionsForm
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)


        ' Only captions are set here. The folder boxes, the scramble and recovery checks, and the
        ' encryption choice keep their designer values. rdbNone, rdbTowDoing and rdbDoing carry
        ' the none, selective and full encryption labels.
        Label1.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.INSTALL_DIRECTORY)
        Label2.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.TEMP_FILE_DIRECTORY)
        Label3.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.ENCRYPTION_MODE)
        chkScrambleFile.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.COMPRESSION_SCRAMBLE)
        chkAutoRecovery.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.AUTO_RECOVER_TABLE)
        rdbNone.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.NONE_ENCRYPTION)
        rdbTowDoing.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.SELECTIVE_ENCRYPTION)
        rdbDoing.Text = Localizer.pz(RENVEDORDefine.LangResourceIds.FULL_ENCRYPTION)
    End Sub

End Class
