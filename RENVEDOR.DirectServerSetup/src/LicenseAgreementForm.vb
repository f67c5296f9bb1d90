' Licence step of the wizard. OnLoad loads the licence text file and sets the captions. Toggling
' the agree radio updates mAgreementState and asks the wizard to refresh its buttons, which reads
' CanMoveNext. The stream opened by LoadDocument stays open until the control's handle is
' destroyed.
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
    Private mAgreementState As LicenseAgreementState

    ''' <summary>
    ''' Held open after loading and released only in OnHandleDestroyed.
    ''' </summary>
    Private mStream As System.IO.Stream

#End Region

#End Region

    ''' <summary>
    ''' The licence document, shipped beside the program as plain text.
    ''' </summary>
    Public Const DocumentFileName As String = "LicenseAgreement.txt"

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
    ''' Opens the licence document into mStream and shows it as plain text. A missing document
    ''' leaves the box empty.
    ''' </summary>
    Private Sub LoadDocument()
        ' The path is joined by plain concatenation, so the folder text must already end with a
        ' separator for the file name to land inside it.
        Dim path As String = SetupHelper.GetBaseFolder(True) & DocumentFileName
        If Not SetupHelper.FileExists(path) Then
            Return
        End If
        ' FileShare.Read lets other readers open the file while this stream holds it, but blocks
        ' writers.
        mStream = New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        mAgreementState = LicenseAgreementState.Opened
        rtxDocument.LoadFile(mStream, RichTextBoxStreamType.PlainText)
        ' The state becomes Reading only after LoadFile returns. If loading throws, the state is
        ' left at Opened.
        mAgreementState = LicenseAgreementState.Reading
    End Sub

    ''' <summary>
    ''' The wizard moves on only when the user agrees.
    ''' </summary>
    Public Overrides Function CanMoveNext() As Boolean
        Return rdbAgree.Checked
    End Function

    Private Sub rdbAgree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbAgree.CheckedChanged
        If rdbAgree.Checked Then
            mAgreementState = LicenseAgreementState.Accepted
        Else
            mAgreementState = LicenseAgreementState.Declined
        End If
        ' Buttons are refreshed after every toggle, so Next is enabled or disabled according to
        ' rdbAgree through CanMoveNext.
        Me.GetWizard().UpdateButtons()
    End Sub

    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        ' Any error from Dispose is swallowed so that base teardown still runs. Setting the field
        ' to Nothing makes a second call skip the disposal.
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
