''' <summary>
''' Types that the request and record interfaces name. Nothing reads their members.
''' </summary>
Friend Class RequestContext
End Class

Friend Enum QueryOptions
    None = 0
End Enum

Friend Enum RecordKind
    None = 0
End Enum

Friend Delegate Sub Handler()

''' <summary>
''' What IRecordReader.Resolve finds: the row and its position (-1 and Nothing when no row matches).
''' </summary>
Friend Structure Reference
    Public Position As Integer
    Public Row As ValueSequence
End Structure
