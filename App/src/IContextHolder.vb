''' <summary>
''' Context is read-only here, so setting it is left to the implementer.
''' </summary>
Friend Interface IContextHolder
    ReadOnly Property Context() As RequestContext
End Interface
