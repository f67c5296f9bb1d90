Friend Class ValueComparer

    ''' <summary>
    ''' サービス既に実行中 (Win32 ERROR_SERVICE_ALREADY_RUNNING)
    ''' </summary>
    Private Const ErrorServiceAlreadyRunning As Integer = 1056

    ''' <summary>
    ''' 起動前チェック: このプロセスでサービスが起動済または起動中なら False
    ''' </summary>
    Friend Shared Function ij() As Boolean
        If GlobalState.IsStarting() Then
            GlobalState.SetLastError(ErrorServiceAlreadyRunning)
            Return False
        End If
        Return True
    End Function

End Class
