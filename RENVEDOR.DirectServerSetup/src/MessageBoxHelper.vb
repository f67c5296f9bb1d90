Imports RENVEDOR.Common

''' <summary>
''' Shows messages in MessageDialogForm and checks typed input.
''' </summary>
Friend Class MessageBoxHelper

    Private Const HostNameChars As String = "-."

    ''' <summary>
    ''' Shows the message with its text formatted with args (as it is when args is Nothing) and
    ''' returns the button's result; Escape gives Cancel.
    ''' </summary>
    Public Shared Function ShowMessage(ByVal id As RENVEDORDefine.LangMessageIds, ByVal buttons As MsgBoxStyle, ByVal args() As String, ByVal owner As Object) As DialogResult
        Dim text As String = Localizer.GetResource(id)
        If args IsNot Nothing Then
            text = String.Format(text, args)
        End If
        Using dialog As New MessageDialogForm(id, buttons)
            dialog._messageTextBox.Text = text
            Return dialog.ShowDialog(TryCast(owner, IWin32Window))
        End Using
    End Function

    ''' <summary>
    ''' 0 when the character is allowed for the input type, else the complaint's message id.
    ''' Type 0 allows every character.
    ''' </summary>
    Public Shared Function CheckInput(ByVal c As Char, ByVal type As SetupTypes.InputType, ByVal allowed As String, ByVal extra As String) As RENVEDORDefine.LangMessageIds
        Dim isAllowed As Boolean
        Select Case type
            Case SetupTypes.InputType.Digits
                isAllowed = Char.IsDigit(c)
            Case SetupTypes.InputType.HostName
                isAllowed = Char.IsLetterOrDigit(c) OrElse HostNameChars.IndexOf(c) >= 0
            Case Else
                isAllowed = True
        End Select
        If isAllowed OrElse (allowed & extra).IndexOf(c) >= 0 Then
            Return RENVEDORDefine.LangMessageIds.None
        End If
        Return RENVEDORDefine.LangMessageIds.NotCharacterInput
    End Function

    ''' <summary>
    ''' The same check for every character of a text; an empty text is allowed.
    ''' </summary>
    Public Shared Function CheckInput(ByVal s As String, ByVal type As SetupTypes.InputType, ByVal allowed As String, ByVal extra As String) As RENVEDORDefine.LangMessageIds
        Dim messageId As RENVEDORDefine.LangMessageIds
        For Each c As Char In If(s, String.Empty)
            messageId = CheckInput(c, type, allowed, extra)
            If messageId <> RENVEDORDefine.LangMessageIds.None Then
                Return messageId
            End If
        Next
        Return RENVEDORDefine.LangMessageIds.None
    End Function

End Class
