Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.DirectServerSetup
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig
Imports Xunit

''' <summary>The setup program's dialogs, its filtered text box and its collections.</summary>
<Collection("Setup")>
Public Class SetupDialogTests
    Inherits SetupSettingsTest

    ''' <summary>Saves the folder as the database folder, which makes SetupConfig.HoldsDatabase() True.</summary>
    Private Sub SaveDatabaseFolder(ByVal databaseFolder As String)
        Save(SetupConfig.DatabaseFolderKey & vbTab & databaseFolder)
    End Sub

    Private Function MakeFile(ByVal name As String, ByVal size As Long) As String
        Dim filePath As String = Path.Combine(Folder, name)
        Using stream As New FileStream(filePath, FileMode.Create)
            stream.SetLength(size)
        End Using
        Return filePath
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    <Fact>
    Public Sub ModeSelectOffersTheChoicesOfTheConflict()
        SaveDatabaseFolder(Folder)
        Using form As New ModeSelectForm(SetupTypes.ConflictState.DB_CRASH)
            form.Show()
            Assert.Equal("Select mode", form.Text)
            Assert.Equal("D5 crash conflict", form.txtMessage.Text)
            Assert.Equal({"Insert DB", "Reinstall", "Stop DB disk"}, {form.rdbMode1.Text, form.rdbMode2.Text, form.rdbMode3.Text})
            Assert.True(form.rdbMode3.Visible)
            Assert.True(form.rdbMode1.Checked)
            Assert.NotNull(form.rdbMode1.Image)
            Invoke(form, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.True(form.IsDisposed)
        End Using
        File.Delete(SetupConfig.SettingsFilePath)
        Using form As New ModeSelectForm(SetupTypes.ConflictState.RECEIVE_NORMAL)
            form.Show()
            Assert.Equal("R1 warn modified data", form.txtMessage.Text)
            Assert.Equal({"Stop DB disk", "Reinstall"}, {form.rdbMode1.Text, form.rdbMode2.Text})
            Assert.False(form.rdbMode3.Visible)
            Assert.True(form.rdbMode1.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ProgressRunsTheWorkWithTheFormAsStateAndFailsWithoutIt()
        Dim state As Object = Nothing
        Using form As New ProgressForm(Sub(s)
                                           state = s
                                           DirectCast(s, IProgressReporter).Finish(SetupTypes.WorkResult.Succeeded)
                                       End Sub, False)
            Using ActOn(Of ProgressForm)(Nothing)
                form.ShowDialog()
            End Using
            Assert.Same(form, state)
            Assert.Equal(SetupTypes.WorkResult.Succeeded, form.Result)
        End Using
        Dim log As New StringWriter()
        Dim listener As New TextWriterTraceListener(log)
        Trace.Listeners.Add(listener)
        Try
            Using form As New ProgressForm(Nothing, True)
                Using ActOn(Of ProgressForm)(Nothing)
                    form.ShowDialog()
                End Using
                Assert.Equal(SetupTypes.WorkResult.Failed, form.Result)
            End Using
            listener.Flush()
            Assert.Contains("ThreadPoolError", log.ToString())
        Finally
            Trace.Listeners.Remove(listener)
        End Try
    End Sub

    <Fact>
    Public Sub FileListShowsMatchingEntriesAndItemListShowsAll()
        SaveDatabaseFolder(Folder)
        MakeFile("a.db", 2500000)
        MakeFile("b.txt", 10)
        Directory.CreateDirectory(Path.Combine(Folder, "c.dat"))
        Using form As New FileListForm()
            form.Show()
            Dim rows As New Dictionary(Of String, String())
            For Each item As ListViewItem In form.ListView1.Items
                rows(item.Text) = {item.SubItems(1).Text, item.SubItems(2).Text}
            Next
            Assert.Equal({"a.db", "c.dat"}, rows.Keys.OrderBy(Function(k) k).ToArray())
            Assert.Equal({"File", "2.5"}, rows("a.db"))
            Assert.Equal({"Folder", "0.0"}, rows("c.dat"))
            Assert.True(form.ListView1.Items(0).Selected)
        End Using
        Using form As New ItemListForm()
            form.Show()
            ' The settings file counts as well.
            Assert.Equal(4, form.ListView1.Items.Count)
            Assert.True(form.ListView1.Items(0).Selected)
        End Using
        SaveDatabaseFolder(Path.Combine(Folder, "c.dat"))
        Using form As New FileListForm()
            form.Show()
            Assert.Equal(0, form.ListView1.SelectedItems.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionInfoPutsTheAccountByMode()
        Dim contents As New SetupConfig.ConnectionInfo With {.Account = "bob", .Password = "pw", .TargetPath = "/tmp"}
        Using form As New ConnectionInfoForm(ConnectionInfoForm.ConnectionInfoMode.AddShare, contents)
            form.Show()
            Assert.Equal({"Add directory to share", "User name", "Password", "bob", "pw"},
                         {form.Text, form.Label3.Text, form.Label4.Text, form.txtUser.Text, form.txtPassword.Text})
        End Using
        Using form As New ConnectionInfoForm(ConnectionInfoForm.ConnectionInfoMode.SyncDownFolder, contents)
            form.Show()
            Assert.Equal({"Select sync down folder", "None", "User name", "", "bob", "/tmp"},
                         {form.Text, form.Label3.Text, form.Label4.Text, form.txtUser.Text, form.txtPassword.Text, form.txtDirectoryChange.Text})
            form.txtPassword.Text = "ann"
            form.btnOK.PerformClick()
            Assert.Equal("ann", form.ConnectionInfo.Account)
        End Using
    End Sub

    <Fact>
    Public Sub BackupInfoShowsTheDateAndFilesAndChangeReadsAnotherFolder()
        Dim record As New SetupConfig.BackupRecord With {.BackupTimestamp = New Date(2020, 1, 2, 3, 4, 5),
                                                       .Files = {MakeFile("a.db", 1), Path.Combine(Folder, "gone.db")}}
        Dim other As String = Directory.CreateDirectory(Path.Combine(Folder, "other")).FullName
        File.WriteAllText(Path.Combine(other, "x.db"), "x")
        File.WriteAllText(Path.Combine(other, "y.db"), "y")
        Using form As New BackupInfoForm(record)
            form.Show()
            Assert.Equal(New Date(2020, 1, 2, 3, 4, 5).ToString(SetupTypes.DateTimeFormat), form.lblBackupDateTime.Text)
            Assert.Equal(1, form.ListView1.Items.Count)
            Assert.Equal(record.Files(0), form.ListView1.Items(0).SubItems(1).Text)
            Dim shownPath As String = Nothing
            Using ActOn(Of ConnectionInfoForm)(Sub(dialog)
                                                   shownPath = dialog.txtDirectoryChange.Text
                                                   dialog.txtDirectoryChange.Text = other
                                                   dialog.btnOK.PerformClick()
                                               End Sub)
                form.btnChange.PerformClick()
            End Using
            Assert.Equal(Folder, shownPath)
            Assert.Equal(2, form.ListView1.Items.Count)
            Assert.Equal(Path.Combine(other, "y.db"), form.BackupRecord.Files(1))
        End Using
    End Sub

    <Fact>
    Public Sub FilteredTextBoxDropsRejectedInput()
        Using form As New Form(), box As New FilteredTextBox()
            form.Controls.Add(box)
            form.Show()
            box.SetInputType(SetupTypes.InputType.Digits)
            box.Text = "12"
            box.Text = "1a"
            Assert.Equal("12", box.Text)
            Dim letter As New KeyPressEventArgs("x"c)
            Invoke(box, "OnKeyPress", letter)
            Assert.True(letter.Handled)
            Dim digit As New KeyPressEventArgs("3"c)
            Invoke(box, "OnKeyPress", digit)
            Assert.False(digit.Handled)
            Dim selectAll As New KeyPressEventArgs(SetupConfig.SelectAllKey)
            Invoke(box, "OnKeyPress", selectAll)
            Assert.True(selectAll.Handled)
            Assert.Equal(2, box.SelectionLength)
            box.ReadOnly = True
            box.Text = "ab"
            Assert.Equal("ab", box.Text)
        End Using
    End Sub

    Private Class Item
        Implements IDisposable, ICloneable
        Public Disposed As Boolean
        Public Name As String
        Public Sub Dispose() Implements IDisposable.Dispose
            Disposed = True
        End Sub
        Public Function Clone() As Object Implements ICloneable.Clone
            Return New Item With {.Name = Name}
        End Function
    End Class

    <Fact>
    Public Sub ManagedArrayListKeepsOrderDisposesAndClones()
        Dim a As New Item With {.Name = "a"}, b As New Item With {.Name = "b"}, c As New Item With {.Name = "c"}
        Dim list As New ManagedArrayList(Of Item)(True)
        Assert.Null(list.ToTrimmedArray())
        list.Append(c)
        list.Append(a)
        list.Insert(1, b)
        Assert.Equal({c, b, a}, list.ToTrimmedArray())
        list.SortItems(Comparer(Of Item).Create(Function(x, y) String.Compare(x.Name, y.Name)))
        Dim copy = DirectCast(list.Clone(), ManagedArrayList(Of Item))
        Assert.Equal({"a", "b", "c"}, copy.ToTrimmedArray().Select(Function(i) i.Name))
        Assert.NotSame(a, copy(0))
        list.RemoveAtIndex(0)
        Assert.True(a.Disposed)
        Assert.Equal({b, c}, list.ToTrimmedArray())
        copy.RemoveAtIndex(0)
        Assert.False(b.Disposed)
        list.SetItemAtIndex(a, 12)
        Assert.Equal(13, list.Count)
        ' An unset slot of a fixed-size list holds Nothing and is removed without a Dispose.
        Dim fixedList As New ManagedArrayList(Of Item)(2, True, False)
        fixedList.RemoveAtIndex(0)
        Assert.Equal(1, fixedList.Count)
        ' A shallow copy shares the items, which only the original disposes.
        Dim value As New RecordSetTests.Owned()
        Dim owning As New ManagedArrayList(Of RecordSetTests.Owned)(True)
        owning.Append(value)
        DirectCast(owning.Clone(), ManagedArrayList(Of RecordSetTests.Owned)).RemoveAtIndex(0)
        Dim owningStore As New OrderedArrayDictionary(Of String, RecordSetTests.Owned)(True)
        owningStore.Append("v", value)
        DirectCast(owningStore.Clone(), OrderedArrayDictionary(Of String, RecordSetTests.Owned)).ClearAndDispose()
        Assert.False(value.Disposed)
    End Sub

    <Fact>
    Public Sub DisposingDictionaryDisposesByItsFlagAndClones()
        Dim a As New Item With {.Name = "a"}, b As New Item With {.Name = "b"}
        Dim owner As New DisposingDictionary(Of String, Item)(True)
        owner.AddEntry("a", a)
        owner.AddEntry("b", b)
        Assert.Equal({"a", "b"}, owner.GetKeyList().ToTrimmedArray().OrderBy(Function(k) k))
        Dim copy = DirectCast(owner.Clone(), DisposingDictionary(Of String, Item))
        Assert.NotSame(a, copy("a"))
        Assert.True(owner.RemoveAndDispose("a"))
        Assert.True(a.Disposed)
        owner.AddEntry("n", Nothing)
        Assert.True(owner.RemoveAndDispose("n"))
        Assert.False(owner.HasKey("a"))
        copy.ClearAndDispose()
        Assert.False(b.Disposed)
        owner.ClearAndDispose()
        Assert.True(b.Disposed)
        Assert.Equal(0, owner.EntryCount)
        Dim plain As New DisposingDictionary(Of String, String)(False)
        plain.AddEntry("k", "v")
        plain.RemoveAndDispose("k")
        Assert.Equal(0, plain.EntryCount)
    End Sub

    <Fact>
    Public Sub OrderedArrayDictionaryKeepsInsertionOrder()
        Dim store As New OrderedArrayDictionary(Of String, Item)(True)
        Dim items = {"z", "m", "a", "q"}.Select(Function(n) New Item With {.Name = n}).ToArray()
        For Each i In items
            store.Append(i.Name, i)
        Next
        Assert.Equal({"z", "m", "a", "q"}, store.AllKeys)
        Assert.Same(items(2), store("a"))
        Assert.Throws(Of ArgumentException)(Function() store("nope"))
        Dim target(1) As String
        store.CopyKeysTo(target, 2)
        Assert.Equal({"a", "q"}, target)
        store.RemoveAtIndex(1)
        Assert.True(items(1).Disposed)
        Assert.Equal({"z", "a", "q"}, store.Select(Function(p) p.Key))
        Assert.Equal({items(0), items(2), items(3)}, store.AllValues)
        store.Append("n", Nothing)
        store.RemoveAtIndex(3)
        Assert.Equal({"z", "a", "q"}, store.AllKeys)
        Dim copy = DirectCast(store.Clone(), OrderedArrayDictionary(Of String, Item))
        Assert.NotSame(items(0), copy("z"))
        copy.ClearAndDispose()
        Assert.False(items(0).Disposed)
    End Sub

    <Fact>
    Public Sub CloneableListTrimsAndClones()
        Dim list As New RENVEDOR.DirectServerSetup.CloneableList(Of Item)(True)
        For n = 1 To 10
            list.Add(New Item With {.Name = n.ToString()})
        Next
        Dim first = list(0)
        Dim copy = DirectCast(list.Clone(), RENVEDOR.DirectServerSetup.CloneableList(Of Item))
        Assert.NotSame(first, copy(0))
        Assert.Equal("1", copy(0).Name)
        list.RemoveRangeAndDispose(0, 7)
        Assert.True(first.Disposed)
        Assert.Equal(3, list.Capacity)
        list.Add(Nothing)
        list.RemoveAtAndDispose(3)
        Dim capacity = copy.Capacity
        copy.RemoveRangeAndDispose(0, 5)
        Assert.Equal(capacity, copy.Capacity)
        copy.ClearAndDispose()
        Assert.False(list(0).Disposed)
    End Sub

End Class
