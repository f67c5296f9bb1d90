Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine

Partial Class LicenseAgreementForm
    Inherits BaseUserControl

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します
    End Sub

#Region "Member Variable"

#Region "いくつかのメソッド間で相互に参照する変数"
    Private mContentsType As LicenseAgreementState

    ''' <summary>
    ''' The stream is held across methods and released in OnHandleDestroyed.
    ''' </summary>
    Private mStream As System.IO.Stream

#End Region

#End Region

#Region "Enum"

    Public Enum LicenseAgreementState As Short
        Pending = 0
        Opened = 1
        Reading = 2
        Accepted = 3
        Declined = 4
        Closed = 5

    End Enum
#End Region

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        LoadDocument()
        rdbAgree.Text = Localizer.GetResource(LangResourceIds.Agree)
        rdbNotAgree.Text = Localizer.GetResource(LangResourceIds.NotAgree)
        GroupBox1.Text = Localizer.GetResource(LangResourceIds.Precautions)
    End Sub

    ''' <summary>
    ''' Dispose errors are swallowed so the base handler always runs. Clearing the field prevents a
    ''' second dispose if the handle is recreated and destroyed again.
    ''' </summary>
    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        If mStream IsNot Nothing Then
            Try
                mStream.Dispose()
            Catch ex As Exception
            End Try
            mStream = Nothing
        End If
        MyBase.OnHandleDestroyed(e)
    End Sub

End Class
