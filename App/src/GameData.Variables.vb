' Keeps GameData's process-wide state in private Shared fields, which outside code reaches only
' through three setters and the session accessor, next to public ReadOnly Shared values. Shared
' fields exist once per application domain, so all callers share one copy. GetSessionManager
' creates its SessionManager lazily and returns that same object afterwards.
Partial Friend Class GameData
    Private Shared storedNumber1 As Integer
    Private Shared storedNumber2 As Integer
    Private Shared storedNumber3 As Integer
    Private Shared storedNumber4 As Integer
    Private Shared storedNumber5 As Integer
    Private Shared storedNumber6 As Integer

    ''' <summary>
    ''' Starts at Direction.Value0, the zero member.
    ''' </summary>
    Private Shared storedDirection As Direction

    Private Shared storedNumber7 As Integer
    Private Shared storedRate1 As Double
    Private Shared storedNumber8 As Integer
    Private Shared storedNumber9 As Integer
    Private Shared storedNumber10 As Integer
    Private Shared storedRate2 As Double
    Private Shared storedText1 As String
    Private Shared storedVisibility As Visibility
    Private Shared storedPriority As LookupCodes.Priority
    ''' <summary>
    ''' Both byte arrays are Nothing until assigned.
    ''' </summary>
    Private Shared storedBytes1() As Byte
    Private Shared storedBytes2() As Byte
    Private Shared storedNumber11 As Integer
    Private Shared storedNumber12 As Integer
    Private Shared storedNumber13 As Integer
    Private Shared storedNumber14 As Integer
    Private Shared storedText2 As String
    Private Shared storedText3 As String
    Private Shared storedDifficulty As Difficulty
    Private Shared storedFlags As FlagRecord
    Private Shared storedNumber15 As Integer
    ''' <summary>
    ''' Only GetSessionManager assigns this field, and it stays Nothing until the first call.
    ''' </summary>
    Private Shared storedSession As SessionManager
    Private Shared storedFlag As Boolean
    Private Shared storedText4 As String
    Private Shared storedNumber16 As Integer
    ''' <summary>
    ''' Defaults to IntPtr.Zero.
    ''' </summary>
    Private Shared storedHandle As IntPtr
    Private Shared storedText5 As String

    ''' <summary>
    ''' ReadOnly Shared fields can be set only by an initializer or a Shared Sub New of GameData.
    ''' Until then the strings and TextList2 are Nothing and the numbers are 0.
    ''' </summary>
    Public Shared ReadOnly Text156 As String
    Public Shared ReadOnly Text157 As String
    Public Shared ReadOnly Text158 As String
    Public Shared ReadOnly Text159 As String
    Public Shared ReadOnly Text160 As String
    Public Shared ReadOnly Number16 As Integer
    Public Shared ReadOnly LongValue12 As Long
    Public Shared ReadOnly ByteValue7 As Byte
    Public Shared ReadOnly ByteValue8 As Byte
    Public Shared ReadOnly TextList2() As String

    ''' <summary>
    ''' Growth step of BufferList and ArrayMap; must stay above zero (used with Mod).
    ''' </summary>
    Public Const Multiplier As Integer = 8

    ''' <summary>
    ''' Replaces the FlagRecord that every GameData caller reads.
    ''' </summary>
    Public Shared Sub SetFlags(ByVal v As FlagRecord)
        storedFlags = v
    End Sub

    Public Shared Sub SetDifficulty(ByVal v As Difficulty)
        storedDifficulty = v
    End Sub

    Public Shared Sub SetVisibility(ByVal v As Visibility)
        storedVisibility = v
    End Sub

    ''' <summary>
    ''' The session manager, created on first use, so a stop without a start still finds one.
    ''' </summary>
    Public Shared Function GetSessionManager() As SessionManager
        ' Only this method assigns storedSession, so every call after the first returns the same
        ' instance.
        If storedSession Is Nothing Then
            storedSession = New SessionManager()
        End If
        Return storedSession
    End Function
End Class
