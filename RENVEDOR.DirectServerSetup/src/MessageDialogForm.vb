Partial Friend Class MessageDialogForm

    ''' <summary>
    ''' A dialog for the message and button style; MessageBoxHelper writes the text.
    ''' </summary>
    Public Sub New(ByVal messageId As RENVEDOR.Common.RENVEDORDefine.LangMessageIds, ByVal buttons As Microsoft.VisualBasic.MsgBoxStyle)
        Me.New()
        _messageId = messageId
        _buttons = buttons
    End Sub

End Class
