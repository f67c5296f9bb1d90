''' <summary>
''' Every member except Submit returns an OperationResult, so callers must check that result for the
''' outcome.
''' </summary>
Friend Interface IRequestHandler
    Sub Submit(ByVal command As String)
    Function Begin(ByVal force As Boolean) As OperationResult
    ''' <summary>
    ''' QueryWithFilters adds a String array of filters and a waitForResult flag to the tableName,
    ''' parameters, ascending, distinct and options arguments shared by the other queries.
    ''' </summary>
    Function QueryWithFilters(ByVal tableName As String, ByVal parameters As ParameterList, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions, ByVal filters As String(), ByVal keepOpen As Boolean, ByVal waitForResult As Boolean) As OperationResult
    ''' <summary>
    ''' QueryByIndexes passes an IRecordReader with an Integer array of indexes, and like
    ''' QueryWithFilters puts options before keepOpen.
    ''' </summary>
    Function QueryByIndexes(ByVal tableName As String, ByVal parameters As ParameterList, ByVal reader As IRecordReader, ByVal indexes As Integer(), ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions, ByVal keepOpen As Boolean) As OperationResult
    ''' <summary>
    ''' QueryByRanges takes an IRecordSet rather than an IRecordReader, with starts and ends arrays,
    ''' and has no keepOpen flag.
    ''' </summary>
    Function QueryByRanges(ByVal tableName As String, ByVal parameters As ParameterList, ByVal recordSet As IRecordSet, ByVal starts As Integer(), ByVal ends As Integer(), ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions) As OperationResult
    ''' <summary>
    ''' QueryBetween takes lower and upper ParameterList arguments in place of a single parameters
    ''' list.
    ''' </summary>
    Function QueryBetween(ByVal tableName As String, ByVal lower As ParameterList, ByVal upper As ParameterList, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions, ByVal keepOpen As Boolean) As OperationResult
    ''' <summary>
    ''' pageIndex is passed ByRef here and in the joined queries, so the implementation can change
    ''' the caller's variable.
    ''' </summary>
    Function QueryPaged(ByVal tableName As String, ByVal parameters As ParameterList, ByVal reader As IRecordReader, ByRef pageIndex As Integer, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions) As OperationResult
    Function QueryJoined(ByVal firstTable As String, ByVal firstParameters As ParameterList, ByVal secondTable As String, ByVal secondParameters As ParameterList, ByVal reader As IRecordReader, ByRef pageIndex As Integer, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions) As OperationResult
    ''' <summary>
    ''' The three-table QueryJoined puts keepOpen before options, while the two-table overload has
    ''' no keepOpen. Check the argument order when switching overloads.
    ''' </summary>
    Function QueryJoined(ByVal firstTable As String, ByVal firstParameters As ParameterList, ByVal secondTable As String, ByVal secondParameters As ParameterList, ByVal thirdTable As String, ByVal thirdParameters As ParameterList, ByVal reader As IRecordReader, ByRef pageIndex As Integer, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal keepOpen As Boolean, ByVal options As QueryOptions) As OperationResult
    ''' <summary>
    ''' QueryJoinedOrdered has the two-table shape of QueryJoined but adds keepOpen, placed before
    ''' options as in the three-table overload.
    ''' </summary>
    Function QueryJoinedOrdered(ByVal firstTable As String, ByVal firstParameters As ParameterList, ByVal secondTable As String, ByVal secondParameters As ParameterList, ByVal reader As IRecordReader, ByRef pageIndex As Integer, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal keepOpen As Boolean, ByVal options As QueryOptions) As OperationResult
    ''' <summary>
    ''' QueryCached receives a BufferList of IRecordReader instead of a single reader.
    ''' </summary>
    Function QueryCached(ByVal tableName As String, ByVal parameters As ParameterList, ByVal cache As BufferList(Of IRecordReader), ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal options As QueryOptions, ByVal keepOpen As Boolean) As OperationResult
    ''' <summary>
    ''' InvokeCallback takes an untyped System.Delegate plus a state object, so the delegate's
    ''' signature is not checked at compile time, and unlike the queries it takes no options.
    ''' </summary>
    Function InvokeCallback(ByVal tableName As String, ByVal parameters As ParameterList, ByVal reader As IRecordReader, ByVal callback As System.Delegate, ByVal state As Object, ByVal ascending As Boolean, ByVal distinct As Boolean, ByVal keepOpen As Boolean) As OperationResult
End Interface
