Friend Class TableSchema
End Class
