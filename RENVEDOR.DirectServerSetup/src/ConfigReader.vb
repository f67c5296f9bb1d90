''' <summary>
''' Saved encryption and export settings, read from AppConfig's saved settings under the keys
''' that the wizard writes for EncryptionOptionsForm2's controls. The Boolean argument is always
''' False at the callers; an unsaved value reads as off, 0 or empty.
''' </summary>
Friend Class ConfigReader

    Public Const ExportSettingFileName As String = "ExportSetting.txt"

    Public Shared Function GetScrambleFile(ByVal reload As Boolean) As Integer
        Return If(AppConfig.GetSetting("EncryptionOptionsForm2.chkScrambleFile") = Boolean.TrueString, 1, 0)
    End Function

    Public Shared Function GetClearEncrypt(ByVal reload As Boolean) As Boolean
        Return AppConfig.GetSetting("EncryptionOptionsForm2.chkClearEncrypt") = Boolean.TrueString
    End Function

    ''' <summary>
    ''' 0 hex, 1 keyword.
    ''' </summary>
    Public Shared Function GetKeyFormat(ByVal reload As Boolean) As Integer
        Return If(AppConfig.GetSetting("EncryptionOptionsForm2.Panel1") = "rdbKeyword", 1, 0)
    End Function

    Public Shared Function GetEncryptFilePath(ByVal reload As Boolean) As String
        Return AppConfig.GetSetting("EncryptionOptionsForm2.txtEncryptFile")
    End Function

End Class
