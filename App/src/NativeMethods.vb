' Declares Win32 entry points from kernel32, mpr, shell32, user32, advapi32 and powrprof as shared
' P/Invoke methods, with the constants, enums and structures they marshal. Handles from
' FindFirstFile, CreateFile, CreateToolhelp32Snapshot and WNetOpenEnum each have a matching
' release call here (FindClose, CloseHandle, WNetCloseEnum), and icons from the shell extractors
' are released with DestroyIcon. All declarations but MessageBeep carry
' SuppressUnmanagedCodeSecurity, which skips the runtime security stack walk on each call. Those
' declared with SetLastError:=True let callers read the failure reason through
' Marshal.GetLastWin32Error and compare it with the error constants.
#Region " Imports "

Imports System.Runtime.InteropServices
Imports System.Security

#End Region

#Region " Win32Api "

Friend Class NativeMethods

#Region "Constants"

    ''' <summary>
    ''' 65536 bytes, which is 64 times KilobyteSize.
    ''' </summary>
    Public Shared ReadOnly BufferSize As Integer = 65536
    ''' <summary>
    ''' CreateFile creation dispositions: OpenExisting fails when the file is absent, OpenAlways
    ''' creates it when needed, TruncateExisting empties an existing file and needs write access;
    ''' ModeCreateNew below fails if the file already exists.
    ''' </summary>
    Public Shared ReadOnly OpenExisting As Integer = 3
    ''' <summary>
    ''' Directory attribute bit; test it with (FileAttributes And AttributeDirectory) &lt;&gt; 0,
    ''' for example a read-only directory has &amp;H11, and &amp;H11 And &amp;H10 = &amp;H10.
    ''' </summary>
    Public Shared ReadOnly AttributeDirectory As Integer = &H10
    Public Shared ReadOnly KilobyteSize As Integer = 1024
    Public Shared ReadOnly OpenAlways As Integer = 4
    Public Shared ReadOnly TruncateExisting As Integer = 5
    ''' <summary>
    ''' Win32 error codes, either returned directly by the WNet calls or read through
    ''' Marshal.GetLastWin32Error after calls declared with SetLastError:=True; WNetAddConnection2,
    ''' for instance, returns 1326 for a bad user name or password and 1219 when the same server is
    ''' already connected under other credentials.
    ''' </summary>
    Public Shared ReadOnly ErrorLogonFailure As Integer = 1326
    Public Shared ReadOnly ErrorBadPathname As Integer = 161
    Public Shared ReadOnly ErrorPathNotFound As Integer = 3
    Public Shared ReadOnly ErrorBadNetPath As Integer = 53
    Public Shared ReadOnly ErrorFileNotFound As Integer = 2
    ''' <summary>
    ''' FindNextFile returns False and sets this code once the listing is exhausted, which ends an
    ''' enumeration normally rather than signalling a failure.
    ''' </summary>
    Public Shared ReadOnly ErrorNoMoreFiles As Integer = 18
    Public Shared ReadOnly ErrorMultipleConnections As Integer = 1219
    Public Shared ReadOnly ErrorDirectoryName As Integer = 267
    Public Shared ReadOnly ErrorDiskFull As Integer = 112
    Public Shared ReadOnly ErrorSharingViolation As Integer = 32
    Public Shared ReadOnly ErrorLockViolation As Integer = 33
    Public Shared ReadOnly ErrorFileCorrupt As Integer = 1392
    Public Shared ReadOnly ErrorDiskCorrupt As Integer = 1393
    Public Shared ReadOnly ErrorNoSystemResources As Integer = 1450
    Public Shared ReadOnly ErrorArenaTrashed As Integer = 7
    Public Shared ReadOnly ErrorInvalidBlock As Integer = 9
    Public Shared ReadOnly ErrorUnrecognizedVolume As Integer = 1005
    Public Shared ReadOnly ErrorCantAccessFile As Integer = 1920
    ''' <summary>
    ''' On failure FindFirstFile, CreateFile and CreateToolhelp32Snapshot return an IntPtr of -1, so
    ''' compare the result with New IntPtr(InvalidHandleValue).
    ''' </summary>
    Public Shared ReadOnly InvalidHandleValue As Integer = -1
    ''' <summary>
    ''' 2^32; joins the two 32-bit halves of a file size as SizeHigh * FourGigabytes + SizeLow, so
    ''' SizeHigh = 1 and SizeLow = 10 give 4294967306; do the arithmetic in Long because the halves
    ''' are UInteger.
    ''' </summary>
    Public Shared ReadOnly FourGigabytes As Long = 4294967296L
    ''' <summary>
    ''' Only bit 31 is set, giving -2147483648 as an Integer; SignBitMask below holds the same
    ''' value.
    ''' </summary>
    Public Shared ReadOnly MinIntValue As Integer = Integer.MinValue
    ''' <summary>
    ''' Write access right for CreateFile; FlushFileBuffers and SetEndOfFile need a handle opened
    ''' with write access.
    ''' </summary>
    Public Shared ReadOnly GenericWrite As Integer = &H40000000
    ''' <summary>
    ''' Share flags combine with Or: ShareRead Or ShareWrite = 3 lets other handles read and write
    ''' while this one is open, whereas 0 makes their opens fail with ErrorSharingViolation.
    ''' </summary>
    Public Shared ReadOnly ShareRead As Integer = 1
    Public Shared ReadOnly ShareWrite As Integer = 2
    Public Shared ReadOnly ReadAccess As Integer = 1
    Public Shared ReadOnly WriteAccess As Integer = 2
    Public Shared ReadOnly ReadWriteAccess As Integer = 3
    Public Shared ReadOnly ShareDelete As Integer = 4
    Public Shared ReadOnly ExclusiveLock As Integer = 5
    ''' <summary>
    ''' Meaningful only on its own; in CreateFile's flagsAndAttributes it means no other attribute
    ''' is set.
    ''' </summary>
    Public Shared ReadOnly AttributeNormal As Integer = &H80
    Public Shared ReadOnly SignBitMask As Integer = Integer.MinValue
    ''' <summary>
    ''' Only bit 29 is set, which is 536870912.
    ''' </summary>
    Public Shared ReadOnly ExtendedFlagBit As Integer = &H20000000
    Public Shared ReadOnly ModeCreateNew As Integer = 1
    ''' <summary>
    ''' moveMethod values for SetFilePointerEx, counting the offset from the start, the current
    ''' position or the end; SetFilePointerEx(h, 0, pos, SeekEnd) leaves the file length in pos.
    ''' </summary>
    Public Shared ReadOnly SeekStart As Integer = 0
    Public Shared ReadOnly SeekCurrent As Integer = 1
    Public Shared ReadOnly SeekEnd As Integer = 2
    ''' <summary>
    ''' VirtualAlloc allocation types combine with Or, so MemReserve Or MemCommit = &amp;H3000
    ''' reserves and commits in one call; VirtualFree takes MemRelease with size UIntPtr.Zero to
    ''' free a whole region from its base address, or MemDecommit to drop pages while keeping the
    ''' reservation.
    ''' </summary>
    Public Shared ReadOnly MemCommit As UInteger = &H1000UI
    Public Shared ReadOnly MemReserve As UInteger = &H2000UI
    Public Shared ReadOnly MemDecommit As UInteger = &H4000UI
    Public Shared ReadOnly MemRelease As UInteger = &H8000UI
    Public Shared ReadOnly PageReadWrite As UInteger = &H4UI
    ''' <summary>
    ''' Const values are copied into callers at compile time, whereas the Shared ReadOnly fields
    ''' around them are read from this class at run time.
    ''' </summary>
    Public Const FlagOne As Integer = 1
    ''' <summary>
    ''' ByteRange is 2^8 and NibbleRange 2^4, the counts of values a byte and a 4-bit nibble can
    ''' take.
    ''' </summary>
    Public Const ByteRange As Integer = 256
    Public Const NibbleRange As Integer = 16
    Public Shared ReadOnly DepthLimit As Integer = 2
    Public Shared ReadOnly StepSize As Integer = 1
    Public Shared ReadOnly PairCount As Integer = 2
    Public Shared ReadOnly HeaderSize As Integer = 8
    Public Shared ReadOnly SlotCount As Integer = 32
    Public Shared ReadOnly MaxSegments As Integer = 8
    Public Shared ReadOnly SegmentCount As Integer = 2
    ''' <summary>
    ''' Both strings come from StringResources in the type initializer, so an exception there
    ''' surfaces as a TypeInitializationException on first access to a ReadOnly field of
    ''' NativeMethods.
    ''' </summary>
    Public Shared ReadOnly ProtectedTextA As String = StringResources.DecodeText092()
    Public Shared ReadOnly ProtectedTextB As String = StringResources.DecodeText093()
    ''' <summary>
    ''' The unsigned form of SignBitMask's bit pattern, 2147483648.
    ''' </summary>
    Public Shared ReadOnly HighBitMask As UInteger = &H80000000UI
    Public Shared ReadOnly TwoValue As UInteger = 2UI
    Public Shared ReadOnly OneValue As UInteger = 1UI

#End Region

#Region "Kernel32"

#Region "File"

    ''' <summary>
    ''' Reads attributes, times and size for a path without opening it; with FileInfoLevel.Standard
    ''' it fills FileAttributeData, and it returns False for a missing path with ErrorFileNotFound
    ''' or ErrorPathNotFound available from GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetFileAttributesEx", CharSet:=CharSet.Unicode, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetFileAttributesEx(ByVal fileName As String, ByVal infoLevel As FileInfoLevel, ByRef fileData As FileAttributeData) As Boolean
    End Function

    ''' <summary>
    ''' Copies, moves, renames or deletes through the shell and returns 0 on success; SourcePath and
    ''' TargetPath are lists ending in two null characters, but LPWStr marshaling adds only one, so
    ''' callers append vbNullChar themselves, and AnyAborted is set when the user cancels.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="SHFileOperation", CharSet:=CharSet.Unicode)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SHFileOperation(ByRef fileOperation As ShellFileOperation) As Integer
    End Function

    ''' <summary>
    ''' Starts listing the entries that match a wildcard pattern and fills FindData with the first,
    ''' including the "." and ".." entries; CharSet.Auto resolves to the wide export on NT-based
    ''' Windows, matching FindData's Unicode layout, and the handle must be closed with FindClose
    ''' rather than CloseHandle.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="FindFirstFile", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FindFirstFile(ByVal fileName As String, ByRef findFileData As FindData) As IntPtr
    End Function

    ''' <summary>
    ''' Advances the same handle; loop until it returns False and GetLastWin32Error gives
    ''' ErrorNoMoreFiles.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="FindNextFile", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FindNextFile(ByVal findHandle As IntPtr, ByRef findFileData As FindData) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FindClose")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FindClose(ByVal findHandle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Converts a UTC FILETIME from FindData or FileAttributeData to local time; call it before
    ''' FileTimeToSystemTime to get local calendar fields, because that call applies no time-zone
    ''' shift. Both return nonzero on success.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="FileTimeToLocalFileTime")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FileTimeToLocalFileTime(ByRef fileTime As ComTypes.FILETIME, ByRef localFileTime As ComTypes.FILETIME) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FileTimeToSystemTime")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FileTimeToSystemTime(ByRef fileTime As ComTypes.FILETIME, ByRef systemTime As SystemTimeStruct) As Integer
    End Function

    ''' <summary>
    ''' Free bytes = sectorsPerCluster * bytesPerSector * numberOfFreeClusters, multiplied in ULong:
    ''' 8 * 512 * 2,000,000 = 8,192,000,000, beyond the UInteger maximum of 4,294,967,295.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetDiskFreeSpace", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetDiskFreeSpace(ByVal rootPathName As String, ByRef sectorsPerCluster As UInteger, ByRef bytesPerSector As UInteger, ByRef numberOfFreeClusters As UInteger, ByRef totalNumberOfClusters As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' Returns byte counts directly as 64-bit values; freeBytesAvailable is what the calling user
    ''' may use after quotas, so it can be smaller than totalNumberOfFreeBytes, and directoryName
    ''' may name any directory on the volume.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetDiskFreeSpaceEx", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetDiskFreeSpaceEx(ByVal directoryName As String, ByRef freeBytesAvailable As ULong, ByRef totalNumberOfBytes As ULong, ByRef totalNumberOfFreeBytes As ULong) As Boolean
    End Function

#End Region

#End Region

#Region "Net"

    ''' <summary>
    ''' Connects to the share in resource.RemoteName, optionally mapping it to resource.LocalName,
    ''' and returns 0 or an error code directly, so it needs no SetLastError; with no CharSet the
    ''' strings, including those inside NetResource, marshal as ANSI and the runtime binds the
    ''' A-suffixed export. Passing Nothing for userName and password uses the current credentials.
    ''' </summary>
    <DllImport("mpr.dll", EntryPoint:="WNetAddConnection2")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WNetAddConnection2(ByRef resource As NetResource, ByVal password As String, ByVal userName As String, ByVal flags As Integer) As Integer
    End Function

    ''' <summary>
    ''' Drops a connection by local or remote name, and force True closes it even with open files;
    ''' the A suffix binds the ANSI export directly, matching the default ANSI string marshaling.
    ''' </summary>
    <DllImport("mpr.dll", EntryPoint:="WNetCancelConnection2A")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WNetCancelConnection2A(ByVal name As String, ByVal flags As Integer, ByVal force As Boolean) As Integer
    End Function

    ''' <summary>
    ''' Opens an enumeration of network resources; its handle feeds WNetEnumResource and must be
    ''' released with WNetCloseEnum.
    ''' </summary>
    <DllImport("mpr.dll", EntryPoint:="WNetOpenEnum")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WNetOpenEnum(ByVal scope As ResourceScope, ByVal resourceKind As ResourceType, ByVal usage As ResourceUsage, ByRef resource As NetResource, ByRef enumHandle As IntPtr) As Integer
    End Function

    <DllImport("mpr.dll", EntryPoint:="WNetCloseEnum")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WNetCloseEnum(ByVal enumHandle As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Fills a caller-allocated unmanaged buffer of bufferLength bytes with NetResource records;
    ''' count goes in as the most entries wanted (-1 for as many as fit) and comes back as the
    ''' number written, read with Marshal.PtrToStructure at steps of
    ''' Marshal.SizeOf(GetType(NetResource)). The string pointers in the records point into the same
    ''' buffer, so read them before freeing it.
    ''' </summary>
    <DllImport("mpr.dll", EntryPoint:="WNetEnumResource")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WNetEnumResource(ByVal enumHandle As IntPtr, ByRef count As Integer, ByVal buffer As IntPtr, ByRef bufferLength As Integer) As Integer
    End Function

#End Region

#Region "CreateFile"

    ''' <summary>
    ''' Releases handles from CreateFile, CreateToolhelp32Snapshot and OpenProcessToken; each handle
    ''' is closed exactly once.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="CloseHandle")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Opens or creates a file using the access, share and disposition constants above, and returns
    ''' InvalidHandleValue on failure with the reason in GetLastWin32Error; securityAttributes and
    ''' templateFile are normally IntPtr.Zero.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="CreateFile", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function CreateFile(ByVal fileName As String, ByVal desiredAccess As Integer, ByVal shareMode As Integer, ByVal securityAttributes As IntPtr, ByVal creationDisposition As Integer, ByVal flagsAndAttributes As Integer, ByVal templateFile As IntPtr) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="SetFilePointerEx", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SetFilePointerEx(ByVal fileHandle As IntPtr, ByVal distanceToMove As Long, ByRef newFilePointer As Long, ByVal moveMethod As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Cuts or extends the file at the current pointer, so SetFilePointerEx must place it first;
    ''' moving to offset 1024 from SeekStart and then calling this leaves a 1024-byte file.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="SetEndOfFile", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SetEndOfFile(ByVal fileHandle As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="FlushFileBuffers", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function FlushFileBuffers(ByVal fileHandle As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetModuleHandle", CharSet:=CharSet.Auto)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetModuleHandle(ByVal moduleName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Returns IntPtr.Zero when the export does not exist, which together with GetModuleHandle lets
    ''' callers test for a function such as IsWow64Process before calling it; export names are ANSI
    ''' only, hence ExactSpelling and CharSet.Ansi.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GetProcAddress", ExactSpelling:=True, CharSet:=CharSet.Ansi)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetProcAddress(ByVal moduleHandle As IntPtr, ByVal procName As String) As IntPtr
    End Function

#End Region

    ''' <summary>
    ''' Sets wow64Process to True only for a 32-bit process on 64-bit Windows; a 64-bit process gets
    ''' False, so combine the result with IntPtr.Size to learn the OS bitness.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="IsWow64Process")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function IsWow64Process(ByVal processHandle As IntPtr, ByRef wow64Process As Boolean) As Boolean
    End Function

    ''' <summary>
    ''' Fills SystemInfo; under WOW64 it reports the emulated 32-bit view.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetSystemInfo")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Sub GetSystemInfo(ByRef info As SystemInfo)
    End Sub

    ''' <summary>
    ''' Takes a snapshot whose contents are fixed when it is made; it returns InvalidHandleValue on
    ''' failure and is closed with CloseHandle, and processId is ignored when listing processes.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="CreateToolhelp32Snapshot", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function CreateToolhelp32Snapshot(ByVal flags As Integer, ByVal processId As UInteger) As IntPtr
    End Function

    ''' <summary>
    ''' entry.Size must be set to Marshal.SizeOf(GetType(ProcessEntry)) beforehand or the call
    ''' fails; this unsuffixed export is the ANSI form, matching ProcessEntry's ANSI string layout.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="Process32First")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function Process32First(ByVal snapshot As IntPtr, ByRef entry As ProcessEntry) As Boolean
    End Function

    ''' <summary>
    ''' Returns False after the last process in the snapshot.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="Process32Next")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function Process32Next(ByVal snapshot As IntPtr, ByRef entry As ProcessEntry) As Boolean
    End Function

#Region "VALLOC"

    ''' <summary>
    ''' Returns the region's base address, or IntPtr.Zero on failure; size rounds up to whole pages,
    ''' so 5000 bytes with a 4096-byte SystemInfo.PageSize commits 8192.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="VirtualAlloc")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function VirtualAlloc(ByVal address As IntPtr, ByVal size As UIntPtr, ByVal allocationType As UInteger, ByVal protect As UInteger) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="VirtualFree")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function VirtualFree(ByVal address As IntPtr, ByVal size As UIntPtr, ByVal freeType As UInteger) As Boolean
    End Function

#End Region

#Region "ReadFile, WriteFile"

    ''' <summary>
    ''' Reads synchronously into unmanaged memory at buffer, which must hold numberOfBytesToRead
    ''' bytes, with overlapped passed as 0; True with numberOfBytesRead = 0 means end of file.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="ReadFile", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function ReadFile(ByVal fileHandle As IntPtr, ByVal buffer As IntPtr,
                    ByVal numberOfBytesToRead As Integer, ByRef numberOfBytesRead As Integer,
                    ByVal overlapped As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Writes synchronously from unmanaged memory; a False result with ErrorDiskFull from
    ''' GetLastWin32Error reports a full volume.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="WriteFile", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function WriteFile(ByVal fileHandle As IntPtr, ByVal buffer As IntPtr,
                    ByVal numberOfBytesToWrite As Integer, ByRef numberOfBytesWritten As Integer,
                    ByVal overlapped As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Gives the whole 64-bit size in one Long, so no SizeHigh and SizeLow recombination is needed.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetFileSizeEx", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetFileSizeEx(ByVal fileHandle As IntPtr, ByRef fileSize As Long) As Boolean
    End Function

#End Region

#Region "ImageList"

    ''' <summary>
    ''' Frees icon handles from ExtractIconEx, SHGetFileInfo and ExtractAssociatedIcon; wrapping one
    ''' in Icon.FromHandle does not take ownership, so the handle still has to be destroyed here.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="DestroyIcon")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function DestroyIcon(ByVal iconHandle As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' With iconIndex -1 and both arrays Nothing it returns the number of icons in the file;
    ''' otherwise it fills up to iconCount entries of each array, which must be at least that long.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="ExtractIconEx", CharSet:=CharSet.Auto)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function ExtractIconEx(ByVal fileName As String, ByVal iconIndex As Integer, ByVal largeIcons() As IntPtr, ByVal smallIcons() As IntPtr, ByVal iconCount As Integer) As Integer
    End Function

    ''' <summary>
    ''' fileInfoSize must be Marshal.SizeOf(GetType(ShellFileInfo)); its CharSet.Auto matches the
    ''' structure's, so both use the same character width.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="SHGetFileInfo", CharSet:=CharSet.Auto)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SHGetFileInfo(ByVal path As String, ByVal fileAttributes As Integer,
        ByRef fileInfo As ShellFileInfo, ByVal fileInfoSize As Integer, ByVal flags As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Falls back to the icon of the program associated with the file type and updates iconIndex;
    ''' instance is the calling module's handle.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="ExtractAssociatedIcon")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function ExtractAssociatedIcon(ByVal instance As IntPtr, ByVal iconPath As String, ByRef iconIndex As Integer) As IntPtr
    End Function

#End Region

    ''' <summary>
    ''' Plays the system sound of a message type (MB_ICON* value).
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="MessageBeep")>
    Public Shared Function MessageBeep(ByVal type As Integer) As Boolean
    End Function

#Region "Shutdown"

    ''' <summary>
    ''' Returns a pseudo-handle that needs no CloseHandle.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetCurrentProcess")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetCurrentProcess() As IntPtr
    End Function

    ''' <summary>
    ''' Shutdown and sleep need this order: OpenProcessToken on GetCurrentProcess,
    ''' LookupPrivilegeValue for the privilege name, AdjustTokenPrivileges to enable it, then
    ''' ExitWindowsEx or SetSuspendState, which fail without the enabled privilege; systemName
    ''' Nothing means the local machine.
    ''' </summary>
    <DllImport("advapi32.dll", EntryPoint:="LookupPrivilegeValue", CharSet:=CharSet.Auto, SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function LookupPrivilegeValue(ByVal systemName As String, ByVal name As String, ByRef luid As Long) As Boolean
    End Function

    <DllImport("advapi32.dll", EntryPoint:="OpenProcessToken", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function OpenProcessToken(ByVal processHandle As IntPtr, ByVal desiredAccess As Integer, ByRef tokenHandle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns True even when the privilege was not granted, so GetLastWin32Error must also be
    ''' checked for 1300; with previousState IntPtr.Zero, bufferLength can be 0.
    ''' </summary>
    <DllImport("advapi32.dll", EntryPoint:="AdjustTokenPrivileges", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function AdjustTokenPrivileges(ByVal tokenHandle As IntPtr, ByVal disableAllPrivileges As Boolean, ByRef newState As TokenPrivileges, ByVal bufferLength As Integer, ByVal previousState As IntPtr, ByVal returnLength As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns once the request is started; the shutdown itself proceeds asynchronously.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ExitWindowsEx", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function ExitWindowsEx(ByVal options As Integer, ByVal reserved As Integer) As Boolean
    End Function

    ''' <summary>
    ''' isHibernate False puts the machine to sleep, True hibernates it.
    ''' </summary>
    <DllImport("Powrprof.dll", EntryPoint:="SetSuspendState", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SetSuspendState(ByVal isHibernate As Boolean, ByVal isForce As Boolean, ByVal isDisableWakeEvent As Boolean) As Boolean
    End Function

    ''' <summary>
    ''' Returns the previous flags, or 0 on failure.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="SetThreadExecutionState", SetLastError:=True)>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SetThreadExecutionState(ByVal flags As UInteger) As UInteger
    End Function

#End Region

    ''' <summary>
    ''' Sizes are pointer-sized native values, hence IntPtr so they follow process bitness; setting
    ''' them needs the increase-quota privilege enabled through the same token sequence used for
    ''' shutdown.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetSystemFileCacheSize")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function GetSystemFileCacheSize(ByRef minimumFileCacheSize As IntPtr, ByRef maximumFileCacheSize As IntPtr, ByRef flags As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="SetSystemFileCacheSize")>
    <SuppressUnmanagedCodeSecurity>
    Public Shared Function SetSystemFileCacheSize(ByVal minimumFileCacheSize As IntPtr, ByVal maximumFileCacheSize As IntPtr, ByVal flags As IntPtr) As Boolean
    End Function

#Region "Enums"

    ''' <summary>
    ''' Flag values; AllUsage 31 = 1 + 2 + 4 + 8 + 16, so And with any single flag leaves that flag
    ''' set.
    ''' </summary>
    Public Enum ResourceUsage As Integer
        Connectable = 1
        Container = 2
        Enumerable = 4
        Browsable = 8
        Mountable = 16
        AllUsage = 31
    End Enum

    ''' <summary>
    ''' Reported by WNetEnumResource in NetResource.DisplayType rather than passed in.
    ''' </summary>
    Public Enum ResourceDisplayType As Integer
        Generic = 0
        Domain = 1
        Server = 2
        Share = 3
        File = 4
        Group = 5
        Network = 6
        Root = 7
        ShareAdmin = 8
        Directory = 9
        Tree = 10
        NdsContainer = 11
    End Enum

    ''' <summary>
    ''' Selects what WNetOpenEnum lists: current connections, the whole network, remembered
    ''' connections, recent ones or the caller's network context.
    ''' </summary>
    Public Enum ResourceScope As Integer
        Connected = 1
        [Global] = 2
        Remembered = 3
        Recent = 4
        Context = 5
    End Enum

    Public Enum ResourceType As Integer
        Unknown = 0
        Disk = 1
        Print = 2
        Any = 8
    End Enum

    ''' <summary>
    ''' Info level for GetFileAttributesEx; Standard (0) is the level whose output is
    ''' FileAttributeData.
    ''' </summary>
    Public Enum FileInfoLevel As Integer
        Standard = 0
    End Enum

#End Region

#Region "Structures"

    ''' <summary>
    ''' Field order and widths follow the native structure and the strings marshal as pointers;
    ''' WNetAddConnection2 reads Type, LocalName, RemoteName and Provider.
    ''' </summary>
    Public Structure NetResource
        Public Scope As ResourceScope               'resource scope (connected, global, etc.)
        Public [Type] As ResourceType               'type of resource (any, disk, print)
        Public DisplayType As ResourceDisplayType   'user display preference (tree, domain, server)
        Public Usage As ResourceUsage               'resource usage (connectable, container)
        Public LocalName As String                  'pointer to a local name
        Public RemoteName As String                 'pointer to a remote name
        Public Comment As String                    'pointer to a comment
        Public Provider As String                   'pointer to a provider name
    End Structure

    ''' <summary>
    ''' Month runs 1 to 12 and DayOfWeek 0 is Sunday; the fields map directly onto New
    ''' DateTime(Year, Month, Day, Hour, Minute, Second, Milliseconds).
    ''' </summary>
    Public Structure SystemTimeStruct
        Public Year As Short
        Public Month As Short
        Public DayOfWeek As Short
        Public Day As Short
        Public Hour As Short
        Public Minute As Short
        Public Second As Short
        Public Milliseconds As Short
    End Structure

    ''' <summary>
    ''' ProcessorArchitecture and Reserved overlay the native union's 32-bit field, and the
    ''' pointer-sized fields are IntPtr so the layout follows process bitness.
    ''' </summary>
    Public Structure SystemInfo
        Public ProcessorArchitecture As UShort
        Public Reserved As UShort
        Public PageSize As UInteger
        Public MinAddress As IntPtr
        Public MaxAddress As IntPtr
        Public ActiveProcessorMask As IntPtr
        Public NumberOfProcessors As UInteger
        Public ProcessorType As UInteger
        Public AllocationGranularity As UInteger
        Public ProcessorLevel As UShort
        Public ProcessorRevision As UShort
    End Structure

    ''' <summary>
    ''' Function selects the shell operation; Flags is 16 bits wide like the native field.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Unicode)>
    Public Structure ShellFileOperation
        Public Owner As IntPtr                      ' Handle to the window used to display the progress
        Public [Function] As Integer                ' Specifies the operation to be performed.
        <MarshalAs(UnmanagedType.LPWStr)> Public SourcePath As String   ' Pointer to one or more source file names.
        <MarshalAs(UnmanagedType.LPWStr)> Public TargetPath As String   ' Pointer to one or more destination file names.
        Public Flags As Short                       ' Flags that control the file operation.
        Public AnyAborted As Integer                ' TRUE if the user aborted the operation before it was completed, and FALSE otherwise.
        Public NameMappings As IntPtr               ' handle to a name mapping object that contains the old and new names of the renamed files
        <MarshalAs(UnmanagedType.LPWStr)> Public ProgressTitle As String   ' Only used if FOF_SIMPLEPROGRESS
    End Structure

    '  File find data structure
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Structure FindData
        Public FileAttributes As Integer
        Public CreationTime As ComTypes.FILETIME
        Public LastAccessTime As ComTypes.FILETIME
        Public LastWriteTime As ComTypes.FILETIME
        ''' <summary>
        ''' The file size is split into SizeHigh (upper 32 bits) and SizeLow; recombine them with
        ''' FourGigabytes.
        ''' </summary>
        Public SizeHigh As UInteger
        Public SizeLow As UInteger
        Public Reserved0 As Integer
        Public Reserved1 As Integer
        ''' <summary>
        ''' FileName holds up to 260 characters including the terminator, and AlternateFileName the
        ''' short 8.3 name.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public FileName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=14)> Public AlternateFileName As String
    End Structure

    ''' <summary>
    ''' Same leading fields as FindData without the names; GetFileAttributesEx fills it at
    ''' FileInfoLevel.Standard.
    ''' </summary>
    Public Structure FileAttributeData
        Public FileAttributes As Integer
        Public CreationTime As ComTypes.FILETIME
        Public LastAccessTime As ComTypes.FILETIME
        Public LastWriteTime As ComTypes.FILETIME
        Public SizeHigh As UInteger
        Public SizeLow As UInteger
    End Structure

    ''' <summary>
    ''' With no StructLayout attribute a structure defaults to sequential layout and ANSI strings,
    ''' so ExeFile is 260 single-byte characters as the ANSI Process32First expects.
    ''' </summary>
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
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public ExeFile As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure ShellFileInfo
        Public Icon As IntPtr
        Public IconIndex As Integer
        Public Attributes As Integer
        ''' <summary>
        ''' TypeName holds up to 80 characters, DisplayName up to 260.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public DisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public TypeName As String
    End Structure

    ''' <summary>
    ''' Flattens the native structure for exactly one privilege: PrivilegeCount must be 1, Luid
    ''' comes from LookupPrivilegeValue, and Attributes is 2 to enable it; Pack:=1 keeps it at 4 + 8
    ''' + 4 = 16 bytes with no padding after PrivilegeCount.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Public Structure TokenPrivileges
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

#End Region

End Class

#End Region
