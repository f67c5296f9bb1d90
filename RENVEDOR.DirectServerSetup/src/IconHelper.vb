''' <summary>
''' Converts a Bitmap to an Icon through the bitmap's icon handle.
''' </summary>
Friend Class IconHelper

    Public Sub New()

    End Sub

    Public Shared Function ToIcon(ByVal image As Bitmap) As Icon
        Return Icon.FromHandle(image.GetHicon())
    End Function

End Class
