''' <summary>
''' This has the same shape as IOperationSource but is an unrelated type, so neither can stand in
''' for the other.
''' </summary>
Friend Interface IFlaggedOperationSource
    Function Open(ByVal exclusive As Boolean) As OperationResult
    Sub Close()
End Interface
