' Dialog that lists the entries returned by ListHelper.GetEntries so the user can choose one.
' OnLoad sets the captions and icon, then adds one row per entry with no filtering. Each row holds
' the name, the category and size converted by ListHelper.ToDisplayText, and the note. The first
' row starts selected when the list is not empty.
Option Explicit On
Option Strict On

Imports RENVEDOR.Common.RENVEDORDefine
Imports RENVEDOR.DirectServerSetup.SetupDefine

Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

#Region "Member Variable"

    Private mSelectedItem As String
    Private mItemData As Byte()

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub


#Region "Control Relataed メソッド"

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        Me.ColumnHeader1.Text = Localizer.GetResource(LangResourceIds.HeaderFolder)
        Me.ColumnHeader2.Text = Localizer.GetResource(LangResourceIds.FileType)
        Me.ColumnHeader3.Text = Localizer.GetResource(LangResourceIds.Size)
        Me.ColumnHeader4.Text = Localizer.GetResource(LangResourceIds.UpdateDateTime)
        Me.Text = Localizer.GetResource(LangResourceIds.SelectOneOfTheFiles)
        Me.Icon = IconHelper.ToIcon(DirectCast(Localizer.GetResource(ImageIds.ListIcon, SetupTypes.DataKind.Normal, 0), Bitmap))
        Me.btnOK.Text = String.Concat(Localizer.GetResource(LangResourceIds.OK), BlobStrings.BlobText018())
        Me.btnCancel.Text = Localizer.GetResource(LangResourceIds.Cancel)

        Dim oListitem As ListViewItem
        ' Every entry is added in the order GetEntries returns it. An empty result leaves the list
        ' empty.
        Dim oItemList As ManagedArrayList(Of SetupTypes.ListEntry) = ListHelper.GetEntries()
        For iCounter As Integer = 0 To oItemList.Count - 1
            Dim eachItem As SetupTypes.ListEntry = oItemList.Item(iCounter)
            oListitem = New ListViewItem
            oListitem.Text = eachItem.Name
            Dim oSubItem As New ListViewItem.ListViewSubItem
            ' Category and Size are both converted by ListHelper.ToDisplayText rather than
            ' formatted here.
            oSubItem.Text = ListHelper.ToDisplayText(eachItem.Category)
            oListitem.SubItems.Add(oSubItem)

            oSubItem = New ListViewItem.ListViewSubItem
            oSubItem.Text = ListHelper.ToDisplayText(eachItem.Size)
            oListitem.SubItems.Add(oSubItem)

            oSubItem = New ListViewItem.ListViewSubItem
            ' The note is placed in the fourth column, which carries the update date-time caption.
            oSubItem.Text = eachItem.Note
            oListitem.SubItems.Add(oSubItem)

            Me.ListView1.Items.Add(oListitem)
        Next
        ' This guard keeps an empty list from throwing on Items(0).
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items(0).Selected = True
        End If

    End Sub


#End Region
#End Region
End Class
