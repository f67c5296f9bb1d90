Imports System.Threading.Tasks
Imports RENVEDOR.Common.RENVEDORDefine
Imports Xunit

''' <summary>The record-set twins and the simple-reader twins, through 003's interfaces.</summary>
Public Class RecordSetTests

    Friend Class Owned
        Implements IDisposable
        Public Disposed As Boolean
        Public Sub Dispose() Implements IDisposable.Dispose
            Disposed = True
        End Sub
    End Class

    Private Shared Function NewReader(ByVal kind As String) As IRecordReader
        If kind = "SortedRowSet" Then Return New SortedRowSet(Of Integer, Integer, Integer)()
        Return New IndexedRowSet(Of Integer, Integer, Integer)()
    End Function

    ''' <summary>Field 0 a number, field 1 a name; row ids 100, 101, ... hold values(i) and "r" &amp; i.</summary>
    Private Shared Function Fill(ByVal reader As IRecordReader, ByVal ParamArray values As Integer()) As IRecordReader
        reader.AddField(1, DataTypes.Int32, 0, False)
        reader.AddField(New ColumnDefinition() With {.Id = 2, .DataType = DataTypes.String}, False)
        For i As Integer = 0 To values.Length - 1
            Dim row As New ValueSequence(100 + i, reader.FieldCount)
            row(0) = values(i)
            row(1) = "r" & i
            reader.Store(row, False, False, False)
        Next
        Return reader
    End Function

    Private Shared Function Ids(ByVal reader As IRecordReader) As Integer()
        Return Array.ConvertAll(reader.Rows, Function(r) r.RowId)
    End Function

    <Theory>
    <InlineData("SortedRowSet")>
    <InlineData("IndexedRowSet")>
    Public Sub StoreFindAfterRemovalsAndSort(ByVal kind As String)
        Dim rs As IRecordSet = DirectCast(NewReader(kind), IRecordSet)
        rs.SetKeyColumns(0)
        Fill(rs, 5, 3, 9, 1, 7)
        Assert.Equal(5, rs.Length)
        Assert.Equal(2, rs.FieldCount)
        Assert.Equal(9, rs.GetRow(2)(0))
        Assert.Equal(DataTypes.String, rs.FieldByKey(2, 0).DataType)
        Assert.Equal(1, rs.FindKeyIndex(2, 0))
        Assert.Equal(-1, rs.FindKeyIndex(9, 9))

        rs.RemoveAt(1, True)
        rs.RemoveRange(0, 1, True)
        Assert.Equal(2, rs.Find(104))
        rs.SortBy(0)
        Assert.Equal(New Integer() {103, 104, 102}, Ids(rs))
        Dim late As New ValueSequence(105, 2)
        late(0) = 4
        rs.Store(late, False, False, False)
        For Each id As Integer In New Integer() {102, 103, 104, 105}
            Assert.Equal(Array.IndexOf(Ids(rs), id), rs.Find(id))
        Next
        Assert.Equal(-1, rs.Find(100))

        ' Binary search on the sort column: found at i gives -i-1, else the insertion point.
        rs.RemoveAt(3, True)
        Assert.Equal(-2, rs.IndexOf(CObj(7)))
        Assert.Equal(2, rs.IndexOf(CObj(8)))
        Assert.Equal(-1, rs.IndexOf(rs.GetRow(0)))
        Assert.Equal(104, rs.Search("r4", 1).RowId)
        Assert.Null(rs.Search(Nothing, 1))
        Assert.Equal(0, rs.Match(New Object() {1, "r3"}, New Integer() {0, 1}))
        Assert.Equal(-1, rs.Match(New Object() {1, "r4"}, New Integer() {0, 1}))
        Assert.Equal(102, DirectCast(rs.Lookup(New Object() {9}, Nothing), ValueSequence).RowId)
        Assert.Equal("none", rs.Lookup(New Object() {5}, "none"))
    End Sub

    <Theory>
    <InlineData("SortedRowSet")>
    <InlineData("IndexedRowSet")>
    Public Sub EditCancelKeepsAndCommitReplacesAndReleasesTheHold(ByVal kind As String)
        Dim rs As IRecordSet = DirectCast(Fill(NewReader(kind), 1, 2), IRecordSet)
        rs.IsLockEnabled = True
        Dim edit As ValueSequence = rs.BeginEdit(1, True)
        edit(1) = "changed"
        Assert.Equal("r1", rs.GetRow(1)(1))
        Assert.Same(edit, rs.EditedRow)
        Assert.Equal(101, rs.EndEdit(True, False))
        Assert.Equal("r1", rs.GetRow(1)(1))

        rs.BeginEdit(1, True)(1) = "x"
        Assert.Equal(101, rs.EndEdit(False, False))
        Assert.Equal("x", rs.GetRow(1)(1))
        ' The edit's exclusive hold is left, so another thread can store.
        Assert.True(Task.Run(Sub() rs.Store(New ValueSequence(102, 2), False, False, False)).Wait(5000))
        Assert.Equal(2, rs.Find(102))
    End Sub

    <Theory>
    <InlineData("SortedRowSet")>
    <InlineData("IndexedRowSet")>
    Public Sub HoldsBlockOtherWritersUntilEnded(ByVal kind As String)
        Dim rs As IRecordSet = DirectCast(Fill(NewReader(kind), 1), IRecordSet)
        rs.IsLockEnabled = True
        rs.BeginIndexing()
        rs.BeginSharedAccess()
        rs.Store(New ValueSequence(101, 2), False, False, False)
        Dim other As Task = Task.Run(Sub() rs.Store(New ValueSequence(102, 2), False, False, False))
        Assert.False(other.Wait(300))
        rs.EndSharedAccess()
        Assert.False(other.Wait(300))
        rs.EndIndexing()
        Assert.True(other.Wait(5000))
        Assert.Equal(3, rs.Length)
    End Sub

    <Theory>
    <InlineData("SortedRowSet")>
    <InlineData("IndexedRowSet")>
    Public Sub FlaggedValuesAreDisposedWhenUnflaggedOrReplaced(ByVal kind As String)
        Dim rs As IRecordSet = DirectCast(Fill(NewReader(kind), 1), IRecordSet)
        Dim first As New Owned(), second As New Owned(), third As New Owned()
        rs.GetRow(0)(1) = first
        rs.Flag(100, New Integer() {1})
        rs.Flag(100, 1)
        Assert.Equal(New Integer() {1}, rs.FlaggedColumns(False)(100))
        rs.Unflag(100, 1)
        Assert.True(first.Disposed)
        Assert.Null(rs.FlaggedColumns(False))

        ' Committing an edit disposes the flagged value it replaced; a column flagged during the
        ' edit is flagged after it.
        rs.GetRow(0)(1) = second
        rs.Flag(100, 1)
        rs.BeginEdit(0, True)(1) = third
        rs.Flag(100, 0)
        rs.EndEdit(False, False)
        Assert.True(second.Disposed)
        Assert.False(third.Disposed)
        Assert.Equal(New Integer() {0}, rs.FlaggedColumns(True)(100))

        ' ReleaseOwnership hands ownership back: nothing is disposed.
        rs.Flag(100, 1)
        rs.ReleaseOwnership()
        Assert.Null(rs.FlaggedColumns(False))
        rs.RemoveAt(0, True)
        Assert.False(third.Disposed)

        ' RemoveRange without dispose drops a flagged row and leaves its value alone.
        Dim kept As New ValueSequence(101, 2)
        kept(1) = New Owned()
        rs.Store(kept, False, False, False)
        rs.Flag(101, 1)
        rs.RemoveRange(0, 1, False)
        Assert.Equal(0, rs.Length)
        Assert.False(DirectCast(kept(1), Owned).Disposed)
    End Sub

    <Theory>
    <InlineData("SortedRowSet")>
    <InlineData("IndexedRowSet")>
    Public Sub CommitClearsRowsAndRestoreEmptiesEverything(ByVal kind As String)
        Dim rs As IRecordSet = DirectCast(Fill(NewReader(kind), 2, 1), IRecordSet)
        Dim owned As New Owned()
        rs.SetKeyColumns(0)
        rs.SortBy(0)
        rs.Label = "label"
        rs.GetRow(0)(1) = owned
        rs.Flag(101, 1)
        rs.ClearRows()
        Assert.True(owned.Disposed)
        Assert.Equal(0, rs.Length)
        Assert.Equal(2, rs.FieldCount)
        Assert.Equal(-1, rs.Find(101))
        Assert.Equal("label", rs.Label)

        rs.Store(New ValueSequence(7, 2), False, False, False)
        rs.Reset(True)
        Assert.Equal(0, rs.Length)
        Assert.Equal(0, rs.FieldCount)
        Assert.Null(rs.SortColumns)
        Assert.Null(rs.KeyColumns)
        Assert.Null(rs.Label)
        Assert.Equal(-1, rs.Find(7))
        rs.Dispose()
        rs.Dispose()
    End Sub

    <Fact>
    Public Sub SimpleReaderStoresSortsSearchesAndClears()
        Dim reader As IRecordReader = Fill(New RecordSetBase(), 5, 3, 9, 3)
        reader.SortBy(0)
        Assert.Equal(New Integer() {0}, reader.SortColumns)
        Assert.Equal(New Object() {3, 3, 5, 9}, Array.ConvertAll(reader.Rows, Function(r) r(0)))
        Assert.Equal(102, reader.Search(9, 0).RowId)
        Assert.Equal(-1, reader.Match(4, 0, False))
        reader.RemoveAt(0, True)
        Assert.Equal(3, reader.Length)
        reader.ClearRows()
        Assert.Equal(0, reader.Length)
        Assert.Equal(2, reader.FieldCount)
        reader.Reset(True)
        Assert.Equal(0, reader.FieldCount)
        reader.Dispose()
    End Sub

End Class
