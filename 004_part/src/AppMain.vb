Imports System.ServiceProcess

''' <summary>
''' アプリケーションの開始
''' </summary>
Friend Module AppMain

    ''' <summary>
    ''' サービス の実行 (mono-service から起動する)
    ''' </summary>
    Sub Main(ByVal args As String())
        ServiceBase.Run(New ServiceHost())
    End Sub

End Module
