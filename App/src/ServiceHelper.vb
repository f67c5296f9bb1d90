Imports System.IO

Friend Class ServiceHelper

    ''' <summary>
    ''' サービス処理 の開始
    ''' </summary>
    ''' <param name="args">args(0) はデータフォルダ (省略時は作業フォルダの DataFolderName)</param>
    ''' <returns>データフォルダがなければ CodeMinus2</returns>
    Friend Shared Function StartService(ByVal args As String()) As GameData.IoResult
        GlobalState.BeginStart()

        Dim folder As String
        If args IsNot Nothing AndAlso args.Length > 0 Then
            folder = args(0)
        Else
            folder = Path.Combine(Environment.CurrentDirectory, ServiceConstants.DataFolderName)
        End If

        If Not Directory.Exists(folder) Then
            GlobalState.SetLastError(NativeMethods.ErrorPathNotFound)
            GlobalState.EndStart(False)
            Return GameData.IoResult.CodeMinus2
        End If

        GlobalState.EndStart(True)
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' サービス処理 の終了
    ''' </summary>
    Friend Shared Sub StopService()
        GlobalState.EndService()
    End Sub

End Class
