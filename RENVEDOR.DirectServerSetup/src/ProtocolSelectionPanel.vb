' Wizard step for choosing between a single image file and split files. OnLoad sets both captions,
' and the Enter handler attached in the constructor calls FocusChoice each time the panel is
' entered.
Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine


Partial Class ProtocolSelectionPanel
    Inherits BaseUserControl

    Private mSelectedProtocol As String

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します
        AddHandler Me.Enter, AddressOf ProtocolSelectionPanel_Enter
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Me.RadioButton1.Text = Localizer.GetResource(LangResourceIds.OneImageFileOnly)
        Me.RadioButton2.Text = Localizer.GetResource(LangResourceIds.SplitFiles)
    End Sub

    ''' <summary>
    ''' Runs on every Enter, not only on the first, because the handler stays attached for the
    ''' control's lifetime.
    ''' </summary>
    Private Sub ProtocolSelectionPanel_Enter(ByVal sender As Object, ByVal e As EventArgs)
        FocusChoice()
    End Sub

End Class
