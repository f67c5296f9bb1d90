Partial Friend Class FilteredTextBox

    ''' <summary>
    ''' Sets the input type; from then on typed and pasted text is checked for it.
    ''' </summary>
    Public Sub SetInputType(ByVal type As SetupTypes.InputType)
        _inputType = type
    End Sub

End Class
