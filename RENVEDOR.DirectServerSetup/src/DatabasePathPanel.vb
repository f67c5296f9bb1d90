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
        Me.txtDataBaseDirectory.Text = Me.GetWizard().Values()(AppConfig.DatabaseFolderKey)
    End Sub

    ''' <summary>
    ''' Each time its step is shown, the panel shows the database folder that will be saved.
    ''' </summary>
    Private Sub DatabasePathPanel_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        Me.txtDataBaseDirectory.Text = Me.GetWizard().Values()(AppConfig.DatabaseFolderKey)
    End Sub

    ''' <summary>
    ''' A folder typed or picked here becomes the database folder of the setup settings.
    ''' </summary>
    Private Sub txtDataBaseDirectory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDataBaseDirectory.TextChanged
        Me.GetWizard().Values()(AppConfig.DatabaseFolderKey) = Me.txtDataBaseDirectory.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        UiHelper.BrowseFolder(Me, Me.txtDataBaseDirectory)
    End Sub

End Class
