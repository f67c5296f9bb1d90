''' <summary>
''' Declares an assembly-only class with no members, so it holds no state.
''' </summary>
Friend Class Bootstrapper

End Class
