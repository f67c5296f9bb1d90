''' <summary>
''' Declares an Open taking an exclusive flag that returns an OperationResult, and a Close.
''' </summary>
Friend Interface IFlaggedOperationSource
    Function Open(ByVal exclusive As Boolean) As OperationResult
    Sub Close()
End Interface
