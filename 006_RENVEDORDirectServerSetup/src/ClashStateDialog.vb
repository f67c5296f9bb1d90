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

End Class
