Imports System.Reflection
Imports Xunit

''' <summary>004's containers and 003's query parameters.</summary>
Public Class ContainerTests

    Friend Class Res
        Implements IDisposable, ICloneable
        Public Name As String
        Public Disposed As Boolean
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Disposed = True
        End Sub
        Public Function Clone() As Object Implements ICloneable.Clone
            Return New Res(Name)
        End Function
    End Class

    Private Shared Sub AssertDeepCopy(ByVal original As Res, ByVal copy As Res)
        Assert.NotSame(original, copy)
        Assert.Equal(original.Name, copy.Name)
    End Sub

    <Fact>
    Public Sub BufferListAddsInsertsRemovesAndClones()
        Dim a As New Res("a"), b As New Res("b"), c As New Res("c")
        Dim list As New BufferList(Of Res)(True)
        list.Add(a)
        list.Add(c)
        list.Insert(1, b)
        Assert.Equal(New Res() {a, b, c}, list.ToArray())
        list.RemoveAt(0)
        Assert.True(a.Disposed)
        Assert.Equal(2, list.Count)
        list(0) = a
        Assert.Same(a, list(0))
        Dim copy As BufferList(Of Res) = DirectCast(list.Clone(), BufferList(Of Res))
        AssertDeepCopy(c, copy(1))
        copy.Reset()
        Assert.False(c.Disposed)
    End Sub

    <Fact>
    Public Sub ArrayMapIsAKeyedCollection()
        Dim a As New Res("a"), b As New Res("b"), c As New Res("c")
        Dim map As IKeyedCollection(Of Integer, Res) = New ArrayMap(Of Integer, Res)(True)
        map.Add(1, a)
        map.Add(2, b)
        map.Item(3) = c
        map.Item(2) = b
        Assert.Equal(3, map.Count)
        Assert.Same(b, map.Item(2))
        Assert.True(map.Remove(1))
        Assert.True(a.Disposed)
        Assert.False(map.ContainsKey(1))
        Assert.False(map.Remove(1))
        Assert.Throws(Of ArgumentException)(Function() map.Item(1))
        Assert.Equal(New Integer() {2, 3}, map.Keys)
        Assert.Equal(New Res() {b, c}, map.Values)
        Dim keys(2) As Integer
        map.CopyTo(keys, 1)
        Assert.Equal(New Integer() {0, 2, 3}, keys)
        AssertDeepCopy(c, DirectCast(map.Clone(), ArrayMap(Of Integer, Res)).GetValue(3))
    End Sub

    <Fact>
    Public Sub DictionaryContainsKeyTestsAndRemoveRemoves()
        Dim a As New Res("a"), b As New Res("b")
        Dim map As New DisposableDictionary(Of Integer, Res)(True)
        map.Add(1, a)
        map.Add(2, b)
        Assert.True(map.ContainsKey(1))
        Assert.True(map.ContainsKey(1))
        Assert.False(a.Disposed)
        Assert.True(map.Remove(1))
        Assert.True(a.Disposed)
        Assert.False(map.ContainsKey(1))
        AssertDeepCopy(b, DirectCast(map.Clone(), DisposableDictionary(Of Integer, Res))(2))
        Assert.Equal(New Integer() {2}, map.GetKeyList().ToArray())
    End Sub

    <Fact>
    Public Sub CloneableListDisposesOwnedOnRemovalAndClonesDeep()
        Dim a As New Res("a"), b As New Res("b")
        Dim list As New CloneableList(Of Res)(True)
        list.Add(a)
        list.Add(b)
        list.RemoveAtAndDispose(0)
        Assert.True(a.Disposed)
        AssertDeepCopy(b, DirectCast(list.Clone(), CloneableList(Of Res))(0))
    End Sub

    <Fact>
    Public Sub OwningContainersRemoveEmptySlotsAndOwnNoSharedValue()
        Dim buffer As New BufferList(Of Res)(2, True, False)
        buffer.RemoveAt(0)
        Assert.Equal(1, buffer.Count)
        Dim map As New ArrayMap(Of Integer, Res)(True)
        map.Add(1, Nothing)
        Assert.True(map.Remove(1))
        Dim list As New CloneableList(Of Res)(True)
        list.Add(Nothing)
        list.RemoveAtAndDispose(0)
        Dim dictionary As New DisposableDictionary(Of Integer, Res)(True)
        dictionary.Add(1, Nothing)
        Assert.True(dictionary.Remove(1))
        Assert.Equal(0, map.Size() + list.Count + dictionary.Count)

        ' A shallow copy shares the values, which only the original disposes.
        Dim value As New RecordSetTests.Owned()
        Dim ownedBuffer As New BufferList(Of RecordSetTests.Owned)(True)
        ownedBuffer.Add(value)
        Dim ownedMap As New ArrayMap(Of Integer, RecordSetTests.Owned)(True)
        ownedMap.Add(1, value)
        DirectCast(ownedBuffer.Clone(), IResettable).Reset()
        DirectCast(ownedMap.Clone(), IResettable).Reset()
        Assert.False(value.Disposed)
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ResetDisposesOnlyOwnedValues(ByVal owner As Boolean)
        Dim values As New List(Of Res)
        Dim containers As New List(Of IResettable)
        For i As Integer = 0 To 4
            values.Add(New Res(CStr(i)))
        Next
        Dim buffer As New BufferList(Of Res)(owner)
        buffer.Add(values(0))
        Dim map As New ArrayMap(Of Integer, Res)(owner)
        map.Add(1, values(1))
        Dim list As New CloneableList(Of Res)(owner)
        list.Add(values(2))
        Dim dictionary As New DisposableDictionary(Of Integer, Res)(owner)
        dictionary.Add(1, values(3))
        Dim entries As New SortedEntryList(Of Integer, Res)(owner)
        entries.AddEntry(1, values(4))
        containers.AddRange(New IResettable() {buffer, map, list, dictionary, entries})
        For Each container As IResettable In containers
            container.Reset()
        Next
        Assert.All(values, Sub(v) Assert.Equal(owner, v.Disposed))
        Assert.Equal(0, buffer.Count + map.Size() + list.Count + dictionary.Count + entries.Count)
    End Sub

    <Fact>
    Public Sub SortedListsInsertInOrder()
        Dim keys As New SortedKeyList(Of Integer)(True)
        keys.AddKey(5)
        keys.AddKey(1)
        Assert.Equal(1, keys.AddKey(3))
        Assert.Equal(-1, keys.AddKey(3))
        Assert.Equal(2, keys.FindInsertIndex(4))
        keys.RemoveKey(1)
        Assert.Equal(New Integer() {3, 5}, New Integer() {keys(0), keys(1)})

        Dim entries As New SortedEntryList(Of Integer, String)(Nothing, True, False)
        entries.AddEntry(5, "e")
        entries.AddEntry(1, "a")
        Assert.Equal(-1, entries.AddEntry(5, "x"))
        Assert.Equal(New Integer() {1, 5}, New Integer() {entries.Key(0), entries.Key(1)})
        Assert.Equal("e", entries.Pair(1).Value)
    End Sub

    <Fact>
    Public Sub QueryParametersCloneTheirCloneableValues()
        Dim parameter As New QueryParameter()
        parameter.Value = New Byte() {1, 2}
        Dim copy As QueryParameter = DirectCast(parameter.Clone(), QueryParameter)
        Assert.NotSame(parameter.Value, copy.Value)
        Assert.Equal(parameter.Value, copy.Value)
        parameter.Value = 5
        Assert.Equal(5, DirectCast(parameter.Clone(), QueryParameter).Value)

        Dim items As New BufferList(Of QueryParameter)(False)
        items.Add(parameter)
        Dim field As FieldInfo = GetType(ParameterList).GetField("_parameters", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim cloned As BufferList(Of QueryParameter) = DirectCast(field.GetValue(New ParameterList(items).Clone()), BufferList(Of QueryParameter))
        Assert.NotSame(items, cloned)
        Assert.NotSame(parameter, cloned(0))
        Assert.Equal(5, cloned(0).Value)
    End Sub

End Class
