Friend Class StateBase

#Region "フィールド"

    Protected _isEnabled As Boolean

    Protected _retryCount As Integer

    Protected _config As GameData.ServiceConfig

    Protected _isDisposed As Boolean

#End Region

End Class
