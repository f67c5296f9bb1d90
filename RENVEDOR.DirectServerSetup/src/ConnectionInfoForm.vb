Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine

Partial Class ConnectionInfoForm

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します

    End Sub

    ''' <summary>
    ''' A dialog in the given mode for the given values; after OK, ConnectionInfo holds what the
    ''' boxes show.
    ''' </summary>
    Public Sub New(ByVal mode As ConnectionInfoMode, ByVal contents As AppConfig.ConnectionInfo)
        Me.New()
        mDialogMode = mode
        mConnectionInfo = contents
    End Sub

    Public ReadOnly Property ConnectionInfo() As AppConfig.ConnectionInfo
        Get
            Return mConnectionInfo
        End Get
    End Property

    ''' <summary>
    ''' The mode decides the labels, the title and which text boxes receive the account data.
    ''' </summary>
    Private mDialogMode As ConnectionInfoMode
    ''' <summary>
    ''' OnLoad reads Account, Password, TargetPath and DisplayComment from this, so it must be set
    ''' before the form loads.
    ''' </summary>
    Private mConnectionInfo As AppConfig.ConnectionInfo

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' Only AddShare mode labels the boxes as user name and password. Other modes relabel them as
        ' none and user name.
        If (mDialogMode = ConnectionInfoMode.AddShare) Then
            Label3.Text = Localizer.GetResource(LangResourceIds.UserName)
            Label4.Text = Localizer.GetResource(LangResourceIds.Password)
        Else
            Label3.Text = Localizer.GetResource(LangResourceIds.None)
            Label4.Text = Localizer.GetResource(LangResourceIds.UserName)
        End If
        Label2.Text = Localizer.GetResource(LangResourceIds.FolderPath)
        Label1.Text = Localizer.GetResource(LangResourceIds.Comment)
        btnOK.Text = String.Concat(Localizer.GetResource(LangResourceIds.OK), BlobStrings.BlobText018())
        btnCancel.Text = Localizer.GetResource(LangResourceIds.Cancel)
        Me.Button1.Text = String.Concat(Localizer.GetResource(LangResourceIds.Browse), BlobStrings.BlobText046())
        lblDirectory.Text = Localizer.GetResource(SetupTypes.ResourceKey.Directory, LangResourceIds.UpdateDateTime)
        ' Default and Dual both fall through to the change-directory title.
        If (mDialogMode = ConnectionInfoMode.AddShare) Then
            Me.Text = Localizer.GetResource(LangResourceIds.AddDirectoryToShare)
        ElseIf (mDialogMode = ConnectionInfoMode.SyncDownFolder) Then
            Me.Text = Localizer.GetResource(LangResourceIds.SelectSyncDownFolder)
        ElseIf (mDialogMode = ConnectionInfoMode.SyncUpFolder) Then
            Me.Text = Localizer.GetResource(LangResourceIds.SelectSyncUpFolder)
        Else
            Me.Text = Localizer.GetResource(LangResourceIds.DirectoryChange)
        End If

        Me.MinimizeBox = False
        Me.MaximizeBox = False


        ' Outside AddShare mode, the account goes into txtPassword, which is labelled user name
        ' above. txtUser keeps its designer text.
        If (mDialogMode = ConnectionInfoMode.AddShare) Then
            txtUser.Text = mConnectionInfo.Account
            txtPassword.Text = mConnectionInfo.Password
        Else
            txtPassword.Text = mConnectionInfo.Account
        End If
        txtDirectoryChange.Text = mConnectionInfo.TargetPath
        txtDisplayComment.Text = Me.mConnectionInfo.DisplayComment

    End Sub

    ''' <summary>
    ''' OK reads the boxes back the way OnLoad filled them.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If (mDialogMode = ConnectionInfoMode.AddShare) Then
            mConnectionInfo.Account = txtUser.Text
            mConnectionInfo.Password = txtPassword.Text
        Else
            mConnectionInfo.Account = txtPassword.Text
        End If
        mConnectionInfo.TargetPath = txtDirectoryChange.Text
        mConnectionInfo.DisplayComment = txtDisplayComment.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        UiHelper.BrowseFolder(Me, txtDirectoryChange)
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        txtDisplayComment.Clear()
    End Sub

    ''' <summary>
    ''' The values are compared directly against mDialogMode, so renumbering changes
    ''' which captions and fields each dialog uses.
    ''' </summary>
    Public Enum ConnectionInfoMode As Short
        [Default] = 0
        AddShare = 1
        Dual = 2
        SyncDownFolder = 3
        SyncUpFolder = 4
    End Enum
End Class
