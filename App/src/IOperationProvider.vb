''' <summary>
''' Declares a single Fetch call that returns an OperationResult.
''' </summary>
Friend Interface IOperationProvider
    Function Fetch() As OperationResult
End Interface
