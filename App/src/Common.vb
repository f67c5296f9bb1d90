' Gathers the shared types used by the caches and lists: small structures for message definitions,
' file entries and cache keys, helpers for flags, paths, file details and icons, the business and
' system enumerations, and the comparers. The list comparers order entries by name, ignoring case
' with ordinal rules, and put closed entries or lower orders first. The sheet comparers read field
' values out of a ValueSequence by zero-based column and pass each pair to
' ValueComparison.CompareValues with that key's data type. Their index and type arrays are read in
' step. RowKey and TableKey are the keys under which SessionCacheRegistry files its tables.
Imports RENVEDOR.Common.RENVEDORDefine
Imports System.IO

#Region "구조체"

''' <summary>
''' Message definition: the icon and the default button (0 = the first button) of one message.
''' </summary>
Friend Structure MessageInfo
  Public Icon As MessageIconKind
  Public DefaultButton As Short
End Structure

''' <summary>
''' One file or folder entry: its name, its state and its last write time (local).
''' </summary>
Friend Structure ItemEntry
  Public Name As String
  Public Status As FlagBits
  Public LastWriteTime As DateTime
End Structure

Friend Structure SortEntry
  Public Order As Short
  Public Name As String
End Structure

Friend Structure RowIndex
  Public Index As Integer
End Structure

''' <summary>
''' Table picks the table and Id the column within it, so the same id can stand for different
''' columns in different tables.
''' </summary>
Friend Structure ColumnKey
  Public Table As TableKey
  Public Id As Short
End Structure

Friend Structure ColumnValue
  Public Value As Object
End Structure

#End Region

#Region "클래스"

''' <summary>
''' The values of one row kind, by id (see SessionCacheRegistry.GetItem).
''' </summary>
Friend Class RowValue
  Inherits DisposableDictionary(Of Short, Object)

  Public Sub New()
    MyBase.New(False)
  End Sub

End Class

Friend Class FlagHelpers

  ''' <summary>
  ''' A zero flag returns False, because (value And 0) = 0 would otherwise hold for every value. For
  ''' a flag of several bits, all of its bits must be set: value 1 with flag 3 gives 1 &lt;&gt; 3,
  ''' so the result is False.
  ''' </summary>
  Public Shared Function HasFlag(ByVal value As FlagBits, ByVal flag As FlagBits) As Boolean
    Return flag <> 0 AndAlso (value And flag) = flag
  End Function

  ''' <summary>
  ''' The part of path before (Folder) or after (FileName) its last separator; a path without the
  ''' separator is all file name. keepEnding keeps the separator on a Folder and the extension on a
  ''' FileName.
  ''' </summary>
  Public Shared Function GetPathPart(ByVal path As String, ByVal part As PathPart, ByVal keepEnding As Boolean, ByVal separator As Char) As String
    ' A Nothing path gives String.Empty for either part instead of throwing.
    If path Is Nothing Then Return String.Empty
    ' Example with separator "\": for "C:\a\b.txt", pos is 4. Folder gives "C:\a\" with keepEnding
    ' and "C:\a" without it. FileName gives "b.txt" or "b".
    Dim pos As Integer = path.LastIndexOf(separator)
    If part = PathPart.Folder Then
      ' With no separator, pos is -1, so Folder is empty and the FileName branch's Substring(0)
      ' returns the whole path.
      If pos < 0 Then Return String.Empty
      Return path.Substring(0, If(keepEnding, pos + 1, pos))
    End If
    Dim name As String = path.Substring(pos + 1)
    ' Only the last dot is cut, and only when it comes after the first character: "a.tar.gz"
    ' becomes "a.tar", while ".profile" keeps its whole name.
    If Not keepEnding AndAlso name.LastIndexOf("."c) > 0 Then name = name.Substring(0, name.LastIndexOf("."c))
    Return name
  End Function

  Public Shared Function ToFullPath(ByVal path As String) As String
    ' Resolves a relative path against the process's current directory; GetFullPath throws on an
    ' empty or malformed path.
    Return System.IO.Path.GetFullPath(path)
  End Function

  ''' <summary>
  ''' Fills entry from the file at path. A missing file returns False and leaves entry as it is;
  ''' throwOnError lets an I/O error through instead.
  ''' </summary>
  Public Shared Function GetEntryInfo(ByVal path As String, ByRef entry As ItemEntry, ByVal kind As EntryInfoKind, ByVal throwOnError As Boolean) As Boolean
    Try
      Dim info As New FileInfo(path)
      ' A FileInfo for a missing path does not throw, so a missing file returns here with entry
      ' untouched. Only exceptions from building the FileInfo or reading its properties reach the
      ' Catch.
      If Not info.Exists Then Return False
      entry.Name = info.Name
      entry.LastWriteTime = info.LastWriteTime
      ' Resetting Status to 0 clears COMMUNICATION_CLOSED, so NameComparer sorts a freshly read
      ' entry among the open ones.
      entry.Status = 0
      Return True
    Catch ex As Exception
      ' Throw on its own rethrows the caught exception with its original stack trace.
      If throwOnError Then Throw
      Return False
    End Try
  End Function

End Class

Friend Class FileIconHelper

  ''' <summary>
  ''' The icon of an existing file; a new or missing file gets a blank placeholder.
  ''' </summary>
  Public Shared Function GetFileIcon(ByVal path As String, ByVal isNewFile As Boolean) As System.Drawing.Image
    ' A file marked new gets the placeholder even when a file already exists at path.
    If Not isNewFile AndAlso File.Exists(path) Then
      Return System.Drawing.Icon.ExtractAssociatedIcon(path).ToBitmap()
    End If
    ' Each call makes a fresh 32 by 32 bitmap, so the caller owns the image it gets.
    Return New System.Drawing.Bitmap(32, 32)
  End Function

End Class

''' <summary>
''' The dialogs' form icon: a blank placeholder made in code.
''' </summary>
Friend Class WindowResource

  Private Shared s_formIcon As System.Drawing.Icon

  Public Shared Function GetFormIcon() As System.Drawing.Icon
    ' The icon is built on the first call and kept in s_formIcon. Every later call returns that
    ' same Icon object, so callers share it rather than own it.
    If s_formIcon Is Nothing Then
      s_formIcon = System.Drawing.Icon.FromHandle(New System.Drawing.Bitmap(16, 16).GetHicon())
    End If
    Return s_formIcon
  End Function

End Class

Friend Module LabelChars
  Public Const LabelSeparator As Char = ":"c
  Public Const LabelSpacer As Char = " "c
End Module

#End Region

#Region "인터페이스"

''' <summary>
''' A keyed table whose callers take the lock helper's holds through it once tracking is on.
''' </summary>
Friend Interface ITrackedDictionary(Of TKey, TValue)
  Inherits IKeyedCollection(Of TKey, TValue)

  ''' <summary>
  ''' TrackedDictionary and TrackedSortedDictionary only ever turn tracking on, never off, and their
  ''' Enter and Leave members do nothing until it is on.
  ''' </summary>
  Property IsTracking As Boolean
  ''' <summary>
  ''' Each Enter must be matched by its Leave. GetText wraps the shared pair in Try/Finally, so the
  ''' hold is dropped even when the read throws.
  ''' </summary>
  Sub EnterUpdate()
  Sub LeaveUpdate()
  Sub EnterShared()
  Sub LeaveShared()
  Property TrackingVersion As Integer
End Interface

#End Region

#Region "비지니스용 열거형"

Friend Enum MessageIconKind
  None
  Information
  Question
  Exclamation
  Caution
  Critical
End Enum

Friend Enum MessageKind
  Information
  Question
  Warning
  Critical
End Enum

Friend Enum ComparingUserSelect
  NO_SELECT
  YES
  ALL_OVERWRITE
  NO
  ALL_NO
  CANCEL
End Enum

''' <summary>
''' Marked as flags so that values can be combined with Or; HasFlag tests them bit by bit.
''' </summary>
<Flags()> _
Friend Enum FlagBits
  COMMUNICATION_CLOSED = 1
End Enum

Friend Enum PathPart
  Folder
  FileName
End Enum

Friend Enum EntryInfoKind
  Full
End Enum

Friend Enum ProcessKind
  None
End Enum

#End Region

#Region "시스템용 열거형"

''' <summary>
''' Stored as Short. SessionCacheRegistry parses the first column of its text resource into this
''' enum with Enum.TryParse. That accepts a member name such as "Message" or any numeric string, so
''' "4" parses even though no member has that value.
''' </summary>
Friend Enum RowKey As Short
  Text = 1
  Message = 2
  Format = 3
  MessageDefinition = 5
  Image = 101
End Enum

Friend Enum TableKey
  [Default]
  Compare
End Enum

''' <summary>
''' NotLoaded is 0, the default value, so GetState reports it for a table that has no recorded
''' state.
''' </summary>
Friend Enum CacheState
  NotLoaded
  Loading
  Loaded
  Failed
End Enum

#End Region

#Region "리스트 형식 비교자(LinkedList)"

Friend Class NameComparer
  Implements IComparer(Of DirectoryInfo)
  Implements IComparer(Of FileInfo)
  Implements IComparer(Of ItemEntry)
  Implements IComparer(Of SortEntry)

  Public Function Compare(ByVal x As System.IO.DirectoryInfo, ByVal y As System.IO.DirectoryInfo) As Integer Implements System.Collections.Generic.IComparer(Of System.IO.DirectoryInfo).Compare
    ' Orders by name only, ignoring case with ordinal rules, so "B.txt" follows "a.txt".
    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal x As System.IO.FileInfo, ByVal y As System.IO.FileInfo) As Integer Implements System.Collections.Generic.IComparer(Of System.IO.FileInfo).Compare
    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal x As ItemEntry, ByVal y As ItemEntry) As Integer Implements IComparer(Of ItemEntry).Compare
    ' Entries flagged closed sort before open ones, whatever their names; within the same state,
    ' the name decides. For example, a closed "z" comes before an open "a".
    Dim xClosed = FlagHelpers.HasFlag(x.Status, FlagBits.COMMUNICATION_CLOSED)
    Dim yClosed = FlagHelpers.HasFlag(y.Status, FlagBits.COMMUNICATION_CLOSED)

    If xClosed Then
      If Not yClosed Then
        Return -1
      End If
    Else
      If yClosed Then Return 1
    End If

    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal x As SortEntry, ByVal y As SortEntry) As Integer Implements IComparer(Of SortEntry).Compare
    ' A lower Order comes first.
    Dim order As Integer = x.Order.CompareTo(y.Order)
    If order <> 0 Then Return order

    ' Equal orders fall back to the name, ignoring case, so {2, "b"} sorts after {2, "A"}.
    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

End Class

Friend Class IntOrStringComparer
  Implements IComparer(Of Integer)
  Implements IComparer(Of String)

  Public Function Compare(ByVal x As Integer, ByVal y As Integer) As Integer Implements System.Collections.Generic.IComparer(Of Integer).Compare
    Return x.CompareTo(y)
  End Function

  Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements System.Collections.Generic.IComparer(Of String).Compare
    ' Ordinal and case-insensitive, so "abc" and "ABC" compare as equal.
    Return String.Compare(x, y, StringComparison.OrdinalIgnoreCase)
  End Function

End Class

Partial Friend Class SortKeyComparer(Of TValue)
  Implements IComparer(Of GameData.KeyValueEntry(Of Short, TValue))
  Implements IComparer(Of GameData.KeyValueEntry(Of Integer, TValue))
  Implements IComparer(Of GameData.KeyValueEntry(Of Long, TValue))
  Implements IComparer(Of GameData.KeyValueEntry(Of String, TValue))
  Implements IComparer(Of GameData.KeyValueEntry(Of Integer(), TValue))
  Implements IComparer(Of GameData.KeyValueEntry(Of DateTime, TValue))

  ' Entries are ordered by Key alone; a Nothing key sorts first.
  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of Short, TValue), ByVal y As GameData.KeyValueEntry(Of Short, TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of Short, TValue)).Compare
    Return x.Key.CompareTo(y.Key)
  End Function

  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of Integer, TValue), ByVal y As GameData.KeyValueEntry(Of Integer, TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of Integer, TValue)).Compare
    Return x.Key.CompareTo(y.Key)
  End Function

  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of Long, TValue), ByVal y As GameData.KeyValueEntry(Of Long, TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of Long, TValue)).Compare
    Return x.Key.CompareTo(y.Key)
  End Function

  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of String, TValue), ByVal y As GameData.KeyValueEntry(Of String, TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of String, TValue)).Compare
    ' String keys ignore case, so "Key" and "key" compare as equal.
    Return String.Compare(x.Key, y.Key, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of Integer(), TValue), ByVal y As GameData.KeyValueEntry(Of Integer(), TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of Integer(), TValue)).Compare
    If x.Key Is Nothing Then Return If(y.Key Is Nothing, 0, -1)
    If y.Key Is Nothing Then Return 1
    ' Keys are compared element by element and the first difference decides. When one key is a
    ' prefix of the other, the shorter one comes first: {1,2} precedes {1,2,0}, and {1,3} follows
    ' {1,2,5}.
    For i As Integer = 0 To Math.Min(x.Key.Length, y.Key.Length) - 1
      If x.Key(i) <> y.Key(i) Then Return x.Key(i).CompareTo(y.Key(i))
    Next
    Return x.Key.Length.CompareTo(y.Key.Length)
  End Function

  Public Function Compare(ByVal x As GameData.KeyValueEntry(Of DateTime, TValue), ByVal y As GameData.KeyValueEntry(Of DateTime, TValue)) As Integer Implements IComparer(Of GameData.KeyValueEntry(Of DateTime, TValue)).Compare
    Return x.Key.CompareTo(y.Key)
  End Function

End Class

#End Region

#Region "레코드 형식 비교자(Sheet)"

Friend Class TypedMultiKeyComparer
  Implements IComparer(Of ValueSequence)

  ''' <summary>
  ''' Read in step with m_dataTypes: m_dataTypes(i) is the type of the field at m_fieldIndexes(i),
  ''' so the type array must be at least as long as the index array.
  ''' </summary>
  Private ReadOnly m_fieldIndexes As Integer()
  Private ReadOnly m_dataTypes As DataTypes()

  ''' <summary>
  ''' Takes the types before the indexes, the reverse of the order used by MultiKeyComparer and
  ''' MultiKeySortComparer.
  ''' </summary>
  Public Sub New(ByVal dataTypes As DataTypes(), ByVal fieldIndexes As Integer())
    m_dataTypes = dataTypes
    m_fieldIndexes = fieldIndexes
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    Dim valueY As Object

    For i As Integer = 0 To m_fieldIndexes.Length - 1
      valueY = y.GetItemValue(m_fieldIndexes(i))
      If valueY Is Nothing Then Return 0

      Dim order As Integer = ValueComparison.CompareValues(x.GetItemValue(m_fieldIndexes(i)), valueY, m_dataTypes(i))
      If order <> 0 Then Return order
    Next

    Return 0

  End Function

End Class

Friend Class SingleKeyComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndex As Integer
  Private ReadOnly m_dataType As DataTypes

  Public Sub New(ByVal fieldIndex As Integer, ByVal dataType As DataTypes)
    m_fieldIndex = fieldIndex
    m_dataType = dataType
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    ' Only the one field is compared, so rows that are equal on it return 0.
    Return ValueComparison.CompareValues(x.GetItemValue(m_fieldIndex), y.GetItemValue(m_fieldIndex), m_dataType)
  End Function

End Class

Friend Class MultiKeySortComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndexes As Integer()
  Private ReadOnly m_dataTypes As DataTypes()
  ''' <summary>
  ''' One flag per key, read in step with m_fieldIndexes; True reverses that key's order.
  ''' </summary>
  Private ReadOnly m_isDescs As Boolean()


  Public Sub New(ByVal fieldIndexes As Integer(), ByVal dataTypes As DataTypes(), ByVal isDescs As Boolean())
    m_fieldIndexes = fieldIndexes
    m_dataTypes = dataTypes
    m_isDescs = isDescs
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    ' Keys are tried in turn and the first nonzero result decides, negated for a descending key.
    ' With keys (age ascending, name descending) and equal ages, the names "Ann" and "Bob" compare
    ' to -1. That becomes 1, so "Bob" comes first.
    For i As Integer = 0 To m_fieldIndexes.Length - 1
      Dim result As Integer = ValueComparison.CompareValues(x.GetItemValue(m_fieldIndexes(i)), y.GetItemValue(m_fieldIndexes(i)), m_dataTypes(i))
      If result <> 0 Then
        If Not m_isDescs(i) Then
          Return result
        Else
          Return -result
        End If
      End If
    Next

    Return 0
  End Function

End Class

Friend Class MultiKeyComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndexes As Integer()
  Private ReadOnly m_dataTypes As DataTypes()

  Public Sub New(ByVal fieldIndexes As Integer(), ByVal dataTypes As DataTypes())
    m_fieldIndexes = fieldIndexes
    m_dataTypes = dataTypes
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    For i As Integer = 0 To m_fieldIndexes.Length - 1
      Dim result As Integer = ValueComparison.CompareValues(x.GetItemValue(m_fieldIndexes(i)), y.GetItemValue(m_fieldIndexes(i)), m_dataTypes(i))
      ' Works the same way as MultiKeySortComparer with every key ascending; rows that are equal
      ' on all keys return 0.
      If result <> 0 Then Return result
    Next

    Return 0
  End Function

End Class

#End Region
