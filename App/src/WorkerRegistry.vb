Friend Class WorkerRegistry
    ''' <summary>
    ''' プロセスのリスト
    ''' </summary>
    Private Shared _Processes As DisposableDictionary(Of Integer, ThreadWorkItem) = New DisposableDictionary(Of Integer, ThreadWorkItem)(False)

    Private Shared _threadInfoList As ReaderWriterHolder = New ReaderWriterHolder()
End Class
