Imports System.Threading.Tasks
Imports RENVEDOR.Common.RENVEDORDefine
Imports Xunit

''' <summary>App's comparers (part 005), its tracked tables and its row of values.</summary>
Public Class ComparerTests

    Private Shared Function Row(ByVal id As Integer, ByVal ParamArray values As Object()) As ValueSequence
        Dim result As New ValueSequence(id, values.Length)
        For i As Integer = 0 To values.Length - 1
            result(i) = values(i)
        Next
        Return result
    End Function

    Private Shared Function Ids(ByVal rows As List(Of ValueSequence)) As Integer()
        Return rows.ConvertAll(Function(r) r.RowId).ToArray()
    End Function

    <Fact>
    Public Sub NameComparerOrdersByStateOrderAndName()
        ' Orders as far apart as 30000 and -30000 used to overflow Short arithmetic.
        Dim sorted As New List(Of SortEntry) From {
            New SortEntry With {.Order = 30000, .Name = "a"},
            New SortEntry With {.Order = -30000, .Name = "b"},
            New SortEntry With {.Order = 30000, .Name = "A0"}}
        sorted.Sort(New NameComparer())
        Assert.Equal({"b", "a", "A0"}, sorted.ConvertAll(Function(e) e.Name).ToArray())

        ' A closed item comes first; the rest by name, case ignored.
        Dim items As New List(Of ItemEntry) From {
            New ItemEntry With {.Name = "b"},
            New ItemEntry With {.Name = "z", .Status = FlagBits.COMMUNICATION_CLOSED},
            New ItemEntry With {.Name = "A"}}
        items.Sort(New NameComparer())
        Assert.Equal({"z", "A", "b"}, items.ConvertAll(Function(e) e.Name).ToArray())
    End Sub

    <Fact>
    Public Sub IntOrStringAndSortKeyComparersOrderWithoutOverflow()
        Dim numbers As New List(Of Integer) From {Integer.MaxValue, -5, Integer.MinValue}
        numbers.Sort(New IntOrStringComparer())
        Assert.Equal({Integer.MinValue, -5, Integer.MaxValue}, numbers.ToArray())
        Assert.Equal(0, New IntOrStringComparer().Compare("Abc", "aBC"))

        Dim keys As New List(Of GameData.KeyValueEntry(Of Integer(), String)) From {
            New GameData.KeyValueEntry(Of Integer(), String) With {.Key = {1, 2}},
            New GameData.KeyValueEntry(Of Integer(), String) With {.Key = {1}},
            New GameData.KeyValueEntry(Of Integer(), String) With {.Key = Nothing},
            New GameData.KeyValueEntry(Of Integer(), String) With {.Key = {Integer.MinValue, 9}}}
        keys.Sort(New SortKeyComparer(Of String)())
        Assert.Null(keys(0).Key)
        Assert.Equal({Integer.MinValue, 9}, keys(1).Key)
        Assert.Equal({1}, keys(2).Key)
        Dim longs As IComparer(Of GameData.KeyValueEntry(Of Long, String)) = New SortKeyComparer(Of String)()
        Assert.True(longs.Compare(New GameData.KeyValueEntry(Of Long, String) With {.Key = Long.MinValue},
                                  New GameData.KeyValueEntry(Of Long, String) With {.Key = Long.MaxValue}) < 0)
    End Sub

    <Fact>
    Public Sub RowComparersOrderByTheirKeys()
        Dim rows As New List(Of ValueSequence) From {
            Row(1, Integer.MaxValue, "b"), Row(2, -5, "a"), Row(3, Integer.MaxValue, "a"), Row(4, Nothing, "c")}
        Dim types As DataTypes() = {DataTypes.Int32, DataTypes.String}

        rows.Sort(New MultiKeyComparer({0, 1}, types))
        Assert.Equal({4, 2, 3, 1}, Ids(rows))
        rows.Sort(New MultiKeySortComparer({0, 1}, types, {True, False}))
        Assert.Equal({3, 1, 2, 4}, Ids(rows))
        rows.Sort(New SingleKeyComparer(1, DataTypes.String))
        Assert.Equal({2, 3}, Ids(rows).Take(2).OrderBy(Function(i) i).ToArray())
        Assert.Equal({1, 4}, Ids(rows).Skip(2).ToArray())

        ' A probe with Nothing in a later key matches on the keys before it.
        Dim probe As ValueSequence = Row(0, Integer.MaxValue, Nothing)
        Dim search As New TypedMultiKeyComparer(types, {0, 1})
        Assert.Equal(0, search.Compare(Row(9, Integer.MaxValue, "z"), probe))
        Assert.True(search.Compare(Row(9, -5, "z"), probe) < 0)
    End Sub

    <Fact>
    Public Sub TrackingStaysOnAndTakesTheHolds()
        Dim tables As ITrackedDictionary(Of Short, String)() = {New TrackedDictionary(Of Short, String)(), New TrackedSortedDictionary(Of Short, String)()}
        For Each table As ITrackedDictionary(Of Short, String) In tables
            ' Before tracking, the pairs do nothing.
            table.EnterUpdate()
            table.EnterShared()
            table.IsTracking = True
            table.IsTracking = False
            Assert.True(table.IsTracking)

            table.EnterShared()
            table.EnterShared()
            table.LeaveShared()
            table.LeaveShared()

            ' The update hold keeps another thread's shared hold waiting until it is released.
            table.EnterUpdate()
            Dim reader As Task = Task.Run(Sub()
                                              table.EnterShared()
                                              table.LeaveShared()
                                          End Sub)
            Assert.False(reader.Wait(300))
            table.LeaveUpdate()
            Assert.True(reader.Wait(5000))
        Next
    End Sub

    <Fact>
    Public Sub RowKeepsIdAndFieldsAndClones()
        Dim original As ValueSequence = Row(7, Nothing, Nothing, Nothing)
        Assert.Equal(7, original.RowId)
        Assert.Null(original.GetItemValue(2))
        original(1) = "x"
        Dim copy As ValueSequence = DirectCast(original.Clone(), ValueSequence)
        copy(1) = "y"
        Assert.Equal("x", original.GetItemValue(1))
        Assert.Equal("y", copy.GetItemValue(1))
        Assert.Equal(7, copy.RowId)
    End Sub

End Class
