''' <summary>
''' Declares a sink with Open and Close that records timestamped entries by id, kind, item and data,
''' and exposes a read-only Handler target.
''' </summary>
Friend Interface IEventSink
    Function Open() As OperationResult
    Sub Close()
    Sub Record(ByVal time As DateTime, ByVal id As Long, ByVal kind As RecordKind, ByVal itemId As RENVEDOR.Common.RENVEDORDefine.ItemIds, ByVal data As Object)
    ReadOnly Property Target() As Handler
End Interface
