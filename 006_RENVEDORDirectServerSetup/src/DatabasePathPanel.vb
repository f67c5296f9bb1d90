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

End Class
