''' <summary>
''' Value helpers of the setup program.
''' </summary>
Friend Class ObjectHelper

    ''' <summary>
    ''' True when the value matches the Like pattern; an empty value matches the empty pattern.
    ''' </summary>
    Public Shared Function IsMatch(ByVal value As String, Optional ByVal pattern As String = "") As Boolean
        Return value Like pattern
    End Function

    Public Shared Function RoundSize(ByVal size As Double) As Double
        Return Math.Round(size, 1)
    End Function

    Public Shared Function ConvertValue(ByVal value As Object, ByVal type As RENVEDOR.Common.RENVEDORDefine.DataTypes) As Object
        If type = RENVEDOR.Common.RENVEDORDefine.DataTypes.DateTime Then
            Return CDate(value)
        End If
        Return value
    End Function

End Class
