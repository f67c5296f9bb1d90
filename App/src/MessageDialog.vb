' Shows a modal message whose text, icon and default button come from a message definition looked
' up by id in SessionCacheRegistry. ShowMessage creates the dialog, returns the DialogResult of
' ShowDialog and disposes the form. The constructor stores the id, the button style and a fallback
' icon, and fills the message text at once. OnLoad then reads the definition, uses the passed icon
' when the definition has none, picks the image and the notification kind, and sets up either one
' OK button or a Yes/No pair. The buttons close the form through their DialogResult values, and
' Escape closes it directly.
Imports RENVEDOR.Common.RENVEDORDefine

Partial Class MessageDialog
    Inherits System.Windows.Forms.Form

#Region "変数"
    '' 表示するアイコンタイプ
    Private uiIcon As MessageIconKind
    '' 表示するボタンマスク情報
    Private uiButton As MsgBoxStyle
    '' 表示するメッセージID
    Private messageId As LangMessageIds
#End Region

#Region "コンストラクタ"
    '''=========================================================================
    ''' <summary>デフォルトコンストラクタ</summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナに必要です。
        InitializeComponent()

    End Sub

    '''=========================================================================
    ''' <summary>メッセージを指定するコンストラクタ</summary>
    ''' <param name="id">表示するメッセージID</param>
    ''' <param name="buttons">ボタン (OkOnly か YesNo)</param>
    ''' <param name="icon">メッセージ定義にアイコンが無いときのアイコン</param>
    '''=========================================================================
    Friend Sub New(ByVal id As LangMessageIds, ByVal buttons As MsgBoxStyle, ByVal icon As MessageIconKind)
        ' Me.New() must run first so txtMessage exists before its text is set; the text is filled
        ' here, before OnLoad, while the icon and buttons wait for OnLoad.
        Me.New()
        messageId = id
        uiButton = buttons
        uiIcon = icon
        txtMessage.Text = SessionCacheRegistry.GetText(RowKey.Message, id)
    End Sub

    '''=========================================================================
    ''' <summary>メッセージダイアログを表示する</summary>
    ''' <returns>OK, Yes, No (Escape なら Cancel)</returns>
    '''=========================================================================
    Friend Shared Function ShowMessage(ByVal id As LangMessageIds, ByVal buttons As MsgBoxStyle, ByVal icon As MessageIconKind) As DialogResult
        Using dialog As New MessageDialog(id, buttons, icon)
            ' The result of ShowDialog is returned from inside the Using block, so the form is
            ' still disposed once it has closed.
            Return dialog.ShowDialog()
        End Using
    End Function
#End Region

#Region "フォームのOnLoadイベントをオーバーライド"
    '''=========================================================================
    ''' <summary>フォームのOnLoadイベントをオーバーライド</summary>
    ''' <param name="e">イベントパラメータ</param>
    '''=========================================================================
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' メッセージ情報
        Dim message As MessageInfo
        ' icoType stays Information unless a later icon case changes it, both for icons at or
        ' below Information and for any icon that no case matches.
        Dim icoType As MessageKind = MessageKind.Information
        ' The definition is fetched before the base OnLoad runs; its Icon and DefaultButton decide
        ' the image, the notification kind and the focused button below.
        message = CType(SessionCacheRegistry.GetItem(RowKey.MessageDefinition, _
                                                     messageId, _
                                                     TableKey.Default, _
                                                     -1, _
                                                     0), MessageInfo)

        MyBase.OnLoad(e)

        ' フォームアイコンの設定
        Me.Icon = WindowResource.GetFormIcon()
        ' フォームタイトルの設定
        Me.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.Check)

        ' アイコンが未設定ならデフォルト値を設定
        If message.Icon = MessageIconKind.None Then
            ' A definition without its own icon takes the one passed to the constructor; example:
            ' definition None with Critical passed gives image 4 and a Critical notification.
            message.Icon = uiIcon
        End If

        txtMessage.ScrollBars = ScrollBars.Vertical

        Select Case message.Icon
            ' Is <= covers None and any icon value ordered at or below Information. Image 1 is
            ' used only with OkOnly; every other button style gets image 2, the same image the
            ' Question case uses.
            Case Is <= MessageIconKind.Information
                If uiButton = MsgBoxStyle.OkOnly Then
                    imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                       1, _
                                                                       TableKey.Default, _
                                                                       -1, _
                                                                       0), System.Drawing.Image)
                Else
                    imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                       2, _
                                                                       TableKey.Default, _
                                                                       -1, _
                                                                       0), System.Drawing.Image)
                End If
            Case MessageIconKind.Question
                icoType = MessageKind.Question
                imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                   2, _
                                                                   TableKey.Default, _
                                                                   -1, _
                                                                   0), System.Drawing.Image)
            ' Exclamation and Caution both notify as Warning but show different images, 3 and 6;
            ' an icon that matches no case leaves imgIcon unchanged.
            Case MessageIconKind.Exclamation
                icoType = MessageKind.Warning
                imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                   3, _
                                                                   TableKey.Default, _
                                                                   -1, _
                                                                   0), System.Drawing.Image)
            Case MessageIconKind.Caution
                icoType = MessageKind.Warning
                imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                   6, _
                                                                   TableKey.Default, _
                                                                   -1, _
                                                                   0), System.Drawing.Image)
            Case MessageIconKind.Critical
                icoType = MessageKind.Critical
                imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                                   4, _
                                                                   TableKey.Default, _
                                                                   -1, _
                                                                   0), System.Drawing.Image)
        End Select

        ' メッセージダイアログ用OnLoad処理
        If uiButton = MsgBoxStyle.OkOnly Then
            ' ok
            btnSelect2.Visible = True
            ' With OkOnly only btnSelect2 is set up, and its OK result closes the modal form so
            ' ShowMessage returns OK. With a style other than OkOnly or YesNo neither branch runs,
            ' so this code makes no button visible.
            btnSelect2.DialogResult = DialogResult.OK
            ' These labels and suffixes are shared with FileCompareDialog's buttons, so a change to
            ' either text shows in both dialogs.
            btnSelect2.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.OK) & _
                              StringTable.TextAt1902Len10()
            btnSelect2.Focus()
        ElseIf uiButton = MsgBoxStyle.YesNo Then
            '' yes/no

            btnSelect1.Visible = True
            btnSelect2.Visible = True

            ' Yes and No come straight from the buttons' DialogResult values, so no click handler
            ' is needed for this dialog.
            btnSelect1.DialogResult = DialogResult.Yes
            btnSelect2.DialogResult = DialogResult.No

            btnSelect1.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.Yes) & _
                              StringTable.SuffixText()
            btnSelect2.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.No) & _
                              StringTable.TextAt1508Len10()

            ' デフォルトボタンを選択
            If message.DefaultButton = 0 Then
                ' DefaultButton 0 focuses Yes; any other value, for example 1, focuses No.
                btnSelect1.Focus()
            Else
                btnSelect2.Focus()
            End If

        End If

        ' The notification kind follows the resolved icon, not the button style, so an Information
        ' message with Yes/No buttons still notifies as Information.
        AppMain.NotifyMessage(icoType)

    End Sub
#End Region

#Region "キーが押された時の処理をオーバーライド"
    '''=========================================================================
    ''' <summary>
    ''' OnKeyDownをオーバーライドする
    ''' </summary>
    '''=========================================================================
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Closing a modal form this way leaves its DialogResult as Cancel, which ShowMessage
        ' passes back to the caller.
        If e.KeyCode = Keys.Escape Then
            ' クローズ
            Me.Close()
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub
#End Region

End Class
