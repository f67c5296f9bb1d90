' Lists entries from the server so the user can pick one. OnLoad sets the captions and icon, then
' goes through SetupHelper.GetShareEntries. It adds a row only for a file, folder or shared folder
' whose Info matches either of two patterns. Each row holds the name, a localized kind label, the
' size in millions of bytes and the Info text. The first row starts selected.
Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine
Imports RENVEDOR.DirectServerSetup.SetupDefine

Partial Class FileListForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します
    End Sub

    Private mImageVersion As String
    Private mAccessDate As String
    Private mImageSize As Long
    Private mServerDirectory As String

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ColumnHeader1.Text = Localizer.GetResource(LangResourceIds.Name)
        ColumnHeader2.Text = Localizer.GetResource(LangResourceIds.FileType)
        ColumnHeader3.Text = Localizer.GetResource(LangResourceIds.Size)
        ColumnHeader4.Text = Localizer.GetResource(LangResourceIds.UpdateDateTime)

        Me.Text = Localizer.GetResource(LangResourceIds.SelectFileFromServer)
        Me.Icon = IconHelper.ToIcon(DirectCast(Localizer.GetResource(ImageIds.EXEIcon, SetupTypes.DataKind.Normal, 0), Bitmap))
        btnOK.Text = String.Concat(Localizer.GetResource(LangResourceIds.OK), BlobStrings.BlobText018())
        btnCancel.Text = Localizer.GetResource(LangResourceIds.Cancel)

        Dim oShareEntries As ManagedArrayList(Of SetupTypes.ShareEntry)
        Dim oKindText As SetupTypes.TextIndex
        oShareEntries = SetupHelper.GetShareEntries()
        ' With no entries, the loop does not run and the list stays empty.
        For iCounter As Integer = 0 To oShareEntries.Count - 1
            Dim eachEntry As SetupTypes.ShareEntry = oShareEntries.Item(iCounter)
            ' Entries of any other kind are skipped without a row.
            If (eachEntry.Kind = SetupTypes.EntryKind.File) OrElse (eachEntry.Kind = SetupTypes.EntryKind.Folder) OrElse (eachEntry.Kind = SetupTypes.EntryKind.SharedFolder) Then
                If (ObjectHelper.IsMatch(eachEntry.Info, SetupTypes.FilePattern1)) OrElse (ObjectHelper.IsMatch(eachEntry.Info, SetupTypes.FilePattern2)) Then
                    Dim oListitem As New ListViewItem
                    oListitem.Text = eachEntry.Name
                    Dim oSubItem As New ListViewItem.ListViewSubItem
                    ' oKindText is declared outside the loop. The outer kind check
                    ' guarantees that one branch assigns it on every pass, so no value carries
                    ' over from the previous entry. Folder and shared folder share the folder
                    ' label.
                    If eachEntry.Kind = SetupTypes.EntryKind.File Then
                        oKindText = SetupTypes.TextIndex.File
                    ElseIf (eachEntry.Kind = SetupTypes.EntryKind.Folder) OrElse (eachEntry.Kind = SetupTypes.EntryKind.SharedFolder) Then
                        oKindText = SetupTypes.TextIndex.Folder
                    End If
                    oSubItem.Text = Localizer.GetResource(SetupTypes.ResourceKey.FileAndFolder, oKindText)
                    oListitem.SubItems.Add(oSubItem)

                    oSubItem = New ListViewItem.ListViewSubItem
                    ' The divisor is decimal, so an entry of 2,500,000 bytes becomes 2.5 before
                    ' RoundSize and SizeFormat are applied.
                    oSubItem.Text = ObjectHelper.RoundSize(eachEntry.Size / 1000000.0).ToString(SetupTypes.SizeFormat)
                    oListitem.SubItems.Add(oSubItem)

                    oSubItem = New ListViewItem.ListViewSubItem
                    ' The fourth column, headed with the update date-time caption, shows Info, the
                    ' same text that was matched against the two patterns.
                    oSubItem.Text = eachEntry.Info

                    oListitem.SubItems.Add(oSubItem)
                    ListView1.Items.Add(oListitem)
                End If
            End If
        Next
        ' Selection only happens when at least one row exists, because indexing an empty Items
        ' collection would throw.
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub
End Class
