Imports System.IO
Imports System.Windows.Forms
Imports RENVEDOR.Common.RENVEDORDefine
Imports Xunit

''' <summary>App's message dialog (MessageDialog) and file compare dialog (FileCompareDialog).</summary>
Public Class DialogTests

    Private ReadOnly _notified As New List(Of MessageKind)

    Private Sub OnNotified(ByVal kind As MessageKind)
        _notified.Add(kind)
    End Sub

    Private Class EscapeMessage
        Inherits MessageDialog
        Public Sub New()
            MyBase.New(LangMessageIds.CheckLogoff, MsgBoxStyle.YesNo, MessageIconKind.None)
        End Sub
        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            OnKeyDown(New KeyEventArgs(Keys.Escape))
        End Sub
    End Class

    Private Class EscapeCompare
        Inherits FileCompareDialog
        Public Sub New()
            MyBase.New("/nonexistent/a.txt", DateTime.Now)
        End Sub
        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            OnKeyDown(New KeyEventArgs(Keys.Escape))
        End Sub
    End Class

    Private Shared Function Image(ByVal n As Short) As Object
        Return SessionCacheRegistry.GetItem(RowKey.Image, n, TableKey.Default, -1, 0)
    End Function

    <Fact>
    Public Sub MessageDialogShowsImageButtonsAndResult()
        AddHandler AppMain.MessageNotified, AddressOf OnNotified
        Try
            ' Input is an Information message: OkOnly shows image 1 and a single OK button.
            Using dialog As New MessageDialog(LangMessageIds.Input, MsgBoxStyle.OkOnly, MessageIconKind.None)
                dialog.Show()
                Assert.Equal("Check", dialog.Text)
                Assert.Equal("Input", dialog.txtMessage.Text)
                Assert.Same(Image(1), dialog.imgIcon.Image)
                Assert.False(dialog.btnSelect1.Visible)
                Assert.Equal("OK", dialog.btnSelect2.Text)
                Assert.Equal(DialogResult.OK, dialog.btnSelect2.DialogResult)
                Assert.Same(dialog.btnSelect2, dialog.ActiveControl)
            End Using
            ' ConfirmCancelWizard is a Question message with default button 1: image 2, No focused.
            Using dialog As New MessageDialog(LangMessageIds.ConfirmCancelWizard, MsgBoxStyle.YesNo, MessageIconKind.None)
                dialog.Show()
                Assert.Same(Image(2), dialog.imgIcon.Image)
                Assert.Same(dialog.btnSelect2, dialog.ActiveControl)
            End Using
            ' NotExists is a Warning message: image 3, Yes and No, Yes focused (default button 0).
            Using dialog As New MessageDialog(LangMessageIds.NotExists, MsgBoxStyle.YesNo, MessageIconKind.None)
                Dim seen As Object() = Nothing
                Using ActOn(Of MessageDialog)(Sub(d)
                                                seen = {d.imgIcon.Image, d.btnSelect1.Text, d.btnSelect2.Text, d.ActiveControl}
                                                d.btnSelect2.PerformClick()
                                            End Sub)
                    Assert.Equal(DialogResult.No, dialog.ShowDialog())
                End Using
                Assert.Equal(New Object() {Image(3), "Yes", "No", dialog.btnSelect1}, seen)
            End Using
            Assert.Equal(New MessageKind() {MessageKind.Information, MessageKind.Question, MessageKind.Warning}, _notified.ToArray())
            ' Escape gives Cancel, not Yes or No.
            Using dialog As New EscapeMessage(), timer = ActOn(Of Form)(Nothing)
                Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
            End Using
        Finally
            RemoveHandler AppMain.MessageNotified, AddressOf OnNotified
        End Try
    End Sub

    <Fact>
    Public Sub CompareDialogShowsDatesAndEachButtonGivesItsChoice()
        Dim path As String = System.IO.Path.GetTempFileName()
        Dim newDate As New DateTime(2024, 5, 6, 10, 0, 0)
        File.SetLastWriteTime(path, New DateTime(2020, 1, 2, 3, 4, 5))
        AddHandler AppMain.MessageNotified, AddressOf OnNotified
        Try
            Using dialog As New FileCompareDialog(path, newDate)
                dialog.Show()
                Assert.Equal("Overwrite", dialog.Text)
                Assert.Equal(New String() {"Yes", "Overwrite all", "No", "No to all", "Cancel"}, _
                             New String() {dialog.btnSelect1.Text, dialog.btnSelect2.Text, dialog.btnSelect3.Text, dialog.btnSelect4.Text, dialog.btnSelect5.Text})
                Assert.Equal(path & " already exists in . Overwrite it?", dialog.lblMessage.Text)
                Assert.Equal("Update date/time: 2020/01/02 03:04:05", dialog.lblOldFileInfo.Text)
                Assert.Equal("Update date/time: 2024/05/06 10:00:00", dialog.lblNewFileInfo.Text)
                Assert.Equal(Drawing.Color.Red, dialog.lblNewFileInfo.ForeColor)
                Assert.NotEqual(Drawing.Color.Red, dialog.lblOldFileInfo.ForeColor)
            End Using
            Assert.Equal(New MessageKind() {MessageKind.Question}, _notified.ToArray())

            Dim choices As ComparingUserSelect() = {ComparingUserSelect.YES, ComparingUserSelect.ALL_OVERWRITE, _
                ComparingUserSelect.NO, ComparingUserSelect.ALL_NO, ComparingUserSelect.CANCEL}
            For i As Integer = 0 To 4
                Using dialog As New FileCompareDialog(path, newDate)
                    Dim button As Button = {dialog.btnSelect1, dialog.btnSelect2, dialog.btnSelect3, dialog.btnSelect4, dialog.btnSelect5}(i)
                    Using ActOn(Of FileCompareDialog)(Sub(d) button.PerformClick())
                        Assert.Equal(If(i = 4, DialogResult.Cancel, DialogResult.OK), dialog.ShowDialog())
                    End Using
                    Assert.Equal(choices(i), dialog.UserSelect)
                End Using
            Next
            Using dialog As New EscapeCompare(), timer = ActOn(Of Form)(Nothing)
                Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
                Assert.Equal(ComparingUserSelect.NO_SELECT, dialog.UserSelect)
            End Using

            ' A failed compare table hands over to the controller and fills nothing.
            _notified.Clear()
            Dim requests As Integer = AppMain.GetController().RequestCount
            SessionCacheRegistry.SetState(TableKey.Compare, CacheState.Failed)
            Try
                Using dialog As New FileCompareDialog(path, newDate)
                    dialog.Show()
                    Assert.Equal("lblMessage", dialog.lblMessage.Text)
                End Using
            Finally
                SessionCacheRegistry.SetState(TableKey.Compare, CacheState.NotLoaded)
            End Try
            Assert.Equal(requests + 1, AppMain.GetController().RequestCount)
            Assert.Empty(_notified)
        Finally
            RemoveHandler AppMain.MessageNotified, AddressOf OnNotified
            File.Delete(path)
        End Try
    End Sub

End Class
