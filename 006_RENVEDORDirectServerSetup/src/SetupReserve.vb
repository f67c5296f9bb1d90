''' <summary>
''' Has no state of its own, and constructing it does nothing.
''' </summary>
Friend Class SetupReserve

    Public Sub New()

    End Sub

End Class
