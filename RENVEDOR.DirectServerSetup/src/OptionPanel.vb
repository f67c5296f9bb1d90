' Wizard step offering three install options. The third option is enabled only when the
' export-setting file exists in the base folder, and this check runs at load time only. The Enter
' handler attached in the constructor calls FocusChoice each time the panel is entered.
Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine

Partial Class OptionPanel
    Inherits BaseUserControl

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        AddHandler Me.Enter, AddressOf OptionPanel_Enter
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        RadioButton1.Text = Localizer.GetResource(LangResourceIds.ConfirmInstallOnImage)
        RadioButton2.Text = Localizer.GetResource(LangResourceIds.NotConfirmInstallOnImage)
        RadioButton3.Text = Localizer.GetResource(LangResourceIds.SetExportSetting)


        ' The name is joined to the base folder by plain concatenation, so the folder text needs a
        ' trailing separator.
        RadioButton3.Enabled = SetupHelper.FileExists(SetupHelper.GetBaseFolder(True) + ConfigReader.ExportSettingFileName)
    End Sub
    

    Private Sub OptionPanel_Enter(ByVal sender As Object, ByVal e As EventArgs)
        FocusChoice()
    End Sub
End Class
