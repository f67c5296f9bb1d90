''' <summary>
''' Reads and writes text through ByRef String arguments, reporting each outcome as an
''' OperationResult.
''' </summary>
Friend Interface ITextStream
    ReadOnly Property Position() As Long
    ReadOnly Property Length() As Long
    ReadOnly Property IsOpen() As Boolean
    Function ReadText(ByRef text As String) As OperationResult
    Function WriteText(ByRef text As String) As OperationResult
    Sub Configure(ByVal buffered As Boolean)
End Interface
