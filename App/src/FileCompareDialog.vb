' Shows a modal overwrite confirmation that compares an existing file's last write time with the
' time of the file about to replace it, then reports which of five choices the user made.
' ShowCompare builds the dialog from the path and the new time, shows it, and reads UserSelect
' before the Using block disposes it. OnLoad fills every caption and date label from
' SessionCacheRegistry texts and shows the later of the two times in red. The shared click handler
' stores the choice in uiSelect and sets DialogResult, which closes the form. Escape closes it
' without storing a choice.
Imports RENVEDOR.Common.RENVEDORDefine

Partial Class FileCompareDialog
    Inherits System.Windows.Forms.Form

#Region "変数"
    ''' <summary>ユーザーの選択区分</summary>
    Private uiSelect As ComparingUserSelect = ComparingUserSelect.NO_SELECT
    ''' <summary>新しいファイルの日時</summary>
    Private newFileDate As DateTime
    ''' <summary>ファイルパス</summary>
    Private filePath As String
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' デフォルトコンストラクタ
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナに必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' 既存ファイルと新しいファイルの日時を指定するコンストラクタ
    ''' </summary>
    ''' <param name="filePath">既存ファイルのパス</param>
    ''' <param name="newFileDate">新しいファイルの日時</param>
    Friend Sub New(ByVal filePath As String, ByVal newFileDate As DateTime)
        ' Me.New() runs InitializeComponent first so the controls exist; the path and date are
        ' only stored here and are read later when OnLoad runs.
        Me.New()
        Me.filePath = filePath
        Me.newFileDate = newFileDate
    End Sub

    ''' <summary>
    ''' ユーザーの選択区分 (ボタンで閉じるまでは NO_SELECT)
    ''' </summary>
    Friend ReadOnly Property UserSelect() As ComparingUserSelect
        Get
            ' Only btnSelect_Click changes uiSelect, so a dialog closed any other way, such as
            ' with Escape, reports NO_SELECT.
            Return uiSelect
        End Get
    End Property

    ''' <summary>
    ''' 上書き確認ダイアログを表示し、ユーザーの選択区分を返す
    ''' </summary>
    Friend Shared Function ShowCompare(ByVal filePath As String, ByVal newFileDate As DateTime) As ComparingUserSelect
        Using dialog As New FileCompareDialog(filePath, newFileDate)
            dialog.ShowDialog()
            ' The choice is read after ShowDialog returns and before End Using disposes the form,
            ' so the value survives the dispose.
            Return dialog.UserSelect
        End Using
    End Function

#End Region

#Region "フォームのOnLoadイベントをオーバーライド"
    ''' <summary>
    ''' フォームのOnLoadイベントをオーバーライド
    ''' </summary>
    ''' <param name="e">イベントパラメータ</param>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)

        ' entry starts as Nothing and is only set by the GetEntryInfo call below; the date label
        ' and the colour check both read its LastWriteTime, so that call must fill it.
        Dim entry As ItemEntry = Nothing

        ' Unlike MessageDialog, the Load event is raised before the compare table is checked.
        MyBase.OnLoad(e)

        ' Setup stops only when the compare table is not loaded and its state is Failed; an
        ' unloaded table in any other state still goes on to read the texts below, and on the
        ' early return no label or button text is set.
        If Not SessionCacheRegistry.IsLoaded(TableKey.Compare) AndAlso _
           SessionCacheRegistry.GetState(TableKey.Compare) = CacheState.Failed Then
            AppMain.GetController().ExecuteProcess(ProcessKind.None, Nothing)
            Return
        End If

        Me.Icon = WindowResource.GetFormIcon()
        Me.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.OverWrite)

        imgIcon.Image = CType(SessionCacheRegistry.GetItem(RowKey.Image, _
                                                           2, _
                                                           TableKey.Default, _
                                                           -1, _
                                                           0), System.Drawing.Image)
        ' The message template gets two values: the folder part and the file name part of
        ' filePath, both taken with backslash as the separator.
        lblMessage.Text = ValueComparison.FormatText(SessionCacheRegistry.GetText(RowKey.Message, LangMessageIds.CheckExistFile2), _
                                                     New String() {FlagHelpers.GetPathPart(filePath, PathPart.Folder, False, "\"c), _
                                                                   FlagHelpers.GetPathPart(filePath, PathPart.FileName, True, "\"c)})
        lblOldFileMessage.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.OriginalFile)
        lblNewFileMessage.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.NewFileOverWrite)

        btnSelect1.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.Yes) & StringTable.SuffixText()
        btnSelect2.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.AllOverWrite) & StringTable.TextAt1416Len10()
        btnSelect3.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.No) & StringTable.TextAt1508Len10()
        btnSelect4.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.AllNo) & StringTable.TextAt1902Len10()
        btnSelect5.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.Cancel)

        ' 既存ファイルの情報
        FlagHelpers.GetEntryInfo(FlagHelpers.ToFullPath(filePath), entry, EntryInfoKind.Full, False)
        ' Both file icons are looked up from the same filePath and differ only in the Boolean
        ' argument.
        imgIconOldFile.Image = FileIconHelper.GetFileIcon(filePath, False)
        lblOldFileInfo.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.UpdateDateTime) & _
                              LabelSeparator & _
                              LabelSpacer & _
                              entry.LastWriteTime.ToString(SessionCacheRegistry.GetText(RowKey.Format, 2))

        ' 新しいファイルの情報
        imgIconNewFile.Image = FileIconHelper.GetFileIcon(filePath, True)
        ' Both date labels use UpdateDateTime and format 2, so the two times line up for comparison.
        lblNewFileInfo.Text = SessionCacheRegistry.GetText(RowKey.Text, LangResourceIds.UpdateDateTime) & _
                              LabelSeparator & _
                              LabelSpacer & _
                              newFileDate.ToString(SessionCacheRegistry.GetText(RowKey.Format, 2))

        ' 新しい方の日時を赤で表示
        If newFileDate < entry.LastWriteTime Then
            ' Example: with the existing file at 10:00 and the new one at 09:00, the existing
            ' label turns red; with the new one at 11:00, the new label turns red; equal times
            ' leave both labels in their default colour.
            lblOldFileInfo.ForeColor = Color.Red
        ElseIf newFileDate > entry.LastWriteTime Then
            lblNewFileInfo.ForeColor = Color.Red
        End If

        AppMain.NotifyMessage(MessageKind.Question)

    End Sub
#End Region

#Region "ボタン押下"
    ''' <summary>
    ''' 押されたボタンの選択区分を記録してダイアログを閉じる (取消のみ Cancel)
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles btnSelect1.Click, btnSelect2.Click, btnSelect3.Click, btnSelect4.Click, btnSelect5.Click
        ' The sender decides the choice; btnSelect5 and any other sender fall to CANCEL.
        If sender Is btnSelect1 Then
            uiSelect = ComparingUserSelect.YES
        ElseIf sender Is btnSelect2 Then
            uiSelect = ComparingUserSelect.ALL_OVERWRITE
        ElseIf sender Is btnSelect3 Then
            uiSelect = ComparingUserSelect.NO
        ElseIf sender Is btnSelect4 Then
            uiSelect = ComparingUserSelect.ALL_NO
        Else
            uiSelect = ComparingUserSelect.CANCEL
        End If
        ' Setting DialogResult closes the modal form. Only CANCEL maps to Cancel and the four
        ' other choices all give OK, so callers must read UserSelect to tell them apart.
        Me.DialogResult = If(uiSelect = ComparingUserSelect.CANCEL, DialogResult.Cancel, DialogResult.OK)
    End Sub
#End Region

#Region "キー押下操作をオーバーライド"
    ''' <summary>
    ''' OnKeyDownをオーバーライド
    ''' </summary>
    ''' <param name="e">KeyEvent</param>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Escape closes without touching uiSelect, so ShowCompare returns NO_SELECT rather than
        ' CANCEL; e.Handled is set before the base handler runs.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub
#End Region

End Class
