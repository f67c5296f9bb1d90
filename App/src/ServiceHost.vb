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

        GameData.xk(New FlagRecord())
        GameData.xk(CType(7, GameData.Difficulty))
        GameData.xk(CType(3, GameData.Visibility))
        EmptyCacheMarker.ioz()

        If Not ValueComparer.CanStartService() Then
            _failedInit = True
            ' 終了コード設定
            Me.ExitCode = GlobalState.itf()

            ' サービス の停止
            Me.Stop()
            Return
        End If

        GameData.xk().__nd29f91b3b57e7bf42716c4ba()

        If ServiceHelper.izd(args) = CType(-2, GameData.IoResult) Then
            _failedInit = True
            ' 終了コード設定
            Me.ExitCode = GlobalState.itf()

            ' サービス の停止
            Me.Stop()
        End If

    End Sub

    Protected Overrides Sub OnStop()

        If Not _failedInit Then
            ServiceHelper.izd()
        End If

        GameData.xk().__ndbc1b4c900ffe48d575b5da5()

        ' スーパークラスの呼び出し
        MyBase.OnStop()
    End Sub

    Protected Overrides Sub OnShutdown()

        If Not _failedInit Then
            ServiceHelper.izd()
        End If

        GameData.xk().__ndbc1b4c900ffe48d575b5da5()

        ' スーパークラスの呼び出し
        MyBase.OnShutdown()
    End Sub

End Class
