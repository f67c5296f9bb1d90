' Holds application-wide settings as shared fields: defaults for waiting, command timeouts,
' connection pooling and retries, the current mode and state, label texts taken from
' StringResources when the type initializer runs, and small enums and structures for other code.
' The private fields can change only inside this class, while the public ReadOnly fields are fixed
' once initialization finishes.
Imports IBM.Data.DB2

Friend Class AppConfig

    Public Shared ReadOnly ProtectedPrefix As String = StringResources.DecodeText079()
    Private Shared waitMilliseconds As Integer = 10000
    Private Shared commandTimeout As Integer = 30
    Private Shared maxWaitCount As Integer = 150
    ''' <summary>
    ''' 1,200,000 milliseconds is 20 minutes.
    ''' </summary>
    Private Shared idleMilliseconds As Integer = 1200000
    Private Shared minPoolSize As Integer = 1
    Private Shared maxPoolSize As Integer = 10
    Private Shared poolTimeout As Integer = 15
    Private Shared retryDelay As Integer = 5
    Private Shared retryCount As Integer = 2
    Private Shared connectionMode As Definitions.DbMode
    Private Shared currentState As ConfigState
    Private Shared isInitialized As Boolean
    Private Shared isConnected As Boolean
    Private Shared checkInterval As Integer = 600
    Public Shared ReadOnly LabelOne As String = StringResources.DecodeText080()
    Public Shared ReadOnly LabelTwo As String = StringResources.DecodeText081()
    Public Shared ReadOnly LabelThree As String = StringResources.DecodeText082()
    Public Shared ReadOnly EmptyValue As String = ""
    ''' <summary>
    ''' Same text as LabelOne, since both come from DecodeText080; LabelSix likewise repeats
    ''' LabelThree through DecodeText082.
    ''' </summary>
    Public Shared ReadOnly LabelFour As String = StringResources.DecodeText080()
    Public Shared ReadOnly LabelFive As String = StringResources.DecodeText083()
    Public Shared ReadOnly LabelSix As String = StringResources.DecodeText082()
    Public Shared ReadOnly LabelSeven As String = StringResources.DecodeText084()
    Public Shared ReadOnly LabelEight As String = StringResources.DecodeText085()
    Public Shared ReadOnly DefaultRetryLimit As Integer = 5
    Public Shared ReadOnly LabelNine As String = StringResources.DecodeText086()
    Public Shared ReadOnly LabelTen As String = StringResources.DecodeText087()
    Public Shared ReadOnly LabelEleven As String = StringResources.DecodeText088()

    Public Enum ConfigState As Short
        Off = 0
        Low = 1
        Medium = 2
        High = 3
    End Enum

    Public Enum ConfigMode As Short
        Fast = 0
        Normal = 1
        Slow = 2
        Manual = 3
    End Enum

    Public Enum ConfigTier As Short
        Primary = 0
        Secondary = 1
        Tertiary = 2
    End Enum

    Public Enum ConfigFlag As Short
        None = 0
        ''' <summary>
        ''' ReadOnly and WriteOnly are bracketed because they are VB keywords; Admin's value 3
        ''' equals ReadOnly Or WriteOnly numerically, though the enum carries no Flags attribute.
        ''' </summary>
        [ReadOnly] = 1
        [WriteOnly] = 2
        Admin = 3
    End Enum

    Public Structure ItemSetting
        Public ItemId As RENVEDOR.Common.RENVEDORDefine.ItemIds
        Public Quantity As Short
    End Structure

    Public Structure ConnectionInfo
        Public IsValid As Boolean
        Public Timestamp As DateTime
        Public Label As String
        ''' <summary>
        ''' Copying this structure copies the DB2Connection reference, so every copy shares one
        ''' connection object.
        ''' </summary>
        Public Connection As DB2Connection
    End Structure

End Class
