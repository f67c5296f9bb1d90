<CodeAttribute(520S)>
Partial Friend Class GameData
    ''' <summary>
    ''' GameData is a Friend class, so these Public members are visible only inside this assembly. A
    ''' Shared ReadOnly field can be assigned only in its own declaration or in a Shared Sub New of
    ''' GameData. That constructor may sit in any Partial declaration of the class, because all
    ''' parts compile into one type. Once type initialization has finished, ordinary code can no
    ''' longer reassign these fields. Code inside that shared constructor that reads a field before
    ''' assigning it sees the type default: Nothing for String, ChrW(0) for Char, 0 for numbers and
    ''' Date.MinValue for Date.
    ''' </summary>
    Public Shared ReadOnly Text1 As String
    Public Shared ReadOnly Text2 As String
    Public Shared ReadOnly Text3 As String
    Public Shared ReadOnly Text4 As String
    Public Shared ReadOnly Text5 As String
    Public Shared ReadOnly Text6 As String
    Public Shared ReadOnly Text7 As String
    Public Shared ReadOnly Text8 As String
    Public Shared ReadOnly Text9 As String
    Public Shared ReadOnly Text10 As String
    Public Shared ReadOnly Text11 As String
    Public Shared ReadOnly Text12 As String
    Public Shared ReadOnly Text13 As String
    Public Shared ReadOnly Text14 As String
    Public Shared ReadOnly Text15 As String
    Public Shared ReadOnly Text16 As String
    Public Shared ReadOnly Text17 As String
    Public Shared ReadOnly Text18 As String
    Public Shared ReadOnly Text19 As String
    Public Shared ReadOnly Text20 As String
    Public Shared ReadOnly Text21 As String
    Public Shared ReadOnly Text22 As String
    Public Shared ReadOnly Text23 As String
    Public Shared ReadOnly Text24 As String
    Public Shared ReadOnly Text25 As String
    Public Shared ReadOnly Text26 As String
    Public Shared ReadOnly Text27 As String
    Public Shared ReadOnly Text28 As String
    Public Shared ReadOnly Text29 As String
    Public Shared ReadOnly Text30 As String
    Public Shared ReadOnly Text31 As String
    Public Shared ReadOnly Text32 As String
    Public Shared ReadOnly Text33 As String
    Public Shared ReadOnly Text34 As String
    Public Shared ReadOnly Text35 As String
    Public Shared ReadOnly Text36 As String
    Public Shared ReadOnly Text37 As String
    Public Shared ReadOnly Text38 As String
    Public Shared ReadOnly Text39 As String
    Public Shared ReadOnly Text40 As String
    Public Shared ReadOnly Text41 As String
    Public Shared ReadOnly Text42 As String
    Public Shared ReadOnly Text43 As String
    Public Shared ReadOnly Text44 As String
    ''' <summary>
    ''' ReadOnly fixes only the array reference held in TextList1. Any code in the assembly can
    ''' still overwrite an element with TextList1(i) = value, and every reader shares the one array,
    ''' so such a change is seen everywhere. Hand out a copy, for example from Clone, to code that
    ''' may modify it.
    ''' </summary>
    Public Shared ReadOnly TextList1() As String
    Public Shared ReadOnly Text45 As String
    Public Shared ReadOnly Text46 As String
    Public Shared ReadOnly Text47 As String
    Public Shared ReadOnly Text48 As String
    Public Shared ReadOnly Text49 As String
    ''' <summary>
    ''' Each Symbol field is a Char, which is one UTF-16 code unit. A character outside the Basic
    ''' Multilingual Plane needs two code units and cannot be stored in a single Symbol field.
    ''' </summary>
    Public Shared ReadOnly Symbol1 As Char
    Public Shared ReadOnly Symbol2 As Char
    Public Shared ReadOnly Symbol3 As Char
    Public Shared ReadOnly Symbol4 As Char
    Public Shared ReadOnly Symbol5 As Char
    Public Shared ReadOnly Symbol6 As Char
    Public Shared ReadOnly Symbol7 As Char
    Public Shared ReadOnly Symbol8 As Char
    Public Shared ReadOnly Symbol9 As Char
    Public Shared ReadOnly Text50 As String
    Public Shared ReadOnly Symbol10 As Char
    Public Shared ReadOnly Symbol11 As Char
    Public Shared ReadOnly Symbol12 As Char
    Public Shared ReadOnly Text51 As String
    Public Shared ReadOnly Symbol13 As Char
    Public Shared ReadOnly Text52 As String
    Public Shared ReadOnly Text53 As String
    Public Shared ReadOnly Text54 As String
    Public Shared ReadOnly Text55 As String
    Public Shared ReadOnly Text56 As String
    Public Shared ReadOnly Text57 As String
    Public Shared ReadOnly Text58 As String
    Public Shared ReadOnly Text59 As String
    Public Shared ReadOnly Text60 As String
    Public Shared ReadOnly Text61 As String
    Public Shared ReadOnly Symbol14 As Char
    Public Shared ReadOnly Symbol15 As Char
    Public Shared ReadOnly Symbol16 As Char
    Public Shared ReadOnly Symbol17 As Char
    Public Shared ReadOnly Symbol18 As Char
    Public Shared ReadOnly Symbol19 As Char
    Public Shared ReadOnly Symbol20 As Char
    Public Shared ReadOnly Symbol21 As Char
    Public Shared ReadOnly Symbol22 As Char
    Public Shared ReadOnly Symbol23 As Char
    Public Shared ReadOnly Symbol24 As Char
    Public Shared ReadOnly Symbol25 As Char
    Public Shared ReadOnly Symbol26 As Char
    Public Shared ReadOnly Symbol27 As Char
    Public Shared ReadOnly Symbol28 As Char
    Public Shared ReadOnly Symbol29 As Char
    Public Shared ReadOnly Symbol30 As Char
    Public Shared ReadOnly Symbol31 As Char
    Public Shared ReadOnly Symbol32 As Char
    Public Shared ReadOnly Symbol33 As Char
    Public Shared ReadOnly Symbol34 As Char
    Public Shared ReadOnly Symbol35 As Char
    Public Shared ReadOnly Symbol36 As Char
    Public Shared ReadOnly Symbol37 As Char
    Public Shared ReadOnly Symbol38 As Char
    Public Shared ReadOnly Symbol39 As Char
    Public Shared ReadOnly Symbol40 As Char
    Public Shared ReadOnly Symbol41 As Char
    Public Shared ReadOnly Symbol42 As Char
    Public Shared ReadOnly Symbol43 As Char
    Public Shared ReadOnly Symbol44 As Char
    Public Shared ReadOnly Symbol45 As Char
    Public Shared ReadOnly Symbol46 As Char
    Public Shared ReadOnly Symbol47 As Char
    Public Shared ReadOnly Symbol48 As Char
    Public Shared ReadOnly Symbol49 As Char
    Public Shared ReadOnly Symbol50 As Char
    Public Shared ReadOnly Symbol51 As Char
    Public Shared ReadOnly Symbol52 As Char
    Public Shared ReadOnly Symbol53 As Char
    Public Shared ReadOnly Symbol54 As Char
    Public Shared ReadOnly Symbol55 As Char
    Public Shared ReadOnly Symbol56 As Char
    Public Shared ReadOnly Symbol57 As Char
    Public Shared ReadOnly Symbol58 As Char
    Public Shared ReadOnly Symbol59 As Char
    Public Shared ReadOnly Text62 As String
    Public Shared ReadOnly Text63 As String
    Public Shared ReadOnly Text64 As String
    Public Shared ReadOnly Text65 As String
    Public Shared ReadOnly Text66 As String
    Public Shared ReadOnly Text67 As String
    Public Shared ReadOnly Text68 As String
    Public Shared ReadOnly Text69 As String
    Public Shared ReadOnly Text70 As String
    Public Shared ReadOnly Text71 As String
    Public Shared ReadOnly Text72 As String
    Public Shared ReadOnly Text73 As String
    Public Shared ReadOnly Text74 As String
    Public Shared ReadOnly Text75 As String
    Public Shared ReadOnly Text76 As String
    Public Shared ReadOnly Text77 As String
    Public Shared ReadOnly Text78 As String
    Public Shared ReadOnly Text79 As String
    Public Shared ReadOnly Text80 As String
    Public Shared ReadOnly Symbol60 As Char
    Public Shared ReadOnly Symbol61 As Char
    Public Shared ReadOnly Symbol62 As Char
    Public Shared ReadOnly Text81 As String
    Public Shared ReadOnly Text82 As String
    Public Shared ReadOnly Text83 As String
    Public Shared ReadOnly Text84 As String
    Public Shared ReadOnly Text85 As String
    Public Shared ReadOnly Text86 As String
    Public Shared ReadOnly Text87 As String
    Public Shared ReadOnly Text88 As String
    Public Shared ReadOnly Text89 As String
    ''' <summary>
    ''' Integer runs from -2147483648 to 2147483647. With VB's default integer overflow checking,
    ''' arithmetic that crosses those bounds throws OverflowException instead of wrapping around.
    ''' </summary>
    Public Shared ReadOnly Number1 As Integer
    Public Shared ReadOnly Number2 As Integer
    Public Shared ReadOnly Number3 As Integer
    Public Shared ReadOnly Number4 As Integer
    Public Shared ReadOnly Text90 As String
    Public Shared ReadOnly Text91 As String
    Public Shared ReadOnly Text92 As String
    Public Shared ReadOnly Text93 As String
    Public Shared ReadOnly Text94 As String
    Public Shared ReadOnly Text95 As String
    Public Shared ReadOnly Text96 As String
    Public Shared ReadOnly Text97 As String
    Public Shared ReadOnly Text98 As String
    Public Shared ReadOnly Text99 As String
    Public Shared ReadOnly Text100 As String
    Public Shared ReadOnly Text101 As String
    Public Shared ReadOnly Text102 As String
    Public Shared ReadOnly Text103 As String
    Public Shared ReadOnly Text104 As String
    Public Shared ReadOnly Text105 As String
    Public Shared ReadOnly Text106 As String
    Public Shared ReadOnly Text107 As String
    Public Shared ReadOnly Text108 As String
    Public Shared ReadOnly Text109 As String
    Public Shared ReadOnly Text110 As String
    Public Shared ReadOnly Text111 As String
    Public Shared ReadOnly Text112 As String
    Public Shared ReadOnly Text113 As String
    Public Shared ReadOnly Text114 As String
    Public Shared ReadOnly Text115 As String
    Public Shared ReadOnly Text116 As String
    Public Shared ReadOnly Text117 As String
    ''' <summary>
    ''' A Byte holds 0 to 255, and Byte + Byte in VB yields a Byte. Under default overflow checking,
    ''' 200 + 100 therefore throws rather than giving 300. Widen one operand first, as in
    ''' CInt(ByteValue1) + ByteValue2, when the sum can exceed 255.
    ''' </summary>
    Public Shared ReadOnly ByteValue1 As Byte
    Public Shared ReadOnly ByteValue2 As Byte
    Public Shared ReadOnly ByteValue3 As Byte
    Public Shared ReadOnly ByteValue4 As Byte
    Public Shared ReadOnly ByteValue5 As Byte
    Public Shared ReadOnly ByteValue6 As Byte
    ''' <summary>
    ''' Short arithmetic stays Short, so ShortValue1 + 1 throws OverflowException when ShortValue1
    ''' is 32767.
    ''' </summary>
    Public Shared ReadOnly ShortValue1 As Short
    Public Shared ReadOnly Text118 As String
    Public Shared ReadOnly Text119 As String
    Public Shared ReadOnly Text120 As String
    Public Shared ReadOnly Text121 As String
    Public Shared ReadOnly Text122 As String
    Public Shared ReadOnly Text123 As String
    Public Shared ReadOnly Text124 As String
    Public Shared ReadOnly Text125 As String
    Public Shared ReadOnly Text126 As String
    Public Shared ReadOnly Text127 As String
    Public Shared ReadOnly Text128 As String
    Public Shared ReadOnly Text129 As String
    Public Shared ReadOnly Text130 As String
    Public Shared ReadOnly Text131 As String
    Public Shared ReadOnly Text132 As String
    Public Shared ReadOnly Text133 As String
    Public Shared ReadOnly Text134 As String
    Public Shared ReadOnly Text135 As String
    ''' <summary>
    ''' Number5 is Integer while the fields that follow are Long. Moving a Long into an Integer
    ''' needs CInt, which throws when the value lies outside the Integer range.
    ''' </summary>
    Public Shared ReadOnly Number5 As Integer
    ''' <summary>
    ''' LongValue1 to LongValue8 are 64-bit. Adding two of them overflows only beyond
    ''' 9223372036854775807.
    ''' </summary>
    Public Shared ReadOnly LongValue1 As Long
    Public Shared ReadOnly LongValue2 As Long
    Public Shared ReadOnly LongValue3 As Long
    Public Shared ReadOnly LongValue4 As Long
    Public Shared ReadOnly LongValue5 As Long
    Public Shared ReadOnly LongValue6 As Long
    Public Shared ReadOnly LongValue7 As Long
    Public Shared ReadOnly LongValue8 As Long
    Public Shared ReadOnly Text136 As String
    Public Shared ReadOnly Text137 As String
    Public Shared ReadOnly Text138 As String
    Public Shared ReadOnly Number6 As Integer
    Public Shared ReadOnly Number7 As Integer
    Public Shared ReadOnly Number8 As Integer
    Public Shared ReadOnly Number9 As Integer
    Public Shared ReadOnly Text139 As String
    Public Shared ReadOnly Text140 As String
    Public Shared ReadOnly Text141 As String
    Public Shared ReadOnly Text142 As String
    ''' <summary>
    ''' ULongValue1 cannot be negative. In VB, mixing a ULong with a Long or Integer operand widens
    ''' both to Decimal, so ULongValue1 + LongValue1 is a Decimal and needs an explicit conversion
    ''' back. Assigning a negative number to a ULong throws OverflowException.
    ''' </summary>
    Public Shared ReadOnly ULongValue1 As ULong
    Public Shared ReadOnly Number10 As Integer
    ''' <summary>
    ''' Date values carry 100-nanosecond ticks and a Kind. Comparing DateValue1 to DateValue7 with
    ''' DateTime.Now or DateTime.UtcNow is meaningful only if they were produced with the same Kind.
    ''' Subtracting two of them yields a TimeSpan.
    ''' </summary>
    Public Shared ReadOnly DateValue1 As Date
    Public Shared ReadOnly DateValue2 As Date
    Public Shared ReadOnly DateValue3 As Date
    Public Shared ReadOnly DateValue4 As Date
    Public Shared ReadOnly DateValue5 As Date
    Public Shared ReadOnly DateValue6 As Date
    Public Shared ReadOnly DateValue7 As Date
    Public Shared ReadOnly Number11 As Integer
    Public Shared ReadOnly LongValue9 As Long
    Public Shared ReadOnly Number12 As Integer
    Public Shared ReadOnly Text143 As String
    Public Shared ReadOnly Text144 As String
    Public Shared ReadOnly Text145 As String
    Public Shared ReadOnly Text146 As String
    Public Shared ReadOnly Text147 As String
    Public Shared ReadOnly Text148 As String
    Public Shared ReadOnly Text149 As String
    Public Shared ReadOnly Text150 As String
    Public Shared ReadOnly Text151 As String
    Public Shared ReadOnly Text152 As String
    ''' <summary>
    ''' LongValue10 and LongValue11 are declared apart from the earlier Long group, but they follow
    ''' the same range and conversion rules.
    ''' </summary>
    Public Shared ReadOnly LongValue10 As Long
    Public Shared ReadOnly LongValue11 As Long
    Public Shared ReadOnly Number13 As Integer
    Public Shared ReadOnly Number14 As Integer
    ''' <summary>
    ''' Symbol63 to Symbol65 are Char like the other Symbol fields. Comparing a Char with a
    ''' one-character String goes through conversion, so Split and IndexOf overloads that take Char
    ''' and String can behave differently.
    ''' </summary>
    Public Shared ReadOnly Symbol63 As Char
    Public Shared ReadOnly Symbol64 As Char
    Public Shared ReadOnly Symbol65 As Char
    Public Shared ReadOnly Text153 As String
    Public Shared ReadOnly Text154 As String
    Public Shared ReadOnly Text155 As String
    ''' <summary>
    ''' Number15 is the last field in this declaration. Field declaration order matters only for
    ''' initializers written on the declarations themselves, which VB runs in textual order before
    ''' the body of Sub New.
    ''' </summary>
    Public Shared ReadOnly Number15 As Integer
End Class
