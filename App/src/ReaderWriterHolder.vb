' Declares a ReaderWriterLock, a LockCookie and a reentrant-upgrade flag as private state.
Imports System.Threading

Friend Class ReaderWriterHolder

#Region "Declarations"

    Private _reentrantUpgrade As Boolean
    Private _lockCookie As LockCookie
    Private _myLock As New ReaderWriterLock

#End Region

End Class
