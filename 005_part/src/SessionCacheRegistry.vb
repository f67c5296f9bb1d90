Friend Class SessionCacheRegistry

  ''' <summary>
  ''' Shared fields mean one set of caches per application domain. Every caller reads and writes the
  ''' same tables.
  ''' </summary>
  Private Shared s_sessionCache As SessionCache
  Private Shared s_columnValues As New LookupTable(Of ColumnKey, ColumnValue)(False)
  Private Shared s_rowValues As New LookupTable(Of RowKey, RowValue)(False)
  Private Shared s_tableTexts As New SortedLookupTable(Of TableKey, LookupTable(Of Short, ITrackedDictionary(Of Short, String)))(False)
  Private Shared s_tableRows As New SortedLookupTable(Of TableKey, LookupTable(Of Short, RowIndex))(False)
  Private Shared s_tableRowGroups As New SortedLookupTable(Of TableKey, LookupTable(Of Integer, LookupTable(Of Short, RowIndex)))(False)

End Class
