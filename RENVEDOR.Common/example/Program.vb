Imports RENVEDOR.Common
Imports RENVEDOR.Common.RENVEDORDefine

''' <summary>
''' Loads the item catalogue, prints the record of each id named on the command line, prints one
''' message text and unloads the catalogue.
''' </summary>
Module Program

    Sub Main(ByVal args As String())
        RENVEDORCommon.Load()
        For Each name As String In args
            Dim id As ItemIds = CType([Enum].Parse(GetType(ItemIds), name), ItemIds)
            Dim record As ItemRecord = RENVEDORCommon.GetItemRecord(id)
            Console.WriteLine("{0}: {1}, size {2}, scale {3}, {4}", name, record.DataType, record.Size, record.Scale, record.NoCharacterType)
        Next
        Console.WriteLine(MESSAGE_ABNORMALEND_JPN)
        RENVEDORCommon.Unload()
    End Sub

End Module
