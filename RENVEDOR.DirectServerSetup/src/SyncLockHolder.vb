Imports System.Runtime.CompilerServices
Imports System.ServiceProcess
Imports System.Management

''' <summary>
''' The lock object is created per instance, and the count and flag start at 0 and False.
''' </summary>
Friend Class SyncLockHolder
    Private _lockCount As Integer
    Private _isLocked As Boolean
    Private _syncRoot As Object = (New Object)

    Public Sub New()

    End Sub

End Class
