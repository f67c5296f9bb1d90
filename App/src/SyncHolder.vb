''' <summary>
''' Declares a counter, a locked flag and a private object as state.
''' </summary>
Friend Class SyncHolder

#Region "Declarations"

    Private _count As Integer
    Private _isLocked As Boolean
    Private _Obj As New Object

#End Region

End Class
