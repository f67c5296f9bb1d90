''' <summary>
''' Flags stored by GameData.xk at service start; nothing reads them yet.
''' </summary>
Friend Class FlagRecord
End Class
