Imports System.Runtime.InteropServices
Imports System.Security

Friend Class NativeMethods
    '--------------------------------------------------------------------------------
    ' 内容　：API関数定義用クラス
    ' 関数名：None
    ' 備考　：None
    '--------------------------------------------------------------------------------

#Region "ファイル属性関連"

    Public Const FileAttributeReadOnly As Integer = 1
    Public Const FileAttributeTemporary As Integer = 256
    Public Const FileAttributeDirectory As Integer = 16

#End Region

#Region "Win32API関数定義"

    <DllImport("kernel32.dll", EntryPoint:="GetFileAttributesEx", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetFileAttributesEx(ByVal lpFileName As String, ByVal fInfoLevelId As FileInfoLevel, ByRef lpFileInformation As FileAttributeData) As Boolean
    End Function

    <DllImport("shell32.dll", EntryPoint:="SHFileOperation", CharSet:=CharSet.Unicode)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function SHFileOperation(ByRef lpFileOp As SHFileOpStruct) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FindFirstFile", CharSet:=CharSet.Auto, SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FindFirstFile(ByVal lpFileName As String, ByRef lpFindFileData As Win32FindData) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FindNextFile", CharSet:=CharSet.Auto)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FindNextFile(ByVal hFindFile As IntPtr, ByRef lpFindFileData As Win32FindData) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FindClose")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FindClose(ByVal hFindFile As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FileTimeToLocalFileTime")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FileTimeToLocalFileTime(ByRef lpFileTime As System.Runtime.InteropServices.ComTypes.FILETIME, ByRef lpLocalFileTime As System.Runtime.InteropServices.ComTypes.FILETIME) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FileTimeToSystemTime")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FileTimeToSystemTime(ByRef lpFileTime As System.Runtime.InteropServices.ComTypes.FILETIME, ByRef lpSystemTime As SystemTimeValue) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetDiskFreeSpace", CharSet:=CharSet.Auto, SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetDiskFreeSpace(ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As UInteger, ByRef lpBytesPerSector As UInteger, ByRef lpNumberOfFreeClusters As UInteger, ByRef lpTotalNumberOfClusters As UInteger) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetDiskFreeSpaceEx", CharSet:=CharSet.Auto, SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetDiskFreeSpaceEx(ByVal lpDirectoryName As String, ByRef lpFreeBytesAvailable As ULong, ByRef lpTotalNumberOfBytes As ULong, ByRef lpTotalNumberOfFreeBytes As ULong) As Boolean
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetAddConnection2")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WNetAddConnection2(ByRef lpNetResource As NetResource, ByVal lpPassword As String, ByVal lpUsername As String, ByVal dwFlags As Integer) As Integer
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetCancelConnection2A")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WNetCancelConnection2A(ByVal lpName As String, ByVal dwFlags As Integer, ByVal fForce As Boolean) As Integer
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetOpenEnum")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WNetOpenEnum(ByVal dwScope As ResourceScope, ByVal dwType As ResourceType, ByVal dwUsage As ResourceUsage, ByRef lpNetResource As NetResource, ByRef lphEnum As IntPtr) As Integer
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetCloseEnum")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WNetCloseEnum(ByVal hEnum As IntPtr) As Integer
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetEnumResource")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WNetEnumResource(ByVal hEnum As IntPtr, ByRef lpcCount As Integer, ByVal lpBuffer As IntPtr, ByRef lpBufferSize As Integer) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="CloseHandle")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function CloseHandle(ByVal hObject As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="CreateFile", CharSet:=CharSet.Auto, SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="SetFilePointerEx", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function SetFilePointerEx(ByVal hFile As IntPtr, ByVal liDistanceToMove As Long, ByRef lpNewFilePointer As Long, ByVal dwMoveMethod As Integer) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="SetEndOfFile", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function SetEndOfFile(ByVal hFile As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FlushFileBuffers", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function FlushFileBuffers(ByVal hFile As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetModuleHandle", CharSet:=CharSet.Auto)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetModuleHandle(ByVal lpModuleName As String) As IntPtr
    End Function

    <DllImport("kernel32", EntryPoint:="GetProcAddress", ExactSpelling:=True, CharSet:=CharSet.Ansi)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetProcAddress(ByVal hModule As IntPtr, ByVal procName As String) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="IsWow64Process")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function IsWow64Process(ByVal hProcess As IntPtr, ByRef wow64Process As Boolean) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetSystemInfo")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Sub GetSystemInfo(ByRef lpSystemInfo As SystemInfo)
    End Sub

    <DllImport("kernel32.dll", EntryPoint:="CreateToolhelp32Snapshot", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function CreateToolhelp32Snapshot(ByVal dwFlags As Integer, ByVal th32ProcessID As UInteger) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="Process32First")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function Process32First(ByVal hSnapshot As IntPtr, ByRef lppe As ProcessEntry) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="Process32Next")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function Process32Next(ByVal hSnapshot As IntPtr, ByRef lppe As ProcessEntry) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="VirtualAlloc")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function VirtualAlloc(ByVal lpAddress As IntPtr, ByVal dwSize As UIntPtr, ByVal flAllocationType As UInteger, ByVal flProtect As UInteger) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="VirtualFree")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function VirtualFree(ByVal lpAddress As IntPtr, ByVal dwSize As UIntPtr, ByVal dwFreeType As UInteger) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="ReadFile", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function ReadFile(ByVal hFile As IntPtr, ByVal lpBuffer As IntPtr, ByVal nNumberOfBytesToRead As Integer, ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As Integer) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="WriteFile", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function WriteFile(ByVal hFile As IntPtr, ByVal lpBuffer As IntPtr, ByVal nNumberOfBytesToWrite As Integer, ByRef lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As Integer) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetFileSizeEx", SetLastError:=True)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function GetFileSizeEx(ByVal hFile As IntPtr, ByRef lpFileSize As Long) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="DestroyIcon")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Integer
    End Function

    <DllImport("shell32.dll", EntryPoint:="ExtractIconEx", CharSet:=CharSet.Auto)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function ExtractIconEx(ByVal lpszFile As String, ByVal nIconIndex As Integer, ByVal phiconLarge As IntPtr(), ByVal phiconSmall As IntPtr(), ByVal nIcons As Integer) As Integer
    End Function

    <DllImport("shell32.dll", EntryPoint:="SHGetFileInfo", CharSet:=CharSet.Auto)> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As ShFileInfo, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    End Function

    <DllImport("shell32.dll", EntryPoint:="ExtractAssociatedIcon")> _
    <SuppressUnmanagedCodeSecurity()> _
    Public Shared Function ExtractAssociatedIcon(ByVal hInst As IntPtr, ByVal lpIconPath As String, ByRef lpiIcon As Integer) As IntPtr
    End Function

#End Region

#Region "Win32API定数定義"

#Region "ファイルコントロール"

    Public Shared ReadOnly VirtualAllocGranularity As Integer = 65536
    Public Shared ReadOnly OpenExisting As Integer = 3
    Public Shared ReadOnly DirectoryFlag As Integer = 16
    Public Shared ReadOnly KilobyteCount As Integer = 1024
    Public Shared ReadOnly OpenAlways As Integer = 4
    Public Shared ReadOnly TruncateExisting As Integer = 5

#End Region

#Region "エラーコード"

    Public Shared ReadOnly ErrorLogonFailure As Integer = 1326
    Public Shared ReadOnly ErrorBadPathname As Integer = 161
    Public Shared ReadOnly ErrorPathNotFound As Integer = 3
    Public Shared ReadOnly ErrorBadNetPath As Integer = 53
    Public Shared ReadOnly ErrorFileNotFound As Integer = 2
    Public Shared ReadOnly ErrorNoMoreFiles As Integer = 18
    Public Shared ReadOnly ErrorExtendedConflict As Integer = 1219
    Public Shared ReadOnly ErrorDirectoryName As Integer = 267
    Public Shared ReadOnly ErrorDiskFull As Integer = 112
    Public Shared ReadOnly ErrorSharingViolation As Integer = 32
    Public Shared ReadOnly ErrorLockViolation As Integer = 33
    Public Shared ReadOnly ErrorFileCorrupt As Integer = 1392
    Public Shared ReadOnly ErrorDiskCorrupt As Integer = 1393
    Public Shared ReadOnly ErrorWindowNotFound As Integer = 1358
    Public Shared ReadOnly ErrorArenaTrashed As Integer = 7
    Public Shared ReadOnly ErrorInvalidBlock As Integer = 9
    Public Shared ReadOnly ErrorUnrecognizedVolume As Integer = 1005
    Public Shared ReadOnly ErrorFileSystemLimited As Integer = 1920

#End Region

#Region "その他"

    Public Shared ReadOnly InvalidHandleValue As Integer = -1
    Public Shared ReadOnly TwoToThe32 As Long = 4294967296L
    Public Shared ReadOnly MinimumInt32 As Integer = &H80000000
    Public Shared ReadOnly Bit30 As Integer = 1073741824
    Public Shared ReadOnly FlagOne As Integer = 1
    Public Shared ReadOnly FlagTwo As Integer = 2
    Public Shared ReadOnly AccessRead As Integer = 1
    Public Shared ReadOnly AccessWrite As Integer = 2
    Public Shared ReadOnly AccessReadWrite As Integer = 3
    Public Shared ReadOnly FlagFour As Integer = 4
    Public Shared ReadOnly FlagFive As Integer = 5
    Public Shared ReadOnly FlagOneTwentyEight As Integer = 128
    Public Shared ReadOnly GenericRead As Integer = &H80000000
    Public Shared ReadOnly GenericExecute As Integer = 536870912
    Public Shared ReadOnly ShareWrite As Integer = 2
    Public Shared ReadOnly ValueZero As Integer = 0
    Public Shared ReadOnly ShareNone As Integer = 1
    Public Shared ReadOnly ShareExclusive As Integer = 2

#End Region

#Region "メモリ情報定数"

    Public Shared ReadOnly MemCommit As UInteger = 4096UI
    Public Shared ReadOnly MemReserve As UInteger = 8192UI
    Public Shared ReadOnly MemReset As UInteger = 16384UI
    Public Shared ReadOnly MemRelease As UInteger = 32768UI
    Public Shared ReadOnly PageReadWrite As UInteger = 4UI

#End Region

#End Region

#Region "列挙型"

    Public Enum ResourceUsage As Integer
        UsageConnectable = 1
        UsageContainer = 2
        UsageFlagFour = 4
        UsageFlagEight = 8
        UsageFlagSixteen = 16
        UsageAll = 31
    End Enum

    Public Enum ResourceDisplayType As Integer
        DisplayNone = 0
        DisplayDomain = 1
        DisplayServer = 2
        DisplayShare = 3
        DisplayFile = 4
        DisplayGroup = 5
        DisplayNetwork = 6
        DisplayRoot = 7
        DisplayShareAdmin = 8
        DisplayDirectory = 9
        DisplayTree = 10
        DisplayNdsContainer = 11
    End Enum

    Public Enum ResourceScope As Integer
        ScopeConnected = 1
        ScopeGlobalNet = 2
        ScopeRemembered = 3
        ScopeRecent = 4
        ScopeContext = 5
    End Enum

    Public Enum ResourceType As Integer
        TypeAny = 0
        TypeDisk = 1
        TypePrint = 2
        TypeReserved = 8
    End Enum

    Public Enum FileInfoLevel As Integer
        StandardInfo = 0
    End Enum

#End Region

#Region "構造体"

    Public Structure NetResource
        Public Scope As ResourceScope
        Public [Type] As ResourceType
        Public DisplayType As ResourceDisplayType
        Public Usage As ResourceUsage
        Public LocalName As String
        Public RemoteName As String
        Public Comment As String
        Public Provider As String
    End Structure

    Public Structure SystemTimeValue
        Public Year As Short
        Public Month As Short
        Public DayOfWeek As Short
        Public Day As Short
        Public Hour As Short
        Public Minute As Short
        Public Second As Short
        Public Milliseconds As Short
    End Structure

    Public Structure SystemInfo
        Public ProcessorArchitecture As UShort
        Public Reserved As UShort
        Public PageSize As UInteger
        Public MinimumApplicationAddress As IntPtr
        Public MaximumApplicationAddress As IntPtr
        Public ActiveProcessorMask As IntPtr
        Public NumberOfProcessors As UInteger
        Public ProcessorType As UInteger
        Public AllocationGranularity As UInteger
        Public ProcessorLevel As UShort
        Public ProcessorRevision As UShort
    End Structure

    <StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Unicode)> _
    Public Structure SHFileOpStruct
        Public WindowHandle As IntPtr
        Public OperationFunction As Integer
        <MarshalAs(UnmanagedType.LPWStr)> _
        Public SourcePaths As String
        <MarshalAs(UnmanagedType.LPWStr)> _
        Public TargetPaths As String
        Public OperationFlags As Short
        Public AnyOperationsAborted As Integer
        Public NameMappings As IntPtr
        <MarshalAs(UnmanagedType.LPWStr)> _
        Public ProgressTitle As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure Win32FindData
        Public FileAttributes As Integer
        Public CreationTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public LastAccessTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public LastWriteTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public SizeHigh As UInteger
        Public SizeLow As UInteger
        Public Reserved0 As Integer
        Public Reserved1 As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public FileName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=14)> _
        Public AlternateFileName As String
    End Structure

    Public Structure FileAttributeData
        Public FileAttributes As Integer
        Public CreationTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public LastAccessTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public LastWriteTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Public SizeHigh As UInteger
        Public SizeLow As UInteger
    End Structure

    Public Structure ProcessEntry
        Public Size As Integer
        Public Usage As UInteger
        Public ProcessId As UInteger
        Public DefaultHeapId As IntPtr
        Public ModuleId As UInteger
        Public Threads As UInteger
        Public ParentProcessId As UInteger
        Public PriorityClassBase As Integer
        Public Flags As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public ExeFile As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure ShFileInfo
        Public Icon As IntPtr
        Public IconIndex As Integer
        Public Attributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public DisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public TypeName As String
    End Structure

#End Region

End Class
