''' <summary>
''' Declares no members; as Friend it is visible only inside this assembly.
''' </summary>
Friend Class ConnectionFactory

End Class
