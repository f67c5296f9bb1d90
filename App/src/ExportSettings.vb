''' <summary>
''' Groups export table metadata: a decoded table name, column indexes and a schema field, with an
''' enum of eleven formats and an eleven-field record structure.
''' </summary>
Friend Class ExportSettings
    Inherits TableBase

    ''' <summary>
    ''' Equals the member count of ExportFormat, 0 through 10, and the field count of ExportRecord.
    ''' </summary>
    Public Shared ReadOnly BufferLength As Integer = 11
    Private Shared ReadOnly tableName As String = StringResources.DecodeText089()
    ''' <summary>
    ''' Shared but not ReadOnly, so any code can replace this array or change its elements.
    ''' </summary>
    Public Shared ColumnIndexes As Integer() = {0, 1}
    Private Shared schema As TableSchema

    Public Enum ExportFormat As Integer
        Csv = 0
        Tsv = 1
        Xml = 2
        Json = 3
        Pdf = 4
        Html = 5
        Excel = 6
        Text = 7
        Binary = 8
        Yaml = 9
        Sql = 10
    End Enum

    ''' <summary>
    ''' Kind, Visible and Locked are Byte fields; the other eight are Short.
    ''' </summary>
    Public Structure ExportRecord
        Public Column As Short
        Public Row As Short
        Public Offset As Short
        Public Length As Short
        Public Scale As Short
        Public Kind As Byte
        Public Indent As Short
        Public Align As Short
        Public Margin As Short
        Public Visible As Byte
        Public Locked As Byte
    End Structure

End Class
