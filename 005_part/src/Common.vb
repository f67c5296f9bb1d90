Imports RENVEDOR.Common.RENVEDORDefine
Imports System.IO
Imports RENVEDOR.Common.Diagnostics.ErrorHandling

#Region "구조체"

#End Region

#Region "클래스"

#End Region

#Region "인터페이스"

#End Region

#Region "비지니스용 열거형"

#End Region

#Region "시스템용 열거형"

#End Region

#Region "리스트 형식 비교자(LinkedList)"

''' <summary>
''' Names are compared ordinally and ignore case, so culture never affects the order. ItemEntry puts
''' COMMUNICATION_CLOSED items first, and SortEntry sorts by Order.
''' </summary>
Friend Class NameComparer
  Implements IComparer(Of DirectoryInfo)
  Implements IComparer(Of FileInfo)
  Implements IComparer(Of ItemEntry)
  Implements IComparer(Of SortEntry)

  ''' <summary>
  ''' Only Name is compared, not the full path, so same-named folders in different parents compare
  ''' as equal.
  ''' </summary>
  Public Function Compare(ByVal x As System.IO.DirectoryInfo, ByVal y As System.IO.DirectoryInfo) As Integer Implements System.Collections.Generic.IComparer(Of System.IO.DirectoryInfo).Compare
    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  ''' <summary>
  ''' Only Name is compared, so same-named files in different folders compare as equal.
  ''' </summary>
  Public Function Compare(ByVal x As System.IO.FileInfo, ByVal y As System.IO.FileInfo) As Integer Implements System.Collections.Generic.IComparer(Of System.IO.FileInfo).Compare
    Return String.Compare(x.Name, y.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal io1 As ItemEntry, ByVal io2 As ItemEntry) As Integer Implements IComparer(Of ItemEntry).Compare
    Dim provider1Disconnected = FlagHelpers.HasFlag(io1.Status, FlagBits.COMMUNICATION_CLOSED)
    Dim provider2Disconnected = FlagHelpers.HasFlag(io2.Status, FlagBits.COMMUNICATION_CLOSED)

    ' A closed item sorts before an open one. When both are closed or both are open, the name
    ' decides.
    If provider1Disconnected Then
      If Not provider2Disconnected Then
        Return -1
      End If
    Else
      If provider2Disconnected Then Return 1
    End If

    Return String.Compare(io1.Name, io2.Name, StringComparison.OrdinalIgnoreCase)
  End Function

  Public Function Compare(ByVal io1 As SortEntry, ByVal io2 As SortEntry) As Integer Implements IComparer(Of SortEntry).Compare
    ' A lower Order comes first. For example, Order 2 against Order 5 gives -3, so the first entry
    ' sorts ahead.
    Dim order As Integer = CShort(io1.Order) - CShort(io2.Order)
    If order <> 0 Then Return order

    Return String.Compare(io1.Name, io2.Name, StringComparison.OrdinalIgnoreCase)
  End Function

End Class

Friend Class IntOrStringComparer
  Implements IComparer(Of Integer)
  Implements IComparer(Of String)

  Public Function Compare(ByVal x As Integer, ByVal y As Integer) As Integer Implements System.Collections.Generic.IComparer(Of Integer).Compare
    ' The result is negative when x is smaller. For example, 3 - 7 gives -4.
    Return x - y
  End Function

  Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements System.Collections.Generic.IComparer(Of String).Compare
    Return String.Compare(x, y, StringComparison.OrdinalIgnoreCase)
  End Function

End Class

Partial Friend Class SortKeyComparer(Of TValue)
  Implements IComparer(Of KeyedEntry(Of Short, TValue))
  Implements IComparer(Of KeyedEntry(Of Integer, TValue))
  Implements IComparer(Of KeyedEntry(Of Long, TValue))
  Implements IComparer(Of KeyedEntry(Of String, TValue))
  Implements IComparer(Of KeyedEntry(Of Integer(), TValue))
  Implements IComparer(Of KeyedEntry(Of DateTime, TValue))

End Class

#End Region

#Region "레코드 형식 비교자(Sheet)"

''' <summary>
''' Rows are compared key by key, in the order of fieldIndexes. dataTypes(i) must describe the field
''' at fieldIndexes(i), and dataTypes must be at least as long.
''' </summary>
Friend Class TypedMultiKeyComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndexes As Integer()
  Private ReadOnly m_dataTypes As DataTypes()

  Public Sub New(ByVal dataTypes As DataTypes(), ByVal fieldIndexes As Integer())
    m_dataTypes = dataTypes
    m_fieldIndexes = fieldIndexes
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    Dim valueY As Object

    For i As Integer = 0 To m_fieldIndexes.Length - 1
      valueY = y.GetItemValue(m_fieldIndexes(i))
      ' If y has Nothing in any key, the rows compare as equal, and later keys are not checked. A
      ' Nothing in x alone still goes to CompareValues.
      If valueY Is Nothing Then Return 0

      Dim order As Integer = ValueComparison.CompareValues(x.GetItemValue(m_fieldIndexes(i)), valueY, m_dataTypes(i))
      If order <> 0 Then Return order
    Next

    Return 0

  End Function

End Class

''' <summary>
''' This compares one field. Nothing values go straight to CompareValues, with no special handling.
''' </summary>
Friend Class SingleKeyComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndex As Integer
  Private ReadOnly m_dataType As DataTypes

  Public Sub New(ByVal fieldIndex As Integer, ByVal dataType As DataTypes)
    m_fieldIndex = fieldIndex
    m_dataType = dataType
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    Return ValueComparison.CompareValues(x.GetItemValue(m_fieldIndex), y.GetItemValue(m_fieldIndex), m_dataType)
  End Function

End Class

''' <summary>
''' The three arrays run in parallel, so all must have at least as many items as fieldIndexes.
''' </summary>
Friend Class MultiKeySortComparer
  Implements IComparer(Of ValueSequence)

  Private ReadOnly m_fieldIndexes As Integer()
  Private ReadOnly m_dataTypes As DataTypes()
  Private ReadOnly m_isDescs As Boolean()


  Public Sub New(ByVal fieldIndexes As Integer(), ByVal dataTypes As DataTypes(), ByVal isDescs As Boolean())
    m_fieldIndexes = fieldIndexes
    m_dataTypes = dataTypes
    m_isDescs = isDescs
  End Sub

  Public Function Compare(ByVal x As ValueSequence, ByVal y As ValueSequence) As Integer Implements IComparer(Of ValueSequence).Compare
    For i As Integer = 0 To m_fieldIndexes.Length - 1
      Dim result As Integer = ValueComparison.CompareValues(x.GetItemValue(m_fieldIndexes(i)), y.GetItemValue(m_fieldIndexes(i)), m_dataTypes(i))
      If result <> 0 Then
        ' A descending key flips the sign. For example, a result of 1 becomes -1, so the larger
        ' value sorts first.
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

''' <summary>
''' All keys sort ascending, and the first non-zero result wins. An empty fieldIndexes makes every
''' pair equal.
''' </summary>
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
      If result <> 0 Then Return result
    Next

    Return 0
  End Function

End Class

#End Region
