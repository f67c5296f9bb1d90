''' <summary>
''' Declares one parameterless Reset method with no return value.
''' </summary>
Friend Interface IResettable
    Sub Reset()
End Interface
