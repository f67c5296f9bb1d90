''' <summary>
''' Declares an Open call returning an OperationResult and a matching Close.
''' </summary>
Friend Interface IOperationSource
    Function Open() As OperationResult
    Sub Close()
End Interface
