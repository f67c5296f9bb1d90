Friend Class EmptyCacheMarker

    ''' <summary>
    ''' 起動前の準備 (保持するものはない)
    ''' </summary>
    Friend Shared Sub PrepareStart()
    End Sub

End Class
