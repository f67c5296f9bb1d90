Imports System.IO

''' <summary>
''' The setup program's state, set at start, and its saved settings. The settings are the wizard's
''' string values, written to SettingsFilePath (one "key TAB value" line each) when the wizard
''' finishes; the file's presence marks every later run as configured.
''' </summary>
Friend Class AppConfig

    Public Const ProductName As String = "RENVEDOR DirectServer"
    Public Const DatabaseFolderKey As String = "DatabasePathPanel.txtDataBaseDirectory"
    Public Const KeyIncludedKey As String = "EncryptionOptionsForm2.GroupBox1"
    Public Const ClashContentKey As String = "ClashContent"
    Public Const ClashSolutionKey As String = "ClashSolution"
    Public Const SelectAllKey As Char = ChrW(1)
    Public Const SettingsFileName As String = "DirectServerSetup.txt"
    Public Const AutoStartArgument As String = "/auto"

    ''' <summary>
    ''' The list id of the port settings.
    ''' </summary>
    Public Const PortListId As Integer = 1

    Public Enum ConfigKind As Short
        None = 0
    End Enum

    Public Structure BackupRecord
        Public BackupTimestamp As Date
        Public Files() As String
    End Structure

    Public Structure ConnectionInfo
        Public Account As String
        Public Password As String
        Public TargetPath As String
        Public DisplayComment As String
    End Structure

    ''' <summary>
    ''' Set by SetupMain from the command line; tests can set them too.
    ''' </summary>
    Friend Shared AutoStarted As Boolean
    Friend Shared SettingsFilePath As String = SetupHelper.GetBaseFolder(True) & SettingsFileName

    Public Shared Function IsAutoStarted() As Boolean
        Return AutoStarted
    End Function

    Public Shared Function IsConfigured() As Boolean
        Return File.Exists(SettingsFilePath)
    End Function

    Public Shared Function IsKeyIncluded() As Boolean
        Return GetSetting(KeyIncludedKey) = "rdbInclude"
    End Function

    ''' <summary>
    ''' True when this machine holds the database, that is, a database folder is saved.
    ''' </summary>
    Public Shared Function HoldsDatabase() As Boolean
        Return GetSetting(DatabaseFolderKey) <> String.Empty
    End Function

    ''' <summary>
    ''' The saved settings; empty before the first finished run.
    ''' </summary>
    Public Shared Function LoadSettings() As Dictionary(Of String, String)
        Dim settings As New Dictionary(Of String, String)
        Dim fields() As String
        If IsConfigured() Then
            For Each line As String In File.ReadAllLines(SettingsFilePath, System.Text.Encoding.UTF8)
                fields = line.Split(New Char() {ControlChars.Tab}, 2)
                If fields.Length = 2 Then
                    settings(fields(0)) = fields(1)
                End If
            Next
        End If
        Return settings
    End Function

    Public Shared Sub SaveSettings(ByVal settings As IEnumerable(Of KeyValuePair(Of String, String)))
        Dim lines As New List(Of String)
        For Each pair As KeyValuePair(Of String, String) In settings
            lines.Add(pair.Key & ControlChars.Tab & pair.Value)
        Next
        File.WriteAllLines(SettingsFilePath, lines.ToArray(), System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' One saved value; String.Empty when it is not saved.
    ''' </summary>
    Public Shared Function GetSetting(ByVal key As String) As String
        Dim value As String = Nothing
        If LoadSettings().TryGetValue(key, value) Then
            Return value
        End If
        Return String.Empty
    End Function

End Class
