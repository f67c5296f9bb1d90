' A wizard page for database options: the install folder, a temp folder, an encryption mode and
' file options. Loading replaces designer captions with localized text, and the two browse buttons
' fill the folder boxes. Of the two folders, only the install folder is written into the wizard's
' shared values, where other pages read it.
Imports RENVEDOR.Common

Friend Class DatabaseOptionsForm
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)


        Label1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.INSTALL_DIRECTORY)
        Label2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.TempFolder)
        Label3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ENCRYPTION_MODE)
        chkScrambleFile.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.COMPRESSION_SCRAMBLE)
        chkAutoRecovery.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.AutoRecovery)
        rdbNone.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.None2)
        rdbTowDoing.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.TwoDoing)
        rdbDoing.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Doing)
    End Sub

    ''' <summary>
    ''' The install folder typed here is the database folder that DatabasePathPanel shows.
    ''' </summary>
    Private Sub txtDataBaseDirectory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDataBaseDirectory.TextChanged
        ' TextChanged fires on every edit and on any change made in code, so a folder set by
        ' browsing also lands here, and the stored value always equals the box, even when it is
        ' empty.
        Me.GetWizard().Values()(AppConfig.DatabaseFolderKey) = txtDataBaseDirectory.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        UiHelper.BrowseFolder(Me, txtDataBaseDirectory)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        UiHelper.BrowseFolder(Me, txtTempFolder)
    End Sub

End Class
