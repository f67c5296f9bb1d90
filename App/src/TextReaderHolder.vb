Friend Class TextReaderHolder

    Private _sr As System.IO.StringReader

End Class
