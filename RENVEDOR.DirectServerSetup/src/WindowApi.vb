Imports System.Runtime.InteropServices

''' <summary>
''' Window placement and activation through user32. Where user32 is absent (Mono), GetPlacement
''' returns 0.
''' </summary>
Friend Class WindowApi

    Public Const ShowNormal As Integer = 1
    Public Const ShowMinimized As Integer = 2

    ''' <summary>
    ''' Laid out as the window placement record.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure WindowPlacement
        Public Length As Integer
        Public Flags As Integer
        Public ShowCommand As Integer
        Public MinPosition As System.Drawing.Point
        Public MaxPosition As System.Drawing.Point
        Public NormalPosition As PlacementRect
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure PlacementRect
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <DllImport("user32.dll")>
    Private Shared Function GetWindowPlacement(ByVal hWnd As IntPtr, ByRef info As WindowPlacement) As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal command As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Plays the system sound of a message type (MB_ICON* value).
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function MessageBeep(ByVal type As Integer) As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Nonzero when the placement was read.
    ''' </summary>
    Public Shared Function GetPlacement(ByVal hWnd As IntPtr, ByRef info As WindowPlacement) As Integer
        info.Length = Marshal.SizeOf(GetType(WindowPlacement))
        Try
            If GetWindowPlacement(hWnd, info) Then
                Return 1
            End If
        Catch ex As EntryPointNotFoundException
        Catch ex As DllNotFoundException
        End Try
        Return 0
    End Function

End Class
