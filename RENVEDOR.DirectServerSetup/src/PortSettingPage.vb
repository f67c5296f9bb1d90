''' <summary>
''' The saved lists of the port settings page, by list id. A list is saved in the setup settings
''' under "PortList" and its id: rows split by ";", columns of a row by ",".
''' </summary>
Friend Class PortSettingPage

    Public Function GetList(ByVal listId As Integer) As SavedList
        Return New SavedList(AppConfig.GetSetting("PortList" & listId))
    End Function

End Class

''' <summary>
''' A list that tells its row count.
''' </summary>
Friend Interface ICountedList
    ReadOnly Property Count() As Integer
End Interface

''' <summary>
''' The rows of a saved list; an empty text gives no rows.
''' </summary>
Friend Class SavedList
    Implements ICountedList

    Private _rows() As Row

    Public Class Row
        Private _columns() As String

        Public Sub New(ByVal text As String)
            _columns = text.Split(","c)
        End Sub

        ''' <summary>
        ''' The text of a column; String.Empty past the last one.
        ''' </summary>
        Public Function GetColumn(ByVal column As Integer) As String
            If column < _columns.Length Then
                Return _columns(column)
            End If
            Return String.Empty
        End Function
    End Class

    Public Sub New(ByVal text As String)
        Dim lines() As String = text.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        ReDim _rows(lines.Length - 1)
        For index As Integer = 0 To lines.Length - 1
            _rows(index) = New Row(lines(index))
        Next
    End Sub

    Public ReadOnly Property Count() As Integer Implements ICountedList.Count
        Get
            Return _rows.Length
        End Get
    End Property

    Public Function GetItem(ByVal index As Integer) As Row
        Return _rows(index)
    End Function

End Class

''' <summary>
''' Sorts texts in ascending order.
''' </summary>
Friend Class TextComparer
    Implements IComparer(Of String)

    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
        Return String.Compare(x, y, StringComparison.CurrentCulture)
    End Function

End Class
