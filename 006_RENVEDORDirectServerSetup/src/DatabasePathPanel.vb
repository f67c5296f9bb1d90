Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine

Partial Class DatabasePathPanel
    Inherits BaseUserControl

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        Me.Label1.Text = Localizer.GetResource(LangResourceIds.DataBaseDirectory)

        ' Shows the folder saved under AppConfig.DatabaseFolderKey in the setup settings.
        Me.txtDataBaseDirectory.Text = Me.GetSetupSettings().Values()(AppConfig.DatabaseFolderKey)
    End Sub

    ''' <summary>
    ''' A folder picked here becomes the database folder of the setup settings.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        UiHelper.BrowseFolder(Me, Me.txtDataBaseDirectory)
        Me.GetSetupSettings().Values()(AppConfig.DatabaseFolderKey) = Me.txtDataBaseDirectory.Text
    End Sub

End Class
