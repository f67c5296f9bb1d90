''' <summary>
''' Base of the settings tables; a StateBase.
''' </summary>
Friend Class TableBase
    Inherits StateBase
End Class
