''' <summary>
''' The server's log writer (GlobalState._DirectServer); no member is called yet.
''' </summary>
Friend Interface ILogEntryWriter
End Interface
