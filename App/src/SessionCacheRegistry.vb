' Keeps the program's shared lookup tables in static fields and fills the Default table once, in
' the shared constructor, before any member is first used. Reads take three paths. GetText looks
' up a text by kind and id under that text table's shared hold. GetItem returns a stored image or
' message definition. GetState and SetState read and write a table's load state while holding a
' lock on the state dictionary.
Imports System.IO
Imports RENVEDOR.Common

Friend Class SessionCacheRegistry

  Private Shared s_sessionCache As New SessionCache()
  Private Shared s_columnValues As New DisposableDictionary(Of ColumnKey, ColumnValue)(False)
  Private Shared s_rowValues As New DisposableDictionary(Of RowKey, RowValue)(False)
  Private Shared s_tableTexts As New ArrayMap(Of TableKey, DisposableDictionary(Of Short, ITrackedDictionary(Of Short, String)))(False)
  Private Shared s_tableRows As New ArrayMap(Of TableKey, DisposableDictionary(Of Short, RowIndex))(False)
  Private Shared s_tableRowGroups As New ArrayMap(Of TableKey, DisposableDictionary(Of Integer, DisposableDictionary(Of Short, RowIndex)))(False)
  Private Shared s_tableStates As New DisposableDictionary(Of TableKey, CacheState)(False)

  ''' <summary>
  ''' Loads the Default table on first use: the texts, formats and message definitions of
  ''' RENVEDOR.Common's text table, and the images (blank placeholders).
  ''' </summary>
  Shared Sub New()
    Dim texts As New DisposableDictionary(Of Short, ITrackedDictionary(Of Short, String))(False)
    Dim definitions As New RowValue()
    Dim images As New RowValue()
    Dim fields As String()
    Dim table As ITrackedDictionary(Of Short, String) = Nothing
    Dim message As MessageInfo
    Dim kind As RowKey

    ' The update hold covers the whole load, and the Finally releases it even if reading the
    ' resource throws.
    s_sessionCache.Enter(GameData.AccountStatus.Update)
    Try
      ' Each resource line is tab-separated: kind, id and text, then optionally an icon word and a
      ' default button.
      Using reader As New StreamReader(GetType(RENVEDORDefine).Assembly.GetManifestResourceStream("RENVEDOR.Common.LangText.txt"), System.Text.Encoding.UTF8)
        Do While reader.Peek() >= 0
          fields = reader.ReadLine().Split(ControlChars.Tab)
          ' Short lines and lines whose first field is not a RowKey are skipped; a blank line
          ' splits into a single field.
          If fields.Length < 3 OrElse Not [Enum].TryParse(fields(0), kind) Then Continue Do
          If Not texts.TryGetValue(kind, table) Then
            table = New TrackedDictionary(Of Short, String)()
            ' Tracking is switched on so that GetText's EnterShared and LeaveShared take a real
            ' hold.
            table.IsTracking = True
            texts.Add(kind, table)
          End If
          ' A non-numeric id makes CShort throw, which ends the load.
          table.Add(CShort(fields(1)), fields(2))
          If fields.Length >= 5 Then
            ' Any icon word other than the three listed becomes Information; "Warning" maps to
            ' Exclamation and "Error" to Critical.
            Select Case fields(3)
              Case "Question" : message.Icon = MessageIconKind.Question
              Case "Warning" : message.Icon = MessageIconKind.Exclamation
              Case "Error" : message.Icon = MessageIconKind.Critical
              Case Else : message.Icon = MessageIconKind.Information
            End Select
            message.DefaultButton = CShort(fields(4))
            ' MessageInfo is a structure, so storing it boxes a copy. Reusing message for the next
            ' line leaves the entries already stored unchanged.
            definitions(CShort(fields(1))) = message
          End If
        Loop
      End Using
      For id As Short = 1 To 6
        images.Add(id, New Bitmap(32, 32))
      Next
      ' The tables are published, and the state set to Loaded, only after the whole resource has
      ' been read.
      s_rowValues.Add(RowKey.MessageDefinition, definitions)
      s_rowValues.Add(RowKey.Image, images)
      s_tableTexts.Add(TableKey.Default, texts)
      s_tableStates(TableKey.Default) = CacheState.Loaded
    Finally
      s_sessionCache.Leave(GameData.AccountStatus.Update)
    End Try
  End Sub

  ''' <summary>
  ''' The text of this kind and id in the Default table, or String.Empty.
  ''' </summary>
  Public Shared Function GetText(ByVal kind As RowKey, ByVal id As Short) As String
    Dim texts As DisposableDictionary(Of Short, ITrackedDictionary(Of Short, String)) = Nothing
    Dim table As ITrackedDictionary(Of Short, String) = Nothing
    Dim text As String = Nothing
    If s_tableTexts.TryGetValue(TableKey.Default, texts) AndAlso texts.TryGetValue(kind, table) Then
      table.EnterShared()
      Try
        If table.ContainsKey(id) Then text = table.Item(id)
      Finally
        table.LeaveShared()
      End Try
    End If
    Return If(text, String.Empty)
  End Function

  ''' <summary>
  ''' One value of the Default table: an image or a message definition (MessageInfo) by id, or
  ''' Nothing. Only the first value (column 0) of an ungrouped row (group -1) is kept.
  ''' </summary>
  Public Shared Function GetItem(ByVal kind As RowKey, ByVal id As Short, ByVal table As TableKey, ByVal group As Integer, ByVal column As Integer) As Object
    Dim values As RowValue = Nothing
    Dim value As Object = Nothing
    ' Any other table, any group other than -1 or any column other than 0 gives Nothing. Message
    ' definitions come back boxed, so callers unbox them with DirectCast(value, MessageInfo).
    If table = TableKey.Default AndAlso group = -1 AndAlso column = 0 AndAlso s_rowValues.TryGetValue(kind, values) Then
      values.TryGetValue(id, value)
    End If
    Return value
  End Function

  Public Shared Function IsLoaded(ByVal table As TableKey) As Boolean
    Return GetState(table) = CacheState.Loaded
  End Function

  Public Shared Function GetState(ByVal table As TableKey) As CacheState
    Dim state As CacheState
    SyncLock s_tableStates
      s_tableStates.TryGetValue(table, state)
    End SyncLock
    Return state
  End Function

  Friend Shared Sub SetState(ByVal table As TableKey, ByVal state As CacheState)
    SyncLock s_tableStates
      s_tableStates(table) = state
    End SyncLock
  End Sub

End Class
