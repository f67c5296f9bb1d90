' Holds one query parameter's data type, size, precision, scale, direction, item id and value, and
' produces copies of it through ICloneable.
Imports RENVEDOR.Common.RENVEDORDefine

Partial Friend Class QueryParameter
    Implements ICloneable

    Private _dataType As DataTypes
    Private _size As Integer
    Private _precision As Byte
    Private _value As Object
    Private _itemId As ItemIds
    Private _scale As Short
    Private _direction As ParameterDirection

    Public Sub New()
    End Sub

    Public Property Value() As Object
        Get
            Return _value
        End Get
        Set(ByVal value As Object)
            _value = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' A Nothing or non-cloneable value is shared by the shallow MemberwiseClone copy, while a
        ' cloneable value is replaced in the copy by its own Clone result.
        If _value Is Nothing OrElse Not TypeOf _value Is ICloneable Then
            Return MemberwiseClone()
        End If
        Dim copy As QueryParameter = DirectCast(MemberwiseClone(), QueryParameter)
        copy.Value = DirectCast(_value, ICloneable).Clone()
        Return copy
    End Function

End Class
