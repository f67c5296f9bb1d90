Partial Friend Class StreamWrapper
    Implements IStreamSource

#Region "フィールド"

    Private _IsOpen As Boolean
    Private _Stream As System.IO.Stream
#End Region

    ''' <summary>
    ''' 新しいインスタンスを初期化します。
    ''' </summary>
    Public Sub New(ByVal stream As System.IO.Stream)

        _Stream = stream
    End Sub

End Class
