Imports System.Threading

Partial Friend Class SessionCache
    Implements IResettable

#Region "Declarations"

    Private _reentrantUpgrade As Boolean
    Private _currentItem As GameData.AccountStatus
    Private _lockCookie As LockCookie
    Private _myLock As New ReaderWriterLock
    ''' <summary>
    ''' The map does not own its values, so resetting it never disposes account entries.
    ''' </summary>
    Private _myDictionary As New ArrayMap(Of Integer, GameData.AccountStatus)(False)

#End Region

End Class
