''' <summary>
''' Holds a list of byte-array buffers and a capacity that defaults to
''' SetupTypes.GetDefaultSize(False); the sized constructor runs the default one first and then
''' overwrites the capacity.
''' </summary>
Friend Class BufferStore
    Protected Capacity As Integer
    Protected Threshold As Integer
    Protected Ratio As Integer
    Protected _bufferList As New CloneableList(Of Byte())(False)

    Public Sub New()
        Me.Capacity = SetupTypes.GetDefaultSize(False)
    End Sub
    Public Sub New(ByVal bufSize As Integer)
        Me.New()
        Me.Capacity = bufSize
    End Sub

End Class
