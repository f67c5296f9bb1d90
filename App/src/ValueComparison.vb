' Compares and formats field values for the sheet comparers and text lookups. CompareValues
' chooses a comparison by the field's declared data type, not by the runtime type, and always
' returns -1, 0 or 1. FormatText fills a text template with string arguments.
Imports RENVEDOR.Common.RENVEDORDefine

Friend Class ValueComparison

  ''' <summary>
  ''' -1, 0 or 1 by the field's data type. Nothing and DBNull sort first; strings compare ordinally,
  ''' so culture never affects the order.
  ''' </summary>
  Public Shared Function CompareValues(ByVal x As Object, ByVal y As Object, ByVal type As DataTypes) As Integer
    Dim result As Integer
    If x Is Nothing OrElse TypeOf x Is DBNull Then Return If(y Is Nothing OrElse TypeOf y Is DBNull, 0, -1)
    If y Is Nothing OrElse TypeOf y Is DBNull Then Return 1

    Select Case type
      Case DataTypes.Boolean
        result = CBool(x).CompareTo(CBool(y))
      Case DataTypes.Byte, DataTypes.Int16, DataTypes.Int32, DataTypes.Int64
        ' All integer types are widened to Long, so a Byte and an Int32 holding the same number
        ' compare as equal.
        result = CLng(x).CompareTo(CLng(y))
      Case DataTypes.Decimal
        result = CDec(x).CompareTo(CDec(y))
      Case DataTypes.Single, DataTypes.Double
        result = CDbl(x).CompareTo(CDbl(y))
      ' A range of enum values: every DataTypes member whose value lies numerically between String
      ' and NStringMax is compared as a string.
      Case DataTypes.String To DataTypes.NStringMax
        result = String.CompareOrdinal(CStr(x), CStr(y))
      Case DataTypes.DateTime, DataTypes.Date, DataTypes.DateSmall
        result = CDate(x).CompareTo(CDate(y))
      Case DataTypes.TimeSpan
        result = DirectCast(x, TimeSpan).CompareTo(DirectCast(y, TimeSpan))
      Case DataTypes.Bytes, DataTypes.BytesFix, DataTypes.BytesMax
        Dim bytesX As Byte() = DirectCast(x, Byte()), bytesY As Byte() = DirectCast(y, Byte())
        For i As Integer = 0 To Math.Min(bytesX.Length, bytesY.Length) - 1
          result = bytesX(i).CompareTo(bytesY(i))
          If result <> 0 Then Return Math.Sign(result)
        Next
        result = bytesX.Length.CompareTo(bytesY.Length)
      Case Else
        ' Other types compare only when both values have the same runtime type; otherwise result
        ' stays 0 and they count as equal.
        If TypeOf x Is IComparable AndAlso x.GetType() Is y.GetType() Then
          result = DirectCast(x, IComparable).CompareTo(y)
        End If
    End Select

    Return Math.Sign(result)
  End Function

  ''' <summary>
  ''' The template with {0}, {1}, ... filled from args.
  ''' </summary>
  Public Shared Function FormatText(ByVal template As String, ByVal args As String()) As String
    If template Is Nothing Then Return String.Empty
    If args Is Nothing Then Return template
    ' A String() passes as the Object() parameter array, so "{0}-{1}" with {"a","b"} gives "a-b".
    ' A placeholder index beyond args throws FormatException.
    Return String.Format(template, args)
  End Function

End Class
