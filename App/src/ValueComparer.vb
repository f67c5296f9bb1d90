Friend Class ValueComparer

    ''' <summary>
    ''' サービス既に実行中 (Win32 ERROR_SERVICE_ALREADY_RUNNING)
    ''' </summary>
    Private Const ErrorServiceAlreadyRunning As Integer = 1056

    ''' <summary>
    ''' 起動前チェック: このプロセスでサービスが起動済または起動中なら False
    ''' </summary>
    Friend Shared Function CanStartService() As Boolean
        If GlobalState.IsStarting() Then
            GlobalState.SetLastError(ErrorServiceAlreadyRunning)
            Return False
        End If
        Return True
    End Function

    Friend Shared Function ArraysEqual(ByVal a As Integer(), ByVal b As Integer()) As Boolean
        If a.Length <> b.Length Then
            Return False
        End If
        For i As Integer = 0 To a.Length - 1
            If a(i) <> b(i) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 値の位置、なければ -1
    ''' </summary>
    Friend Shared Function IndexOf(ByVal value As Integer, ByVal values As Integer()) As Integer
        Return Array.IndexOf(values, value)
    End Function

    Friend Shared Function Contains(ByVal value As Integer, ByVal values As Integer()) As Boolean
        Return IndexOf(value, values) >= 0
    End Function

    ''' <summary>
    ''' セルの値が等しいか (Nothing 同士は等しい、配列は要素ごとに比べる)
    ''' </summary>
    Friend Shared Function ValuesEqual(ByVal x As Object, ByVal y As Object) As Boolean
        If x Is Nothing OrElse y Is Nothing Then
            Return x Is y
        End If
        If TypeOf x Is Array AndAlso TypeOf y Is Array Then
            Return CType(x, System.Collections.IStructuralEquatable).Equals(y, System.Collections.StructuralComparisons.StructuralEqualityComparer)
        End If
        Return x.Equals(y)
    End Function

End Class
