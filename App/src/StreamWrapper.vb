Partial Friend Class StreamWrapper
    Implements IStreamWrapper

#Region "フィールド"

    Private _IsOpen As Boolean
    Private _Stream As System.IO.Stream
    ''' <summary>
    ''' CanWrite に False が設定されたか
    ''' </summary>
    Private _ReadOnly As Boolean
    ''' <summary>
    ''' 書き込みごとにフラッシュするか (Configure: バッファなしまたはライトスルー)
    ''' </summary>
    Private _FlushEachWrite As Boolean
#End Region

    ''' <summary>
    ''' 新しいインスタンスを初期化します。
    ''' </summary>
    Public Sub New(ByVal stream As System.IO.Stream)

        _Stream = stream
        _IsOpen = True
    End Sub

#Region "プロパティ"

    Public Overridable Property CanWrite() As Boolean Implements IStreamWrapper.CanWrite
        Get
            Return Not _ReadOnly AndAlso BaseStream.CanWrite
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = Not value
        End Set
    End Property

    Public ReadOnly Property Position() As Long Implements IStreamWrapper.Position
        Get
            Return BaseStream.Position
        End Get
    End Property

    Public ReadOnly Property Length() As Long Implements IStreamWrapper.Length
        Get
            Return BaseStream.Length
        End Get
    End Property

    ''' <summary>
    ''' 読み書きするストリーム (派生クラスは自分のストリームを返す)
    ''' </summary>
    Public Overridable ReadOnly Property BaseStream() As System.IO.Stream Implements IStreamWrapper.BaseStream
        Get
            Return _Stream
        End Get
    End Property
#End Region

#Region "メソッド"

    ''' <summary>
    ''' 例外を結果コードにします: ファイルまたはフォルダがなければ CodeMinus2、その他の入出力エラーは
    ''' CodeMinus3、閉じたストリームや許されない操作は CodeMinus1。
    ''' </summary>
    Friend Shared Function ToResult(ByVal ex As Exception) As OperationResult
        If TypeOf ex Is System.IO.FileNotFoundException OrElse TypeOf ex Is System.IO.DirectoryNotFoundException Then
            Return GameData.IoResult.CodeMinus2
        ElseIf TypeOf ex Is System.IO.IOException Then
            Return GameData.IoResult.CodeMinus3
        End If
        Return GameData.IoResult.CodeMinus1
    End Function

    Public Function Seek(ByVal offset As Long, ByVal origin As System.IO.SeekOrigin) As OperationResult Implements IStreamWrapper.Seek
        Try
            BaseStream.Seek(offset, origin)
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' count バイトを読みます。その前にストリームの終わりに達したら Code1。
    ''' </summary>
    Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As OperationResult Implements IStreamWrapper.Read
        Try
            Dim done As Integer = 0
            Do While done < count
                Dim n As Integer = BaseStream.Read(buffer, offset + done, count - done)
                If n = 0 Then
                    Return GameData.IoResult.Code1
                End If
                done += n
            Loop
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    Public Function Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer, ByVal flush As Boolean) As OperationResult Implements IStreamWrapper.Write
        If Not CanWrite Then
            Return GameData.IoResult.CodeMinus1
        End If
        Try
            BaseStream.Write(buffer, offset, count)
            If flush OrElse _FlushEachWrite Then
                BaseStream.Flush()
            End If
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    ''' <summary>
    ''' source の現在位置から count バイト (終わりに達したらそこまで) を書き込みます。
    ''' </summary>
    Public Function Write(ByVal source As IStreamWrapper, ByVal count As Integer) As OperationResult Implements IStreamWrapper.Write
        Dim buffer(count - 1) As Byte
        Dim start As Long = source.Position
        Dim result As OperationResult = source.Read(buffer, 0, count)
        If result < GameData.IoResult.Code0 Then
            Return result
        End If
        Return Write(buffer, 0, CInt(source.Position - start), False)
    End Function

    ''' <summary>
    ''' ファイルならその全体をロック (locked = False で解除) します。ファイルでなければ何もしません。
    ''' </summary>
    Public Function Lock(ByVal locked As Boolean) As OperationResult Implements IStreamWrapper.Lock
        Dim file As System.IO.FileStream = TryCast(BaseStream, System.IO.FileStream)
        Try
            If file Is Nothing Then
            ElseIf locked Then
                file.Lock(0, Long.MaxValue)
            Else
                file.Unlock(0, Long.MaxValue)
            End If
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function

    Public Sub Configure(ByVal buffered As Boolean, ByVal writeThrough As Boolean) Implements IStreamWrapper.Configure
        _FlushEachWrite = Not buffered OrElse writeThrough
    End Sub

    Public Overridable Sub Close() Implements IStreamWrapper.Close
        If _IsOpen AndAlso BaseStream IsNot Nothing Then
            BaseStream.Close()
        End If
        _IsOpen = False
    End Sub

    Public Function Truncate(ByVal length As Long) As OperationResult Implements IStreamWrapper.Truncate
        Try
            BaseStream.SetLength(length)
        Catch ex As Exception
            Return ToResult(ex)
        End Try
        Return GameData.IoResult.Code0
    End Function
#End Region

End Class
