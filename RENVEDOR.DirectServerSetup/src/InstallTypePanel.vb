' Install-type step of the wizard. OnLoad shows one group of choices on the first run and a
' different group once AppConfig reports a configuration, then sets the captions for every radio.
' The Enter handler attached in the constructor moves focus through FocusChoice whenever the panel
' is entered.
Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine

Partial Class InstallTypePanel
    Inherits BaseUserControl

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' The handler is attached here instead of with Handles, so each Enter on the panel calls
        ' FocusChoice.
        AddHandler Me.Enter, AddressOf InstallTypePanel_Enter
    End Sub


    Private mExportConfigurationRadioNumber As Integer
    Private mProgress As IProgressReporter
    ''' <summary>
    ''' コントロールの変更
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Visibility is only ever set to True in this method. Controls not named in a branch keep
        ' whatever visibility the designer gave them.
        If Not AppConfig.IsConfigured() Then
            '起動が一番最初の場合
            Me.RadioButton3.Visible = True
            Me.RadioButton4.Visible = True
            Me.RadioButton5.Visible = True
            Me.RadioButton6.Visible = True
            Me.RadioButton7.Visible = True
            Me.lnkManual.Visible = True
            Me.RadioButton2.Visible = True
        Else
            '二回目移行の場合
            Me.RadioButton8.Checked = True
            Me.RadioButton1.Visible = True
        End If


        ' Captions are set for all radios, visible or not, so switching visibility later needs no
        ' extra text setup.
        Me.RadioButton3.Text = Localizer.GetResource(LangResourceIds.ExportNewDatabase)
        Me.RadioButton4.Text = Localizer.GetResource(LangResourceIds.ExportSavedDatabase)
        Me.RadioButton5.Text = Localizer.GetResource(LangResourceIds.EncryptExclusionFile)
        Me.RadioButton6.Text = Localizer.GetResource(LangResourceIds.YourProvisionFunction)
        Me.RadioButton7.Text = Localizer.GetResource(LangResourceIds.NoEncryption)
        Me.RadioButton8.Text = Localizer.GetResource(LangResourceIds.TransportImageFinish)
        Me.lnkManual.Text = Localizer.GetResource(LangResourceIds.ManualButtonInNotice)
        Me.RadioButton2.Text = Localizer.GetResource(LangResourceIds.DialogTitleNotSetExportSetting)
        Me.RadioButton1.Text = Localizer.GetResource(LangResourceIds.NormalExport)

    End Sub

    Private Sub InstallTypePanel_Enter(ByVal sender As Object, ByVal e As EventArgs)
        FocusChoice()
    End Sub
End Class
