''' <summary>
''' Declares an assembly-only class with no fields, methods or properties of its own.
''' </summary>
Friend Class ConnectionFactory

End Class
