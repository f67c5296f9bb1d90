''' <summary>
''' It supplies CompareValues, which every row comparer calls for each key.
''' </summary>
Friend Class ValueComparison

End Class
