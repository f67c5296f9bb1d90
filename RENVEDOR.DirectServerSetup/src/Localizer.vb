Imports System.IO
Imports RENVEDOR.Common

''' <summary>
''' Texts, message definitions and images by id. Texts and messages come from the one text table
''' of RENVEDOR.Common (LangText.txt), read once on first use; only English ships. Images are
''' blank placeholders made in code. An unknown id gives String.Empty, a default MessageInfo or a
''' blank image.
''' </summary>
Friend Class Localizer

    Private Const ImageSize As Integer = 32

    Private Shared _texts As Dictionary(Of Short, String)
    Private Shared _messages As Dictionary(Of Short, String)
    Private Shared _messageInfos As Dictionary(Of Short, SetupTypes.MessageInfo)

    Private Shared Sub LoadTable()
        Dim line As String
        Dim fields() As String
        Dim info As SetupTypes.MessageInfo
        If _texts IsNot Nothing Then
            Return
        End If
        Dim texts As New Dictionary(Of Short, String)
        Dim messages As New Dictionary(Of Short, String)
        Dim infos As New Dictionary(Of Short, SetupTypes.MessageInfo)
        Using reader As New StreamReader(GetType(RENVEDORDefine).Assembly.GetManifestResourceStream("RENVEDOR.Common.LangText.txt"), System.Text.Encoding.UTF8)
            line = reader.ReadLine()
            Do While line IsNot Nothing
                fields = line.Split(ControlChars.Tab)
                If Not line.StartsWith("#") AndAlso fields.Length >= 3 Then
                    If fields(0) = "Text" Then
                        texts(CShort(fields(1))) = fields(2)
                    ElseIf fields(0) = "Message" Then
                        messages(CShort(fields(1))) = fields(2)
                        info = New SetupTypes.MessageInfo
                        If fields.Length >= 5 Then
                            info.ResultType = ToResultCode(fields(3))
                            info.DefaultButton = CShort(fields(4))
                        End If
                        infos(CShort(fields(1))) = info
                    End If
                End If
                line = reader.ReadLine()
            Loop
        End Using
        _messages = messages
        _messageInfos = infos
        _texts = texts
    End Sub

    Private Shared Function ToResultCode(ByVal icon As String) As SetupTypes.ResultCode
        Select Case icon
            Case "Information"
                Return SetupTypes.ResultCode.Normal
            Case "Question"
                Return SetupTypes.ResultCode.Question
            Case "Warning"
                Return SetupTypes.ResultCode.Warning
            Case "Error"
                Return SetupTypes.ResultCode.Error
        End Select
        Return SetupTypes.ResultCode.None
    End Function

    Private Shared Function FindText(ByVal table As Dictionary(Of Short, String), ByVal id As Short) As String
        Dim text As String = Nothing
        If table.TryGetValue(id, text) Then
            Return text
        End If
        Return String.Empty
    End Function

    Private Shared Function CreateImage() As Bitmap
        Return New Bitmap(ImageSize, ImageSize, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
    End Function

    Public Shared Function GetResource(ByVal id As RENVEDORDefine.LangResourceIds) As String
        LoadTable()
        Return FindText(_texts, CShort(id))
    End Function

    Public Shared Function GetResource(ByVal id As RENVEDORDefine.LangMessageIds) As String
        LoadTable()
        Return FindText(_messages, CShort(id))
    End Function

    ''' <summary>
    ''' Text by number. Text, Directory and FileAndFolder read the text table by LangResourceIds
    ''' number; Message reads the message text.
    ''' </summary>
    Public Shared Function GetResource(ByVal key As SetupTypes.ResourceKey, ByVal id As Short) As String
        LoadTable()
        If key = SetupTypes.ResourceKey.Message Then
            Return FindText(_messages, id)
        End If
        Return FindText(_texts, id)
    End Function

    ''' <summary>
    ''' Message gives the boxed MessageInfo of the message; Image a blank Bitmap; the other keys
    ''' their text. lang -1 is the current language.
    ''' </summary>
    Public Shared Function GetResource(ByVal key As SetupTypes.ResourceKey, ByVal id As Short, ByVal kind As SetupTypes.DataKind, ByVal lang As Short, ByVal index As Short) As Object
        Dim info As SetupTypes.MessageInfo = Nothing
        If key = SetupTypes.ResourceKey.Image Then
            Return CreateImage()
        End If
        LoadTable()
        If key = SetupTypes.ResourceKey.Message Then
            _messageInfos.TryGetValue(id, info)
            Return info
        End If
        Return GetResource(key, id)
    End Function

    Public Shared Function GetResource(ByVal id As SetupDefine.ImageIds, ByVal kind As SetupTypes.DataKind, ByVal index As Integer) As Image
        Return CreateImage()
    End Function

End Class
