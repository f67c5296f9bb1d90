Imports RENVEDOR.Common

Friend Class ClashStateDialog

    Private clashCleared As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Sets the localized captions on every load, then shows the current clash state.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        GroupBox1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ErrorContent)
        GroupBox2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.AnswerMethod)
        btnClearClashState.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ClearClashState)
        ShowClashState()
    End Sub

    ''' <summary>
    ''' Shows the clash state saved in the setup settings: what clashed and how it can be solved.
    ''' Once cleared, both boxes stay empty.
    ''' </summary>
    Private Sub ShowClashState()
        If clashCleared Then
            txtContent.Text = String.Empty
            txtPossibleSolution.Text = String.Empty
        Else
            txtContent.Text = AppConfig.GetSetting(AppConfig.ClashContentKey)
            txtPossibleSolution.Text = AppConfig.GetSetting(AppConfig.ClashSolutionKey)
        End If
        btnClearClashState.Enabled = txtContent.TextLength > 0
    End Sub

    ''' <summary>
    ''' Removes the clash state from the saved settings.
    ''' </summary>
    Private Sub btnClearClashState_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearClashState.Click
        Dim settings As Dictionary(Of String, String) = AppConfig.LoadSettings()
        settings.Remove(AppConfig.ClashContentKey)
        settings.Remove(AppConfig.ClashSolutionKey)
        AppConfig.SaveSettings(settings)
        clashCleared = True
        ShowClashState()
    End Sub

End Class
