Friend Class SortedEntryList(Of TKey, TValue)
    Implements IResettable

#Region "フィールド"

    ' 要素を自動破棄するかどうかのフラグ
    Private _AutoDispose As Boolean

    ' 要素を追加時にソートするかどうかのフラグ
    Private _Sort As Boolean

    ' 各要素を保持するリスト
    Private _List As List(Of GameData.KeyValueEntry(Of TKey, TValue))

    ' キーの値を比較するためインターフェース
    Private _Comparer As System.Collections.Generic.IComparer(Of GameData.KeyValueEntry(Of TKey, TValue))

#End Region

#Region "インデックスアクセサ"

    ''' <summary>
    ''' 指定した索引番号に存在する値を取得します。
    ''' </summary>
    ''' <param name="index">値を取得する対象となるオブジェクトの索引番号</param>
    Default Public ReadOnly Property Item(ByVal index As Integer) As TValue
        Get
            ' 指定された位置のオブジェクトを返す
            Return _List.Item(index).Value
        End Get
    End Property

    ''' <summary>
    ''' 指定した索引番号に存在するキーを取得します。
    ''' </summary>
    Public ReadOnly Property Key(ByVal index As Integer) As TKey
        Get
            ' 指定された位置のオブジェクトを返す
            Return _List.Item(index).Key
        End Get
    End Property

    ''' <summary>
    ''' 指定した索引番号に存在する要素を取得または設定します。
    ''' </summary>
    Public Property Pair(ByVal index As Integer) As GameData.KeyValueEntry(Of TKey, TValue)
        Get
            ' 指定された位置のオブジェクトを返す
            Return _List.Item(index)
        End Get
        Set(ByVal value As GameData.KeyValueEntry(Of TKey, TValue))
            ' 指定された位置に設定する
            _List.Item(index) = value
        End Set
    End Property

    ''' <summary>
    ''' 指定したキーに一致する要素の値を取得または設定します。
    ''' </summary>
    Default Public Property Item(ByVal Key As TKey) As TValue
        Get
            ' 検索用の要素を生成
            Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
            Pair.Key = Key
            Dim Index As Integer = _List.BinarySearch(Pair, _Comparer)

            ' 見つかったかどうか
            If 0 <= Index Then

                ' 値を返す
                Return _List.Item(Index).Value

            End If

            ' 見つからない場合は既定値を返す
            Return Nothing
        End Get
        Set(ByVal value As TValue)
            ' 設定する要素を生成
            Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
            Pair.Key = Key
            Pair.Value = value

            ' キーに一致する位置に設定する
            _List.Item(_List.BinarySearch(Pair, _Comparer)) = Pair
        End Set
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
    ''' 新しい<see cref="SortedEntryList(Of TKey, TValue)"/>クラスの新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="AutoDispose">消去時に要素を破棄するかどうかを指定する値</param>
    Public Sub New(ByVal AutoDispose As Boolean)

        ' 変数の初期化
        _List = New List(Of GameData.KeyValueEntry(Of TKey, TValue))

        ' フラグの設定
        _AutoDispose = AutoDispose

        ' インスタンスを生成して設定
        _Comparer = DirectCast(New SortKeyComparer(Of TValue), System.Collections.Generic.IComparer(Of GameData.KeyValueEntry(Of TKey, TValue)))

    End Sub

    ''' <summary>
    ''' 新しい<see cref="SortedEntryList(Of TKey, TValue)"/>クラスの新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="Comparer">要素を比較するために使うインターフェース オブジェクト</param>
    ''' <param name="Sort">要素を追加時にソートするかどうかを指定する値</param>
    ''' <param name="AutoDispose">消去時に要素を破棄するかどうかを指定する値</param>
    Public Sub New(ByVal Comparer As System.Collections.Generic.IComparer(Of GameData.KeyValueEntry(Of TKey, TValue)), ByVal Sort As Boolean, ByVal AutoDispose As Boolean)

        ' 変数の初期化
        _List = New List(Of GameData.KeyValueEntry(Of TKey, TValue))

        ' フラグの設定
        _Sort = Sort
        _AutoDispose = AutoDispose

        ' インターフェースが設定されているか
        If Comparer Is Nothing Then

            ' インスタンスを生成して設定
            _Comparer = DirectCast(New SortKeyComparer(Of TValue), System.Collections.Generic.IComparer(Of GameData.KeyValueEntry(Of TKey, TValue)))

        Else

            ' 設定されているインターフェースを設定
            _Comparer = Comparer

        End If

    End Sub

#End Region

#Region "メソッド"

#Region "検索"

    ''' <summary>
    ''' 指定したキーを挿入する索引番号を返します。すでに存在する場合は負の数を返します。
    ''' </summary>
    Public Function FindInsertIndex(ByVal Key As TKey) As Integer

        ' リストを検索
        Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
        Pair.Key = Key
        Dim Index As Integer = _List.BinarySearch(Pair, _Comparer)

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
    ''' 指定したキーとそれに関連付けられた値を、リストの適切な位置に追加します。
    ''' </summary>
    ''' <param name="Key">追加する要素のキー</param>
    ''' <param name="Value">追加する要素の値</param>
    ''' <remarks>
    ''' ソートが無効の場合は最後尾に追加して 0 を返し、すでに存在する場合は -1 を返します。
    ''' </remarks>
    Public Function AddEntry(ByVal Key As TKey, ByVal Value As TValue) As Integer

        ' 追加する要素を生成
        Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
        Pair.Key = Key
        Pair.Value = Value

        ' ソートしないかどうか
        If Not _Sort Then

            ' ソートしない場合は最後尾に追加
            _List.Add(Pair)

            ' 0固定で返す
            Return 0

        End If

        ' 追加する位置を検索する
        Dim Index As Integer = _List.BinarySearch(Pair, _Comparer)

        ' 見つかったかどうか
        If 0 <= Index Then

            ' すでに存在するため -1 を返す
            Return -1

        End If

        ' ビット反転する
        Index = Index Xor -1

        ' 要素を追加
        _List.Insert(Index, Pair)

        ' インデックスを返す
        Return Index

    End Function

#End Region

#Region "挿入"

    ''' <summary>
    ''' 要素をリストの指定した索引のところに挿入します。
    ''' </summary>
    ''' <param name="index">要素が挿入される場所の索引番号</param>
    ''' <param name="Key">キー</param>
    ''' <param name="Value">挿入する値</param>
    Public Sub InsertEntry(ByVal index As Integer, ByVal Key As TKey, ByVal Value As TValue)

        ' 要素を生成
        Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
        Pair.Key = Key
        Pair.Value = Value

        ' 要素を挿入
        _List.Insert(index, Pair)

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
    ''' 指定されたキーに一致する要素を一つ削除します。
    ''' </summary>
    ''' <param name="Key">削除する要素</param>
    Public Sub RemoveKey(ByVal Key As TKey)

        ' 検索用の要素を生成
        Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = Nothing
        Pair.Key = Key

        ' キーに一致する位置を取得して削除する
        _List.RemoveAt(_List.BinarySearch(Pair, _Comparer))

    End Sub

    ''' <summary>
    ''' 指定されたデータを持つ要素をすべて削除します。
    ''' </summary>
    ''' <param name="Value">削除する値</param>
    Public Sub RemoveByValue(ByVal Value As TValue)

        ' 各要素を検索
        Dim i As Integer
        Do While i < _List.Count

            ' 指定されたデータを持つ要素かどうか
            Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = _List.Item(i)
            If Pair.Value.Equals(Value) Then

                ' 削除する
                _List.RemoveAt(i)

            Else

                ' 次の要素へ
                i += 1

            End If

        Loop

    End Sub

#End Region

#Region "並び替え"

    ''' <summary>
    ''' リスト全体を並べ替えます。
    ''' </summary>
    Public Sub SortEntries()

        ' ソートする
        _List.Sort(_Comparer)

    End Sub

#End Region

#Region "消去"

    ''' <summary>
    ''' リストからすべての要素を消去します。
    ''' </summary>
    Public Sub Reset() Implements IResettable.Reset

        ' 自動破棄する場合
        If _AutoDispose Then

            ' 各要素を閉じる
            For i As Integer = 0 To _List.Count - 1

                ' 要素を取得
                Dim Pair As GameData.KeyValueEntry(Of TKey, TValue) = _List.Item(i)

                ' オブジェクトかどうか
                If Not Pair.Value Is Nothing Then

                    ' オブジェクトをクローズする
                    DirectCast(Pair.Value, IDisposable).Dispose()

                End If

            Next

        End If

        ' リストをクリアする
        _List.Clear()

        ' 余剰メモリを開放する
        _List.TrimExcess()

    End Sub

#End Region

#End Region

End Class
