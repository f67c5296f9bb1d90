Friend Class SortedKeyList(Of TKey)
    '--------------------------------------------------------------------------------
    ' 内容　：要素の各種操作（要素の取得、追加、挿入、削除、検索、ソート等）を行う関数
    ' 関数名：None
    ' 備考　：None
    '--------------------------------------------------------------------------------

#Region "フィールド"

    ' 要素を追加時にソートするかどうかのフラグ
    Private _Sort As Boolean

    ' 各要素を保持するリスト
    Private _List As List(Of TKey)

    ' キーの値を比較するためインターフェース
    Private _Comparer As System.Collections.Generic.IComparer(Of TKey)

#End Region

#Region "インデックスアクセサ"

    ''' <summary>
    ''' 指定した索引番号に存在するキーを取得します。
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As TKey
        Get
            ' 指定した索引番号のキーを返す
            Return _List(index)
        End Get
    End Property

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 要素数を取得します。
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            ' このリストの要素数を返す
            Return _List.Count()
        End Get
    End Property

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' 新しい<see cref="SortedKeyList(Of TKey)"/>クラスの新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="Sort">要素を追加時にソートするかどうかを指定する値</param>
    Public Sub New(ByVal Sort As Boolean)

        ' 変数の初期化
        _List = New List(Of TKey)

        ' ソートするかどうかのフラグを設定
        _Sort = Sort

        ' ソート用のインスタンスを生成して設定
        _Comparer = DirectCast(New IntOrStringComparer(), System.Collections.Generic.IComparer(Of TKey))

    End Sub

    ''' <summary>
    ''' 新しい<see cref="SortedKeyList(Of TKey)"/>クラスの新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="Comparer">要素を比較するために使うインターフェース オブジェクト</param>
    ''' <param name="Sort">要素を追加時にソートするかどうかを指定する値</param>
    Public Sub New(ByVal Comparer As System.Collections.Generic.IComparer(Of TKey), ByVal Sort As Boolean)

        ' 変数の初期化
        _List = New List(Of TKey)

        ' フラグを設定
        _Sort = Sort

        ' インターフェースが設定されているか
        If Comparer Is Nothing Then

            ' ソート用のインスタンスを生成して設定
            _Comparer = DirectCast(New IntOrStringComparer(), System.Collections.Generic.IComparer(Of TKey))

        Else

            ' 設定されているインターフェース オブジェクトを設定
            _Comparer = Comparer

        End If

    End Sub

#End Region

#Region "メソッド"

#Region "検索"

    ''' <summary>
    ''' 指定した要素を挿入する索引番号を返します。すでに存在する場合は負の数を返します。
    ''' </summary>
    Public Function FindInsertIndex(ByVal Key As TKey) As Integer

        ' バイナリサーチを行う
        Dim Index As Integer = _List.BinarySearch(Key, _Comparer)

        ' 見つかったかどうか
        If 0 <= Index Then

            ' 負の数にして返す
            Return -Index - 1

        Else

            ' ビット反転して挿入位置を返す
            Return Index Xor -1

        End If

    End Function

#End Region

#Region "追加"

    ''' <summary>
    ''' 指定した要素をリストの適切な位置に追加するか（ソートが有効の場合）、
    ''' 指定した要素を最後尾に追加します（ソートが無効の場合）。
    ''' </summary>
    ''' <param name="Key">追加する要素</param>
    ''' <remarks>
    ''' ソートが無効の場合は 0 を返し、すでに存在する場合は -1 を返します。
    ''' </remarks>
    Public Function AddKey(ByVal Key As TKey) As Integer

        ' ソートしないかどうか
        If Not _Sort Then

            ' ソートしない場合は最後尾に追加
            _List.Add(Key)

            ' 0を返す
            Return 0

        End If

        ' 追加する場所を検索する
        Dim Index As Integer = FindInsertIndex(Key)

        ' 負の数かどうか
        If Index < 0 Then

            ' すでに存在するため -1 を返す
            Return -1

        End If

        ' 対象位置に挿入する
        _List.Insert(Index, Key)

        ' 位置を返す
        Return Index

    End Function

#End Region

#Region "挿入"

    ''' <summary>
    ''' 要素をリストの指定した索引のところに挿入します。
    ''' </summary>
    ''' <param name="index">要素が挿入される場所の索引番号</param>
    ''' <param name="Key">キー</param>
    Public Sub InsertKey(ByVal index As Integer, ByVal Key As TKey)

        ' 指定された索引番号に挿入
        _List.Insert(index, Key)

    End Sub

#End Region

#Region "削除"

    ''' <summary>
    ''' 指定した索引番号の要素を削除します。
    ''' </summary>
    ''' <param name="index">削除する要素の索引番号</param>
    Public Sub RemoveAt(ByVal index As Integer)

        ' 指定されたオブジェクトを削除する
        _List.RemoveAt(index)

    End Sub

    ''' <summary>
    ''' 指定した索引番号から指定した数の要素を削除します。
    ''' </summary>
    ''' <param name="index">削除を開始する索引番号</param>
    ''' <param name="count">削除する要素の数</param>
    Public Sub RemoveRange(ByVal index As Integer, ByVal count As Integer)

        ' 指定された範囲を削除する
        _List.RemoveRange(index, count)

    End Sub

    ''' <summary>
    ''' 指定されたキーに一致する要素を一つ削除します。
    ''' </summary>
    ''' <param name="Key">削除する要素</param>
    Public Sub RemoveKey(ByVal Key As TKey)

        ' キーに一致する位置を取得して削除する
        _List.RemoveAt(_List.BinarySearch(Key, _Comparer))

    End Sub

#End Region

#Region "並び替え"

    ''' <summary>
    ''' リスト全体を並べ替えます。
    ''' </summary>
    Public Sub SortKeys()

        ' ソートする
        _List.Sort(_Comparer)

    End Sub

#End Region

#Region "消去"

    ''' <summary>
    ''' リストからすべての要素を消去します。
    ''' </summary>
    Public Sub Clear()

        ' リストをクリアする
        _List.Clear()

        ' 余剰メモリを開放する
        _List.TrimExcess()

    End Sub

#End Region

#End Region

End Class
