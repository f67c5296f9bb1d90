Friend Class DbHandlerBase
End Class
