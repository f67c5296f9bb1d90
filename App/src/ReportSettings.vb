''' <summary>
''' Describes a report table: a shared name from StringResources, a schema slot, a header length,
''' column widths, a column enumeration and a structure for one row.
''' </summary>
Friend Class ReportSettings
    Inherits TableBase

    ''' <summary>
    ''' 14 equals the number of ReportColumn members (Id = 0 through Balance = 13) and of ReportRow
    ''' fields.
    ''' </summary>
    Public Shared ReadOnly HeaderLength As Integer = 14
    ''' <summary>
    ''' A public, writable shared array with one element, 0; any code can replace or change it.
    ''' </summary>
    Public Shared ColumnWidths As Integer() = {0}
    Private Shared ReadOnly tableName As String = StringResources.DecodeText090()
    Private Shared schema As TableSchema

    Public Enum ReportColumn As Integer
        Id = 0
        Name = 1
        [Date] = 2
        Amount = 3
        Status = 4
        Code = 5
        Type = 6
        Owner = 7
        Region = 8
        Notes = 9
        Total = 10
        Tax = 11
        Discount = 12
        Balance = 13
    End Enum

    Public Structure ReportRow
        Public Id As Short
        Public Title As String
        Public Year As Short
        Public Month As Short
        Public Day As Short
        Public Kind As Byte
        Public Width As Short
        Public Height As Short
        Public Depth As Short
        Public Count As Integer
        Public Rank As Short
        Public Order As Short
        Public Group As Short
        Public Level As Short
    End Structure

End Class
