''' <summary>
''' Flags stored by GameData.SetFlags at service start; nothing reads them yet.
''' </summary>
Friend Class FlagRecord
End Class
