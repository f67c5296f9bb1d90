Imports System.ServiceProcess

Friend Class ServiceHost
    Inherits ServiceBase

    ''' <summary>
    ''' 初期化失敗 フラグ
    ''' </summary>
    Private _failedInit As Boolean

    ''' <summary>
    ''' 処理 の開始
    ''' </summary>
    ''' <param name="args"></param>
    Protected Overrides Sub OnStart(ByVal args As String())
        ' デフォルト値で初期化
        _failedInit = False

        ' スーパークラスの呼び出し
        MyBase.OnStart(args)

        GameData.SetFlags(New FlagRecord())
        GameData.SetDifficulty(GameData.Difficulty.Value7)
        GameData.SetVisibility(GameData.Visibility.Value3)
        EmptyCacheMarker.PrepareStart()

        If Not ValueComparer.CanStartService() Then
            _failedInit = True
            ' 終了コード設定
            Me.ExitCode = GlobalState.GetLastError()

            ' サービス の停止
            Me.Stop()
            Return
        End If

        GameData.GetSessionManager().Start()

        If ServiceHelper.StartService(args) = GameData.IoResult.CodeMinus2 Then
            _failedInit = True
            ' 終了コード設定
            Me.ExitCode = GlobalState.GetLastError()

            ' サービス の停止
            Me.Stop()
        End If

    End Sub

    Protected Overrides Sub OnStop()

        If Not _failedInit Then
            ServiceHelper.StopService()
        End If

        GameData.GetSessionManager().Stop()

        ' スーパークラスの呼び出し
        MyBase.OnStop()
    End Sub

    Protected Overrides Sub OnShutdown()

        If Not _failedInit Then
            ServiceHelper.StopService()
        End If

        GameData.GetSessionManager().Stop()

        ' スーパークラスの呼び出し
        MyBase.OnShutdown()
    End Sub

End Class
