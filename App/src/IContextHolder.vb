''' <summary>
''' Declares a single read-only RequestContext property for implementers to expose.
''' </summary>
Friend Interface IContextHolder
    ReadOnly Property Context() As RequestContext
End Interface
