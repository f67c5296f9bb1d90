''' <summary>
''' Shared enums, structures, constants and sizes of the setup program.
''' </summary>
Friend Class SetupTypes

    ''' <summary>
    ''' The kind of resource the localizer reads. Text, Directory and FileAndFolder all read the
    ''' text table by LangResourceIds number.
    ''' </summary>
    Public Enum ResourceKey As Short
        Text = 1
        Directory = 2
        FileAndFolder = 3
        Message = 5
        Image = 101
    End Enum

    Public Enum DataKind As Short
        [Default] = 0
        Normal = 1
    End Enum

    ''' <summary>
    ''' The result type of a message definition. None is the unset value.
    ''' </summary>
    Public Enum ResultCode As Short
        None = 0
        Normal = 1
        [Error] = 2
        Question = 3
        Confirm = 4
        Warning = 5
    End Enum

    ''' <summary>
    ''' 0 accepts every character; the others limit what a FilteredTextBox takes.
    ''' </summary>
    Public Enum InputType As Short
        None = 0
        Digits = 1
        Alphanumeric = 2
        HostName = 3
    End Enum

    ''' <summary>
    ''' Conflict state of the database. 0 is none of them.
    ''' </summary>
    Public Enum ConflictState As Short
        None = 0
        DB_RECOVERY = 1
        DB_RECOVERY_FULL = 2
        DB_NOT_STARTED = 3
        DB_CRASH = 4
        DB_DISCONNECT = 5
        RECEIVE_NORMAL = 6
        CREATE_DEFAULT_GROUP = 7
    End Enum

    Public Enum WorkResult As Short
        None = 0
        Succeeded = 1
        Failed = 2
    End Enum

    Public Enum EntryKind As Short
        Unknown = 0
        File = 1
        Folder = 2
        SharedFolder = 3
        Drive = 4
    End Enum

    ''' <summary>
    ''' Numbers read with ResourceKey.FileAndFolder.
    ''' </summary>
    Public Enum TextIndex As Short
        File = RENVEDOR.Common.RENVEDORDefine.LangResourceIds.File
        Folder = RENVEDOR.Common.RENVEDORDefine.LangResourceIds.Folder
    End Enum

    Public Enum ErrorKind As Short
        None = 0
        ThreadPoolError = 1
    End Enum

    ''' <summary>
    ''' Connection type.
    ''' </summary>
    Public Enum ConnectionType As Short
        None = 0
        LocalNetwork = 1
        Internet = 2
    End Enum

    Public Structure KeyValueSlot(Of TKey, TValue)
        Public Key As TKey
        Public Value As TValue
    End Structure

    ''' <summary>
    ''' Result type and default button of a message definition. DefaultButton 0 is the first button.
    ''' </summary>
    Public Structure MessageInfo
        Public ResultType As ResultCode
        Public DefaultButton As Short
    End Structure

    Public Structure ListEntry
        Public Name As String
        Public Category As EntryKind
        Public Size As Long
        Public Note As String
    End Structure

    Public Structure ShareEntry
        Public Kind As EntryKind
        Public Name As String
        Public Size As Long
        Public Info As String
    End Structure

    Public Const FilePattern1 As String = "*.db"
    Public Const FilePattern2 As String = "*.dat"
    Public Const SizeFormat As String = "0.0"
    Public Const DateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"
    Public Const UnitSuffix As String = " MB"
    Public Const BackspaceChar As Char = ChrW(8)

    ''' <summary>
    ''' The number of slots a growing array adds at its first level.
    ''' </summary>
    Public Shared Function GetGrowthStep() As Integer
        Return 10
    End Function

    Public Shared Function GetDefaultSize(ByVal large As Boolean) As Integer
        If large Then
            Return 65536
        End If
        Return 4096
    End Function

    ''' <summary>
    ''' The saved port data: the saved port list (AppConfig.PortListId) as UTF-8 bytes. Nothing when none
    ''' is saved.
    ''' </summary>
    Public Shared Function GetPortData() As Byte()
        Dim data As String = AppConfig.GetSetting("PortList" & AppConfig.PortListId)
        If data = String.Empty Then
            Return Nothing
        End If
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

End Class
