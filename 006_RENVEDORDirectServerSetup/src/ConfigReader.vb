''' <summary>
''' Saved encryption and export settings, read from AppConfig's saved settings. The Boolean
''' argument is always False at the callers; an unsaved value reads as off, 0 or empty.
''' </summary>
Friend Class ConfigReader

    Public Const ExportSettingFileName As String = "ExportSetting.txt"

    Public Shared Function GetScrambleFile(ByVal reload As Boolean) As Integer
        Return ToInteger(AppConfig.GetSetting("ScrambleFile"))
    End Function

    Public Shared Function GetClearEncrypt(ByVal reload As Boolean) As Boolean
        Return AppConfig.GetSetting("ClearEncrypt") = Boolean.TrueString
    End Function

    ''' <summary>
    ''' 0 hex, 1 keyword.
    ''' </summary>
    Public Shared Function GetKeyFormat(ByVal reload As Boolean) As Integer
        Return ToInteger(AppConfig.GetSetting("KeyFormat"))
    End Function

    Public Shared Function GetEncryptFilePath(ByVal reload As Boolean) As String
        Return AppConfig.GetSetting("EncryptFilePath")
    End Function

    Private Shared Function ToInteger(ByVal value As String) As Integer
        Dim result As Integer
        Integer.TryParse(value, result)
        Return result
    End Function

End Class
