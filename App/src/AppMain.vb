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

    ''' <summary>
    ''' 処理の実行を受け付けるコントローラ (ひとつだけ)
    ''' </summary>
    Private ReadOnly _controller As New ProcessController()

    ''' <summary>
    ''' メッセージの種別を通知したときに発生する
    ''' </summary>
    Friend Event MessageNotified(ByVal kind As MessageKind)

    Function GetController() As ProcessController
        Return _controller
    End Function

    ''' <summary>
    ''' メッセージの種別をシステム音で知らせる (音が出せなくてもエラーにしない)
    ''' </summary>
    Sub NotifyMessage(ByVal kind As MessageKind)
        Try
            Select Case kind
                Case MessageKind.Question
                    NativeMethods.MessageBeep(&H20)
                Case MessageKind.Warning
                    NativeMethods.MessageBeep(&H30)
                Case MessageKind.Critical
                    NativeMethods.MessageBeep(&H10)
                Case Else
                    NativeMethods.MessageBeep(&H40)
            End Select
        Catch ex As Exception
        End Try
        RaiseEvent MessageNotified(kind)
    End Sub

End Module

''' <summary>
''' 処理の要求を受け付ける。要求された処理を記録する。
''' </summary>
Friend Class ProcessController

    Private _requestCount As Integer

    Friend Sub ExecuteProcess(ByVal kind As ProcessKind, ByVal argument As Object)
        System.Threading.Interlocked.Increment(_requestCount)
    End Sub

    Friend ReadOnly Property RequestCount() As Integer
        Get
            Return _requestCount
        End Get
    End Property

End Class
