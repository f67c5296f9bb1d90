Imports System.IO
Imports Xunit

''' <summary>App's stream wrappers, file handle and text file, through 003's interfaces.</summary>
Public Class StreamTests

    Private Shared Function ReadBack(ByVal stream As IStreamWrapper, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Assert.Equal(GameData.IoResult.Code0, stream.Seek(0, SeekOrigin.Begin))
        Assert.Equal(GameData.IoResult.Code0, stream.Read(buffer, 0, count))
        Return buffer
    End Function

    <Fact>
    Public Sub WrappersWriteAndReadBack()
        Dim data As Byte() = {1, 2, 3, 4, 5}
        Dim wrapper As IStreamWrapper = New StreamWrapper(New MemoryStream())
        Dim cache As IStreamWrapper = New MemoryCacheStream()
        Assert.Equal(GameData.IoResult.Code0, wrapper.Write(data, 0, 5, True))
        Assert.Equal(data, ReadBack(wrapper, 5))

        ' From another wrapper: the source's last three bytes, then past its end.
        wrapper.Seek(2, SeekOrigin.Begin)
        Assert.Equal(GameData.IoResult.Code0, cache.Write(wrapper, 3))
        Assert.Equal(New Byte() {3, 4, 5}, ReadBack(cache, 3))
        Dim past(9) As Byte
        cache.Seek(0, SeekOrigin.Begin)
        Assert.Equal(GameData.IoResult.Code1, cache.Read(past, 0, 10))

        Assert.Equal(GameData.IoResult.Code0, cache.Truncate(1))
        Assert.Equal(1L, cache.Length)
        cache.CanWrite = False
        Assert.Equal(GameData.IoResult.CodeMinus1, cache.Write(data, 0, 5, False))
        wrapper.Close()
        Assert.Equal(GameData.IoResult.CodeMinus1, wrapper.Seek(0, SeekOrigin.Begin))
    End Sub

    <Fact>
    Public Sub FileHandleOpensWritesAndReads()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim file As New AsyncFileStore()
        Dim handle As IFileStreamHandle = file
        Assert.Equal(GameData.IoResult.CodeMinus2, handle.OpenFile(path, FileMode.Open, FileAccess.Read, FileShare.Read, True, FileOptions.None, 0))
        Assert.False(handle.IsOpen)
        Try
            Assert.Equal(GameData.IoResult.Code0, handle.OpenFile(New FileInfo(path), FileMode.CreateNew, FileAccess.ReadWrite, FileShare.None, True, FileOptions.Asynchronous, 8))
            Assert.Equal(8L, handle.Length)
            Assert.Equal(GameData.IoResult.Code0, handle.SetLock(True))
            Assert.Equal(GameData.IoResult.Code0, handle.WriteAsync(New Byte() {7, 8, 9}, 0, 3))
            Assert.Equal(GameData.IoResult.Code0, handle.FlushAsync())
            Assert.Equal(GameData.IoResult.Code0, handle.WriteBlock(New Byte() {10}, 0, 1, True))
            Assert.Equal(GameData.IoResult.Code0, handle.SeekAsync(0, SeekOrigin.Begin))
            Dim buffer(3) As Byte
            Assert.Equal(GameData.IoResult.Code0, handle.ReadAsync(buffer, 0, 4))
            Assert.Equal(CInt(GameData.IoResult.Code0), handle.FlushBuffer())
            Assert.Equal(New Byte() {7, 8, 9, 10}, buffer)
            Assert.Equal(GameData.IoResult.Code0, handle.SetLength(2))
            Assert.Equal(2L, handle.Length)
            Assert.Equal(GameData.IoResult.Code0, handle.SetLock(False))
        Finally
            file.Close()
            IO.File.Delete(path)
        End Try
        Assert.False(handle.IsOpen)
    End Sub

    <Fact>
    Public Sub TextFileWritesAndReadsLines()
        Dim path As String = IO.Path.GetTempFileName()
        Dim text As New TextFileStore()
        Try
            Assert.Equal(GameData.IoResult.Code0, text.OpenFile(path, FileMode.Create, FileAccess.Write))
            Assert.Equal(GameData.IoResult.Code0, text.WriteText("first"))
            Assert.Equal(GameData.IoResult.Code0, text.WriteText("second"))
            text.Close()
            Assert.Equal(GameData.IoResult.Code0, text.OpenFile(path, FileMode.Open, FileAccess.Read))
            Assert.Equal(CLng("first".Length + "second".Length + 2 * Environment.NewLine.Length), text.Length)
            Dim line As String = Nothing
            Assert.Equal(GameData.IoResult.Code0, text.ReadText(line))
            Assert.Equal("first", line)
            Assert.Equal(GameData.IoResult.Code0, text.ReadText(line))
            Assert.Equal("second", line)
            Assert.Equal(GameData.IoResult.Code1, text.ReadText(line))
            Assert.Equal(GameData.IoResult.CodeMinus1, text.WriteText("third"))
        Finally
            text.Close()
            IO.File.Delete(path)
        End Try
    End Sub

End Class
