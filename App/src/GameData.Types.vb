' Declares GameData's shared data shapes: value-type structures that group related fields, three
' delegate types, and many Short, Integer and Long enumerations. No member here runs any logic.
' Behavior comes from the code that fills these structures and casts or compares these enum
' values. An enum member without an explicit value takes the previous value plus one, so
' inserting, removing or reordering such a member renumbers everything after it. That changes what
' any number stored or compared elsewhere means. Structures are copied on assignment, so editing a
' copy leaves the original unchanged.
Imports RENVEDOR.Common

Partial Friend Class GameData
    ''' <summary>
    ''' No member has an explicit value, so the five members take 0 through 4 in declaration order
    ''' and None is the default of any new field of this type. Shared is a Visual Basic keyword, so
    ''' it is bracketed in the declaration.
    ''' </summary>
    Public Enum AccountStatus As Short
        None
        [Shared]
        Update
        Exclusive
        Value4
    End Enum

    ''' <summary>
    ''' The three members take 0, 1 and 2 implicitly. A zero-initialized field reads as Value0.
    ''' Casting an Integer above 32767 to this Short-based type raises OverflowException when
    ''' integer overflow checks are on, which is the Visual Basic default.
    ''' </summary>
    Public Enum LoginMode As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' The six members take 0 through 5 implicitly. It is a separate type from ChannelId, so moving
    ''' a value between them needs an explicit cast that keeps only the number.
    ''' </summary>
    Public Enum ChannelType As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' The four members take 0 through 3 implicitly. ChatMessage.Grade uses this type, so a fresh
    ''' ChatMessage has Grade = Value0.
    ''' </summary>
    Public Enum ItemGrade As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' The four members take 0 through 3 implicitly. Adding a member at the end gives it 4 and
    ''' leaves the existing values unchanged; adding one earlier shifts every later value.
    ''' </summary>
    Public Enum ServerRegion As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' A generic pair with no behavior. Because it is a structure, assignment copies it whole.
    ''' Setting Key or Value on an element obtained through a collection property changes only the
    ''' local copy until that copy is written back. With reference-type arguments only the
    ''' references are copied, so both copies point at the same objects.
    ''' </summary>
    Public Structure KeyValueEntry(Of TKey, TValue)
        Public Key As TKey
        Public Value As TValue
    End Structure

    ''' <summary>
    ''' Pairs an Object with an Integer position. Item is typed Object, so a value type stored in it
    ''' is boxed and must be cast back, for example with CInt or DirectCast. Index defaults to 0, so
    ''' a fresh slot cannot be told from one set to position 0 by Index alone.
    ''' </summary>
    Public Structure ObjectSlot
        Public Item As Object
        Public Index As Integer
    End Structure

    ''' <summary>
    ''' Same layout as ObjectSlot plus an Integer Mode. Mode is not tied to any enum, so any Integer
    ''' is accepted, and the three fields are not checked against each other.
    ''' </summary>
    Public Structure ObjectCounter
        Public Item As Object
        Public Index As Integer
        Public Mode As Integer
    End Structure

    ''' <summary>
    ''' Groups two Boolean flags, a time stamp, a ResultCode and a Long count. A default instance
    ''' has both flags False, Timestamp = Date.MinValue, Result = ResultCode.Code0 (value 0) and
    ''' Elapsed = 0. A reader that tests only Result therefore cannot tell an untouched record from
    ''' one that holds Code0.
    ''' </summary>
    Public Structure SessionRecord
        ''' <summary>
        ''' IsValid and IsInitialized are set independently, so all four True/False combinations can
        ''' occur.
        ''' </summary>
        Public IsValid As Boolean
        Public Timestamp As Date
        Public Result As ResultCode
        Public IsInitialized As Boolean
        Public Elapsed As Long
    End Structure

    ''' <summary>
    ''' Pairs an item id from RENVEDORDefine.ItemIds with an Object payload. The payload is Nothing
    ''' on a default instance and boxed when it holds a value type, so test it for Nothing before
    ''' casting.
    ''' </summary>
    Public Structure ItemSlot
        Public ItemId As RENVEDORDefine.ItemIds
        Public Value As Object
    End Structure

    ''' <summary>
    ''' Carries ItemId and Value under the same names and types as ItemSlot, plus a Date, a Long
    ''' sequence number and a ResultCode. Converting from ItemSlot means copying ItemId and Value by
    ''' name. A default entry has Sequence 0 and Result Code0.
    ''' </summary>
    Public Structure ItemEntry
        Public Timestamp As Date
        ''' <summary>
        ''' A Long sequence runs up to 9223372036854775807, so it does not wrap the way a 32-bit
        ''' counter would after 2147483647.
        ''' </summary>
        Public Sequence As Long
        Public Result As ResultCode
        Public ItemId As RENVEDORDefine.ItemIds
        Public Value As Object
    End Structure

    ''' <summary>
    ''' Two Short fields, each limited to -32768 through 32767. A narrowing conversion from an
    ''' Integer outside that range throws OverflowException under default checks, so larger keys
    ''' must be range-checked before assignment.
    ''' </summary>
    Public Structure SizePair
        Public Key As Short
        Public SubKey As Short
    End Structure

    ''' <summary>
    ''' A flat record of strings, Long counters, two Date bounds and several Byte fields. String
    ''' fields start as Nothing rather than "". Members such as .Length need a Nothing test first,
    ''' whereas the Visual Basic Len function and the = operator treat Nothing like "".
    ''' </summary>
    Public Structure AccountRecord
        Public Path As String
        ''' <summary>
        ''' Flags uses ErrorFlags, which has named negative, zero and bit values. The default here
        ''' is Value0.
        ''' </summary>
        Public Flags As ErrorFlags
        Public Number As Long
        ''' <summary>
        ''' Nothing here keeps StartTime at or before EndTime. Both start at Date.MinValue, so
        ''' EndTime - StartTime on a fresh record gives TimeSpan.Zero, not a negative span.
        ''' </summary>
        Public StartTime As Date
        Public EndTime As Date
        Public Title As String
        Public FileName As String
        ''' <summary>
        ''' FileSize is a Long, so sizes above 2147483647 fit without overflow.
        ''' </summary>
        Public FileSize As Long
        ''' <summary>
        ''' The Byte fields hold only 0 through 255. Assigning 256 from an Integer throws
        ''' OverflowException under default checks.
        ''' </summary>
        Public EscapeChar As Byte
        Public PointId As Byte
        Public Value1 As Long
        Public Value2 As Long
        Public Value3 As Long
        Public SpecialId As Byte
    End Structure

    ''' <summary>
    ''' Two Integer axes. A default Coordinate is (0, 0), so a real zero position and an unset one
    ''' look alike.
    ''' </summary>
    Public Structure Coordinate
        Public X As Integer
        Public Y As Integer
    End Structure

    ''' <summary>
    ''' Holds text, a MessageKind and a Long. Kind defaults to MessageKind.Value0, the first of that
    ''' enum's twenty implicit members (0 through 19).
    ''' </summary>
    Public Structure MailEntry
        Public Text As String
        Public Kind As MessageKind
        Public Value As Long
    End Structure

    ''' <summary>
    ''' Same shape as MailEntry, but Kind is an EntryKind with eight members (0 through 7). Moving
    ''' Kind between the two structures needs an explicit cast, and a MessageKind above 7 has no
    ''' EntryKind member.
    ''' </summary>
    Public Structure FriendEntry
        Public Text As String
        Public Kind As EntryKind
        Public Value As Long
    End Structure

    ''' <summary>
    ''' Two Short numbers and two strings. Both strings are Nothing on a default instance, so string
    ''' members cannot be called on them without a check.
    ''' </summary>
    Public Structure GuildEntry
        Public First As Short
        Public Second As Short
        Public Name As String
        Public Description As String
    End Structure

    ''' <summary>
    ''' Mixes a Short step number with Long values and a Date. Value2 is a Short, so copying Value1
    ''' or Duration into it needs a range check against -32768 through 32767.
    ''' </summary>
    Public Structure QuestEntry
        Public StepNo As Short
        Public Time As Date
        Public Value1 As Long
        Public Value2 As Short
        Public Duration As Long
        Public Text As String
    End Structure

    ''' <summary>
    ''' A generic two-key holder. The default ValueType.Equals compares every field, so two entries
    ''' with equal Key1 and Key2 are Equal. That default may fall back on reflection and is slower
    ''' than a dedicated comparer in hot lookups.
    ''' </summary>
    Public Structure DualKeyEntry(Of TKey1, TKey2)
        Public Key1 As TKey1
        Public Key2 As TKey2
    End Structure

    ''' <summary>
    ''' The three-key counterpart of DualKeyEntry, with the same copy and equality behavior. None of
    ''' the keys is constrained, so any of them may be Nothing when a reference type is supplied.
    ''' </summary>
    Public Structure TripleKeyEntry(Of TKey1, TKey2, TKey3)
        Public Key1 As TKey1
        Public Key2 As TKey2
        Public Key3 As TKey3
    End Structure

    ''' <summary>
    ''' Key is a Short but Position is an Integer, so a position may exceed 32767 even though a key
    ''' may not.
    ''' </summary>
    Public Structure SkillEntry
        Public Key As Short
        Public Position As Integer
    End Structure

    ''' <summary>
    ''' Four Short stats, an Integer Total and a label. Total is stored, not computed, so nothing
    ''' keeps it in step with the other fields. An Integer can hold the extreme sum of four Shorts,
    ''' 4 × 32767 = 131068, without overflow.
    ''' </summary>
    Public Structure CharacterStats
        Public Stat1 As Short
        Public Stat2 As Short
        Public Total As Integer
        Public Stat3 As Short
        Public Stat4 As Short
        Public Label As String
    End Structure

    ''' <summary>
    ''' Combines a SessionRecord header with an ItemSlot array. The array is Nothing on a default
    ''' instance and must be created (for example with ReDim) before indexing.
    ''' </summary>
    Public Structure InventoryPage
        ''' <summary>
        ''' The header is embedded by value, so each InventoryPage copy carries its own header, and
        ''' changing one copy's header leaves the other unchanged.
        ''' </summary>
        Public Header As SessionRecord
        ''' <summary>
        ''' Arrays are reference types, so copying an InventoryPage shares this array, and element
        ''' changes through either copy are seen by both.
        ''' </summary>
        Public Items() As ItemSlot
    End Structure

    ''' <summary>
    ''' Holds a delegate of any type, an Object target and a SyncHolder. Delegate is bracketed
    ''' because it is a keyword, and the field is typed System.Delegate. Calling through that base
    ''' type needs DynamicInvoke with an Object array, which checks argument count and types only at
    ''' run time.
    ''' </summary>
    Public Structure CallbackEntry
        Public Callback As [Delegate]
        Public Target As Object
        Public Sync As SyncHolder
    End Structure

    ''' <summary>
    ''' Two paths, line and column numbers and a Boolean. LineNo and ColumnNo default to 0 and IsCom
    ''' to False.
    ''' </summary>
    Public Structure PurchaseRecord
        Public FilePath As String
        Public LineNo As Integer
        Public ColumnNo As Integer
        Public ItemPath As String
        Public IsCom As Boolean
    End Structure

    ''' <summary>
    ''' Identifier is a Byte array that stays Nothing until assigned. Copies of the structure share
    ''' that same array. Code is a Short.
    ''' </summary>
    Public Structure PacketPayload
        Public IsSerial As Boolean
        Public FilePath As String
        Public Identifier() As Byte
        Public Code As Short
        Public FileName As String
    End Structure

    ''' <summary>
    ''' Carries a byte array, a separate Short Length and an ItemGrade. Length is not derived from
    ''' Data.Length, so the two can disagree. A reader that walks Data by Length must stop at
    ''' Data.Length - 1. A Short length tops out at 32767.
    ''' </summary>
    Public Structure ChatMessage
        Public Grade As ItemGrade
        Public Data() As Byte
        Public Length As Short
    End Structure

    ''' <summary>
    ''' Stores a delegate together with its arguments as a BufferList(Of Object). The argument count
    ''' and types are therefore matched against the delegate only at run time, when it is invoked.
    ''' </summary>
    Public Structure PendingCallback
        Public Callback As [Delegate]
        Public Arguments As BufferList(Of Object)
    End Structure

    ''' <summary>
    ''' A parameterless, Sub-returning delegate type, so any target method must take no arguments.
    ''' </summary>
    Public Delegate Sub ShutdownHandler()
    ''' <summary>
    ''' ProgressHandler and MessageHandler have the same signature but are distinct delegate types.
    ''' A variable of one cannot be assigned to the other; build a new delegate over the same method
    ''' with AddressOf or a lambda instead.
    ''' </summary>
    Public Delegate Sub ProgressHandler(ByVal value As Object)
    Public Delegate Sub MessageHandler(ByVal value As Object)

    ''' <summary>
    ''' A large flat record of paths, Long handle numbers, dates, flags and two UInteger results.
    ''' The handle fields are Long numbers, not IntPtr. On a default instance the strings are
    ''' Nothing, the Booleans False, the dates Date.MinValue and Status ErrorFlags.Value0.
    ''' </summary>
    Public Structure WorldState
        Public Path As String
        Public NameHandle As Long
        Public LastUpdateDate As Date
        Public Status As ErrorFlags
        Public PrevStatus As Long
        Public OnlineStatus As Long
        Public LocalNode As Long
        Public ProductType As Long
        Public NetworkType As Long
        Public PathExists As Boolean
        ''' <summary>
        ''' UInteger runs 0 through 4294967295. Assigning a negative Integer throws
        ''' OverflowException under default checks, and values above 2147483647 do not fit back into
        ''' an Integer.
        ''' </summary>
        Public Result As UInteger
        Public EditResult As UInteger
        ''' <summary>
        ''' Alignment uses the Rank enum, so its default is Rank.Value0.
        ''' </summary>
        Public Alignment As Rank
        Public Note As String
        Public NodeHandle As Long
        Public LastCheckedDate As Date
        Public ProxyTypeHandle As Long
        Public RunDaysHandle As Long
        Public RunHoursHandle As Long
        Public CalibrationExists As Boolean
        Public StaticTested As Boolean
        Public AutoSearchConfigHandle As Long
        Public LowLevelAccessDisabled As Boolean
    End Structure

    ''' <summary>
    ''' A recursive record: Children lists further PlayerSnapshot values, so snapshots can form a
    ''' tree. Children is Nothing on a default instance, so a walk must test it before descending.
    ''' </summary>
    Public Structure PlayerSnapshot
        Public IsValid As Boolean
        Public Result As ResultCode
        Public Record As AccountRecord
        ''' <summary>
        ''' Each child is a structure value. Editing a snapshot taken out of Children changes only
        ''' that copy until it is stored back.
        ''' </summary>
        Public Children As BufferList(Of PlayerSnapshot)
    End Structure

    ''' <summary>
    ''' A name with an Integer amount. Nothing here stops a negative or zero Amount.
    ''' </summary>
    Public Structure RewardEntry
        Public Name As String
        Public Amount As Integer
    End Structure

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum PortState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Two members, 0 and 1. In Visual Basic CShort(True) is -1, so casting a Boolean straight into
    ''' this type gives -1 (not a member) for True. Map Booleans explicitly instead.
    ''' </summary>
    Public Enum SwitchState As Short
        Value0
        Value1
    End Enum

    ''' <summary>
    ''' Value0 is 0, then Value11 is set to 11 and the next ten members count up implicitly to
    ''' Value21 = 21. Values 1 through 10 are not members: Enum.IsDefined returns False for them and
    ''' ToString shows the bare number.
    ''' </summary>
    Public Enum TimingError As Short
        Value0 = 0
        Value11 = 11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
        Value20
        Value21
    End Enum

    ''' <summary>
    ''' Thirteen implicit members, Value0 = 0 through Value12 = 12.
    ''' </summary>
    Public Enum StageKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
    End Enum

    ''' <summary>
    ''' Code0 through Code11 count up implicitly from 0 to 11. Every negative member has an explicit
    ''' value, so reordering those lines does not change them. The negative side has gaps, for
    ''' example -6 through -100, -135 through -150, -207, -1002 through -1004 and -2912.
    ''' Enum.GetValues orders members by the unsigned bits of their values, so all negative codes
    ''' are listed after the positive ones.
    ''' </summary>
    Public Enum ResultCode As Short
        Code0
        Code1
        Code2
        Code3
        Code4
        Code5
        Code6
        Code7
        Code8
        Code9
        Code10
        Code11

        ''' <summary>
        ''' From here on every member is explicit. A member added after CodeMinus5 without "=" would
        ''' take the previous value plus one, -4, and duplicate CodeMinus4.
        ''' </summary>
        CodeMinus1 = -1
        CodeMinus2 = -2
        CodeMinus3 = -3
        CodeMinus4 = -4
        CodeMinus5 = -5

        ''' <summary>
        ''' -101 through -134 form one contiguous block. The next block, -151 through -154, starts
        ''' after a gap of sixteen values.
        ''' </summary>
        CodeMinus101 = -101
        CodeMinus102 = -102
        CodeMinus103 = -103
        CodeMinus104 = -104
        CodeMinus105 = -105
        CodeMinus106 = -106
        CodeMinus107 = -107
        CodeMinus108 = -108
        CodeMinus109 = -109
        CodeMinus110 = -110
        CodeMinus111 = -111
        CodeMinus112 = -112
        CodeMinus113 = -113
        CodeMinus114 = -114
        CodeMinus115 = -115
        CodeMinus116 = -116
        CodeMinus117 = -117
        CodeMinus118 = -118
        CodeMinus119 = -119
        CodeMinus120 = -120
        CodeMinus121 = -121
        CodeMinus122 = -122
        CodeMinus123 = -123
        CodeMinus124 = -124
        CodeMinus125 = -125
        CodeMinus126 = -126
        CodeMinus127 = -127
        CodeMinus128 = -128
        CodeMinus129 = -129
        CodeMinus130 = -130
        CodeMinus131 = -131
        CodeMinus132 = -132
        CodeMinus133 = -133
        CodeMinus134 = -134
        CodeMinus151 = -151
        CodeMinus152 = -152
        CodeMinus153 = -153
        CodeMinus154 = -154
        ''' <summary>
        ''' Within -201 through -216 only -207 is absent, so a cast of -207 yields an undefined
        ''' ResultCode.
        ''' </summary>
        CodeMinus201 = -201
        CodeMinus202 = -202
        CodeMinus203 = -203
        CodeMinus204 = -204
        CodeMinus205 = -205
        CodeMinus206 = -206
        CodeMinus208 = -208
        CodeMinus209 = -209
        CodeMinus210 = -210
        CodeMinus211 = -211
        CodeMinus212 = -212
        CodeMinus213 = -213
        CodeMinus214 = -214
        CodeMinus215 = -215
        CodeMinus216 = -216
        ''' <summary>
        ''' -301, -352 and -353 stand alone. The contiguous run -401 through -417 follows.
        ''' </summary>
        CodeMinus301 = -301
        CodeMinus352 = -352
        CodeMinus353 = -353
        CodeMinus401 = -401
        CodeMinus402 = -402
        CodeMinus403 = -403
        CodeMinus404 = -404
        CodeMinus405 = -405
        CodeMinus406 = -406
        CodeMinus407 = -407
        CodeMinus408 = -408
        CodeMinus409 = -409
        CodeMinus410 = -410
        CodeMinus411 = -411
        CodeMinus412 = -412
        CodeMinus413 = -413
        CodeMinus414 = -414
        CodeMinus415 = -415
        CodeMinus416 = -416
        CodeMinus417 = -417
        ''' <summary>
        ''' -500 through -505 and -600 through -645 are two contiguous runs with nothing between
        ''' them.
        ''' </summary>
        CodeMinus500 = -500
        CodeMinus501 = -501
        CodeMinus502 = -502
        CodeMinus503 = -503
        CodeMinus504 = -504
        CodeMinus505 = -505
        CodeMinus600 = -600
        CodeMinus601 = -601
        CodeMinus602 = -602
        CodeMinus603 = -603
        CodeMinus604 = -604
        CodeMinus605 = -605
        CodeMinus606 = -606
        CodeMinus607 = -607
        CodeMinus608 = -608
        CodeMinus609 = -609
        CodeMinus610 = -610
        CodeMinus611 = -611
        CodeMinus612 = -612
        CodeMinus613 = -613
        CodeMinus614 = -614
        CodeMinus615 = -615
        CodeMinus616 = -616
        CodeMinus617 = -617
        CodeMinus618 = -618
        CodeMinus619 = -619
        CodeMinus620 = -620
        CodeMinus621 = -621
        CodeMinus622 = -622
        CodeMinus623 = -623
        CodeMinus624 = -624
        CodeMinus625 = -625
        CodeMinus626 = -626
        CodeMinus627 = -627
        CodeMinus628 = -628
        CodeMinus629 = -629
        CodeMinus630 = -630
        CodeMinus631 = -631
        CodeMinus632 = -632
        CodeMinus633 = -633
        CodeMinus634 = -634
        CodeMinus635 = -635
        CodeMinus636 = -636
        CodeMinus637 = -637
        CodeMinus638 = -638
        CodeMinus639 = -639
        CodeMinus640 = -640
        CodeMinus641 = -641
        CodeMinus642 = -642
        CodeMinus643 = -643
        CodeMinus644 = -644
        CodeMinus645 = -645
        ''' <summary>
        ''' -1001 stands alone; -1002 through -1004 are absent before the -1005 through -1008 run.
        ''' </summary>
        CodeMinus1001 = -1001
        CodeMinus1005 = -1005
        CodeMinus1006 = -1006
        CodeMinus1007 = -1007
        CodeMinus1008 = -1008
        ''' <summary>
        ''' -2001 through -2071 run without gaps, seventy-one members in all.
        ''' </summary>
        CodeMinus2001 = -2001
        CodeMinus2002 = -2002
        CodeMinus2003 = -2003
        CodeMinus2004 = -2004
        CodeMinus2005 = -2005
        CodeMinus2006 = -2006
        CodeMinus2007 = -2007
        CodeMinus2008 = -2008
        CodeMinus2009 = -2009
        CodeMinus2010 = -2010
        CodeMinus2011 = -2011
        CodeMinus2012 = -2012
        CodeMinus2013 = -2013
        CodeMinus2014 = -2014
        CodeMinus2015 = -2015
        CodeMinus2016 = -2016
        CodeMinus2017 = -2017
        CodeMinus2018 = -2018
        CodeMinus2019 = -2019
        CodeMinus2020 = -2020
        CodeMinus2021 = -2021
        CodeMinus2022 = -2022
        CodeMinus2023 = -2023
        CodeMinus2024 = -2024
        CodeMinus2025 = -2025
        CodeMinus2026 = -2026
        CodeMinus2027 = -2027
        CodeMinus2028 = -2028
        CodeMinus2029 = -2029
        CodeMinus2030 = -2030
        CodeMinus2031 = -2031
        CodeMinus2032 = -2032
        CodeMinus2033 = -2033
        CodeMinus2034 = -2034
        CodeMinus2035 = -2035
        CodeMinus2036 = -2036
        CodeMinus2037 = -2037
        CodeMinus2038 = -2038
        CodeMinus2039 = -2039
        CodeMinus2040 = -2040
        CodeMinus2041 = -2041
        CodeMinus2042 = -2042
        CodeMinus2043 = -2043
        CodeMinus2044 = -2044
        CodeMinus2045 = -2045
        CodeMinus2046 = -2046
        CodeMinus2047 = -2047
        CodeMinus2048 = -2048
        CodeMinus2049 = -2049
        CodeMinus2050 = -2050
        CodeMinus2051 = -2051
        CodeMinus2052 = -2052
        CodeMinus2053 = -2053
        CodeMinus2054 = -2054
        CodeMinus2055 = -2055
        CodeMinus2056 = -2056
        CodeMinus2057 = -2057
        CodeMinus2058 = -2058
        CodeMinus2059 = -2059
        CodeMinus2060 = -2060
        CodeMinus2061 = -2061
        CodeMinus2062 = -2062
        CodeMinus2063 = -2063
        CodeMinus2064 = -2064
        CodeMinus2065 = -2065
        CodeMinus2066 = -2066
        CodeMinus2067 = -2067
        CodeMinus2068 = -2068
        CodeMinus2069 = -2069
        CodeMinus2070 = -2070
        CodeMinus2071 = -2071
        ''' <summary>
        ''' -2901 through -2916 skip only -2912.
        ''' </summary>
        CodeMinus2901 = -2901
        CodeMinus2902 = -2902
        CodeMinus2903 = -2903
        CodeMinus2904 = -2904
        CodeMinus2905 = -2905
        CodeMinus2906 = -2906
        CodeMinus2907 = -2907
        CodeMinus2908 = -2908
        CodeMinus2909 = -2909
        CodeMinus2910 = -2910
        CodeMinus2911 = -2911
        CodeMinus2913 = -2913
        CodeMinus2914 = -2914
        CodeMinus2915 = -2915
        CodeMinus2916 = -2916
    End Enum

    ''' <summary>
    ''' Mixes positive five-digit codes and explicit negatives. After Code10052 = 10052 the next
    ''' five members count on implicitly, so Code10057 is 10057. Code10063 and Code10072 restart the
    ''' count, giving 10063 through 10066 and 10072 through 10073. Values such as 10058 through
    ''' 10062 and 10067 through 10071 are not members.
    ''' </summary>
    Public Enum ErrorCode As Short
        Code0 = 0
        Code10052 = 10052
        Code10053
        Code10054
        Code10055
        Code10056
        Code10057
        Code10063 = 10063
        Code10064
        Code10065
        Code10066
        Code10072 = 10072
        Code10073
        ''' <summary>
        ''' A member inserted here without a value would take 10074, one past Code10073, not -1.
        ''' Every negative member must keep its explicit value.
        ''' </summary>
        CodeMinus1 = -1
        CodeMinus2 = -2
        CodeMinus3 = -3
        CodeMinus4 = -4
        CodeMinus5 = -5
        CodeMinus6 = -6
        CodeMinus7 = -7
        CodeMinus8 = -8
        CodeMinus9 = -9
        CodeMinus10 = -10
        CodeMinus11 = -11
        CodeMinus12 = -12
        CodeMinus13 = -13
        CodeMinus14 = -14
        CodeMinus15 = -15
        CodeMinus16 = -16
        CodeMinus17 = -17
        CodeMinus18 = -18
        CodeMinus19 = -19
        CodeMinus20 = -20
        CodeMinus21 = -21
        CodeMinus22 = -22
        CodeMinus23 = -23
        CodeMinus24 = -24
        CodeMinus25 = -25
        CodeMinus26 = -26
        CodeMinus27 = -27
        CodeMinus28 = -28
        CodeMinus29 = -29
        CodeMinus30 = -30
        CodeMinus31 = -31
        CodeMinus32 = -32
        CodeMinus33 = -33
        CodeMinus34 = -34
        CodeMinus35 = -35
        CodeMinus36 = -36
        CodeMinus37 = -37
        CodeMinus38 = -38
        CodeMinus39 = -39
        CodeMinus40 = -40
        CodeMinus41 = -41
        CodeMinus42 = -42
        CodeMinus43 = -43
        CodeMinus44 = -44
        CodeMinus45 = -45
        CodeMinus46 = -46
        ''' <summary>
        ''' -47 is skipped between CodeMinus46 and CodeMinus48, so
        ''' Enum.IsDefined(GetType(ErrorCode), CShort(-47)) is False.
        ''' </summary>
        CodeMinus48 = -48
        CodeMinus49 = -49
        CodeMinus50 = -50
        CodeMinus51 = -51
        CodeMinus52 = -52
        CodeMinus53 = -53
        CodeMinus54 = -54
        CodeMinus55 = -55
        CodeMinus56 = -56
        CodeMinus57 = -57
        CodeMinus58 = -58
        CodeMinus59 = -59
        CodeMinus60 = -60
        CodeMinus61 = -61
        CodeMinus62 = -62
        CodeMinus63 = -63
        CodeMinus64 = -64
        CodeMinus65 = -65
        CodeMinus66 = -66
        CodeMinus67 = -67
        CodeMinus68 = -68
        CodeMinus69 = -69
        CodeMinus70 = -70
        CodeMinus71 = -71
        CodeMinus72 = -72
        CodeMinus73 = -73
        CodeMinus74 = -74
        CodeMinus75 = -75
        CodeMinus76 = -76
        CodeMinus77 = -77
        CodeMinus78 = -78
        CodeMinus79 = -79
        CodeMinus80 = -80
        CodeMinus81 = -81
        CodeMinus82 = -82
        CodeMinus83 = -83
        CodeMinus84 = -84
        CodeMinus85 = -85
        CodeMinus86 = -86
        CodeMinus87 = -87
        CodeMinus88 = -88
        CodeMinus89 = -89
        CodeMinus90 = -90
        CodeMinus91 = -91
        CodeMinus92 = -92
        CodeMinus93 = -93
        CodeMinus94 = -94
        CodeMinus95 = -95
        CodeMinus96 = -96
        CodeMinus97 = -97
        CodeMinus98 = -98
        CodeMinus99 = -99
        CodeMinus100 = -100
        CodeMinus101 = -101
        CodeMinus102 = -102
        CodeMinus103 = -103
        CodeMinus104 = -104
        CodeMinus105 = -105
        CodeMinus106 = -106
        CodeMinus107 = -107
        CodeMinus108 = -108
        CodeMinus109 = -109
        CodeMinus110 = -110
        CodeMinus111 = -111
        CodeMinus112 = -112
        CodeMinus113 = -113
        CodeMinus114 = -114
        CodeMinus115 = -115
        CodeMinus116 = -116
        CodeMinus117 = -117
        CodeMinus118 = -118
        CodeMinus119 = -119
        CodeMinus120 = -120
        CodeMinus121 = -121
        CodeMinus122 = -122
        CodeMinus123 = -123
        CodeMinus124 = -124
        CodeMinus125 = -125
        CodeMinus126 = -126
        CodeMinus127 = -127
        CodeMinus128 = -128
        CodeMinus129 = -129
        CodeMinus130 = -130
        CodeMinus131 = -131
        CodeMinus132 = -132
        CodeMinus133 = -133
        CodeMinus134 = -134
        CodeMinus135 = -135
        CodeMinus136 = -136
        CodeMinus137 = -137
        CodeMinus138 = -138
        CodeMinus139 = -139
        CodeMinus140 = -140
        CodeMinus141 = -141
        CodeMinus142 = -142
        CodeMinus143 = -143
        CodeMinus144 = -144
        CodeMinus145 = -145
        CodeMinus146 = -146
        CodeMinus147 = -147
        CodeMinus148 = -148
        CodeMinus149 = -149
        CodeMinus150 = -150
        ''' <summary>
        ''' Names from CodeMinus101 down repeat numbers also used in ResultCode. The two are
        ''' separate types, though, and a cast between them carries only the number.
        ''' </summary>
        CodeMinus151 = -151
        CodeMinus152 = -152
        CodeMinus153 = -153
        CodeMinus154 = -154
        CodeMinus155 = -155
        CodeMinus156 = -156
        CodeMinus157 = -157
        CodeMinus158 = -158
        CodeMinus159 = -159
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum LinkState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum QueueState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum ToggleState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' 535 implicit members, Command0 = 0 through Command534 = 534. A member's name matches its
    ''' value only while the list stays gap-free and in order. Inserting one line in the middle
    ''' shifts every later value by one, so Command300 would become 301.
    ''' </summary>
    Public Enum CommandId As Short
        Command0
        Command1
        Command2
        Command3
        Command4
        Command5
        Command6
        Command7
        Command8
        Command9
        Command10
        Command11
        Command12
        Command13
        Command14
        Command15
        Command16
        Command17
        Command18
        Command19
        Command20
        Command21
        Command22
        Command23
        Command24
        Command25
        Command26
        Command27
        Command28
        Command29
        Command30
        Command31
        Command32
        Command33
        Command34
        Command35
        Command36
        Command37
        Command38
        Command39
        Command40
        Command41
        Command42
        Command43
        Command44
        Command45
        Command46
        Command47
        Command48
        Command49
        Command50
        Command51
        Command52
        Command53
        Command54
        Command55
        Command56
        Command57
        Command58
        Command59
        Command60
        Command61
        Command62
        Command63
        Command64
        Command65
        Command66
        Command67
        Command68
        Command69
        Command70
        Command71
        Command72
        Command73
        Command74
        Command75
        Command76
        Command77
        Command78
        Command79
        Command80
        Command81
        Command82
        Command83
        Command84
        Command85
        Command86
        Command87
        Command88
        Command89
        Command90
        Command91
        Command92
        Command93
        Command94
        Command95
        Command96
        Command97
        Command98
        Command99
        Command100
        Command101
        Command102
        Command103
        Command104
        Command105
        Command106
        Command107
        Command108
        Command109
        Command110
        Command111
        Command112
        Command113
        Command114
        Command115
        Command116
        Command117
        Command118
        Command119
        Command120
        Command121
        Command122
        Command123
        Command124
        Command125
        Command126
        Command127
        Command128
        Command129
        Command130
        Command131
        Command132
        Command133
        Command134
        Command135
        Command136
        Command137
        Command138
        Command139
        Command140
        Command141
        Command142
        Command143
        Command144
        Command145
        Command146
        Command147
        Command148
        Command149
        Command150
        Command151
        Command152
        Command153
        Command154
        Command155
        Command156
        Command157
        Command158
        Command159
        Command160
        Command161
        Command162
        Command163
        Command164
        Command165
        Command166
        Command167
        Command168
        Command169
        Command170
        Command171
        Command172
        Command173
        Command174
        Command175
        Command176
        Command177
        Command178
        Command179
        Command180
        Command181
        Command182
        Command183
        Command184
        Command185
        Command186
        Command187
        Command188
        Command189
        Command190
        Command191
        Command192
        Command193
        Command194
        Command195
        Command196
        Command197
        Command198
        Command199
        Command200
        Command201
        Command202
        Command203
        Command204
        Command205
        Command206
        Command207
        Command208
        Command209
        Command210
        Command211
        Command212
        Command213
        Command214
        Command215
        Command216
        Command217
        Command218
        Command219
        Command220
        Command221
        Command222
        Command223
        Command224
        Command225
        Command226
        Command227
        Command228
        Command229
        Command230
        Command231
        Command232
        Command233
        Command234
        Command235
        Command236
        Command237
        Command238
        Command239
        Command240
        Command241
        Command242
        Command243
        Command244
        Command245
        Command246
        Command247
        Command248
        Command249
        Command250
        Command251
        Command252
        Command253
        Command254
        Command255
        Command256
        Command257
        Command258
        Command259
        Command260
        Command261
        Command262
        Command263
        Command264
        Command265
        Command266
        Command267
        Command268
        Command269
        Command270
        Command271
        Command272
        Command273
        Command274
        Command275
        Command276
        Command277
        Command278
        Command279
        Command280
        Command281
        Command282
        Command283
        Command284
        Command285
        Command286
        Command287
        Command288
        Command289
        Command290
        Command291
        Command292
        Command293
        Command294
        Command295
        Command296
        Command297
        Command298
        Command299
        Command300
        Command301
        Command302
        Command303
        Command304
        Command305
        Command306
        Command307
        Command308
        Command309
        Command310
        Command311
        Command312
        Command313
        Command314
        Command315
        Command316
        Command317
        Command318
        Command319
        Command320
        Command321
        Command322
        Command323
        Command324
        Command325
        Command326
        Command327
        Command328
        Command329
        Command330
        Command331
        Command332
        Command333
        Command334
        Command335
        Command336
        Command337
        Command338
        Command339
        Command340
        Command341
        Command342
        Command343
        Command344
        Command345
        Command346
        Command347
        Command348
        Command349
        Command350
        Command351
        Command352
        Command353
        Command354
        Command355
        Command356
        Command357
        Command358
        Command359
        Command360
        Command361
        Command362
        Command363
        Command364
        Command365
        Command366
        Command367
        Command368
        Command369
        Command370
        Command371
        Command372
        Command373
        Command374
        Command375
        Command376
        Command377
        Command378
        Command379
        Command380
        Command381
        Command382
        Command383
        Command384
        Command385
        Command386
        Command387
        Command388
        Command389
        Command390
        Command391
        Command392
        Command393
        Command394
        Command395
        Command396
        Command397
        Command398
        Command399
        Command400
        Command401
        Command402
        Command403
        Command404
        Command405
        Command406
        Command407
        Command408
        Command409
        Command410
        Command411
        Command412
        Command413
        Command414
        Command415
        Command416
        Command417
        Command418
        Command419
        Command420
        Command421
        Command422
        Command423
        Command424
        Command425
        Command426
        Command427
        Command428
        Command429
        Command430
        Command431
        Command432
        Command433
        Command434
        Command435
        Command436
        Command437
        Command438
        Command439
        Command440
        Command441
        Command442
        Command443
        Command444
        Command445
        Command446
        Command447
        Command448
        Command449
        Command450
        Command451
        Command452
        Command453
        Command454
        Command455
        Command456
        Command457
        Command458
        Command459
        Command460
        Command461
        Command462
        Command463
        Command464
        Command465
        Command466
        Command467
        Command468
        Command469
        Command470
        Command471
        Command472
        Command473
        Command474
        Command475
        Command476
        Command477
        Command478
        Command479
        Command480
        Command481
        Command482
        Command483
        Command484
        Command485
        Command486
        Command487
        Command488
        Command489
        Command490
        Command491
        Command492
        Command493
        Command494
        Command495
        Command496
        Command497
        Command498
        Command499
        Command500
        Command501
        Command502
        Command503
        Command504
        Command505
        Command506
        Command507
        Command508
        Command509
        Command510
        Command511
        Command512
        Command513
        Command514
        Command515
        Command516
        Command517
        Command518
        Command519
        Command520
        Command521
        Command522
        Command523
        Command524
        Command525
        Command526
        Command527
        Command528
        Command529
        Command530
        Command531
        Command532
        Command533
        Command534
    End Enum

    ''' <summary>
    ''' Six implicit members, 0 through 5.
    ''' </summary>
    Public Enum ScanMode As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum PowerState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Twenty implicit members, 0 through 19. MailEntry.Kind uses this type.
    ''' </summary>
    Public Enum MessageKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
    End Enum

    ''' <summary>
    ''' Named Cursor, so inside GameData it hides any imported type of the same name for unqualified
    ''' references. Code in the class that means another Cursor must qualify it. The three members
    ''' are 0 through 2.
    ''' </summary>
    Public Enum Cursor As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Nine implicit members, 0 through 8.
    ''' </summary>
    Public Enum LogLevel As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
    End Enum

    ''' <summary>
    ''' Thirty-one implicit members, Value0 = 0 through Value30 = 30. SettingId spans the same range
    ''' but is a separate type.
    ''' </summary>
    Public Enum FieldId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
        Value20
        Value21
        Value22
        Value23
        Value24
        Value25
        Value26
        Value27
        Value28
        Value29
        Value30
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum TaskState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum AckState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum LockState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Code0 through Code16 are implicit 0 through 16, and Code101 through Code103 are explicit.
    ''' Code32767 equals Short.MaxValue, the largest value the base type allows. A member added
    ''' after it without a value would need 32768 and fails to compile.
    ''' </summary>
    Public Enum ResponseCode As Short
        Code0
        Code1
        Code2
        Code3
        Code4
        Code5
        Code6
        Code7
        Code8
        Code9
        Code10
        Code11
        Code12
        Code13
        Code14
        Code15
        Code16

        Code101 = 101
        Code102 = 102
        Code103 = 103
        Code32767 = 32767
    End Enum

    ''' <summary>
    ''' Seventeen implicit members, 0 through 16.
    ''' </summary>
    Public Enum ColumnId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum PortType As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum UnitType As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Eleven implicit members, 0 through 10.
    ''' </summary>
    Public Enum DeviceKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum TripleState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum SignalState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum ProcessState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Twelve implicit members, 0 through 11. The shared storedDirection field uses this type, so
    ''' it starts at Value0.
    ''' </summary>
    Public Enum Direction As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4. WorldState.Alignment uses this type.
    ''' </summary>
    Public Enum Rank As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Code0 comes first with implicit 0, followed by four explicit negatives. Code1 = 1 then
    ''' restarts the positive count, so Code2 through Code66 are 2 through 66. The explicit "= 1"
    ''' matters: without it Code1 would take CodeMinus1 + 1 = 0 and duplicate Code0.
    ''' </summary>
    Public Enum StatusCode As Short
        Code0
        CodeMinus4 = -4
        CodeMinus3 = -3
        CodeMinus2 = -2
        CodeMinus1 = -1
        Code1 = 1
        Code2
        Code3
        Code4
        Code5
        Code6
        Code7
        Code8
        Code9
        Code10
        Code11
        Code12
        Code13
        Code14
        Code15
        Code16
        Code17
        Code18
        Code19
        Code20
        Code21
        Code22
        Code23
        Code24
        Code25
        Code26
        Code27
        Code28
        Code29
        Code30
        Code31
        Code32
        Code33
        Code34
        Code35
        Code36
        Code37
        Code38
        Code39
        Code40
        Code41
        Code42
        Code43
        Code44
        Code45
        Code46
        Code47
        Code48
        Code49
        Code50
        Code51
        Code52
        Code53
        Code54
        Code55
        Code56
        Code57
        Code58
        Code59
        Code60
        Code61
        Code62
        Code63
        Code64
        Code65
        Code66
        ''' <summary>
        ''' Values 67 through 10000 are not members. Code10001 = 10001 opens a second implicit run
        ''' that ends at Code10053 = 10053.
        ''' </summary>
        Code10001 = 10001
        Code10002
        Code10003
        Code10004
        Code10005
        Code10006
        Code10007
        Code10008
        Code10009
        Code10010
        Code10011
        Code10012
        Code10013
        Code10014
        Code10015
        Code10016
        Code10017
        Code10018
        Code10019
        Code10020
        Code10021
        Code10022
        Code10023
        Code10024
        Code10025
        Code10026
        Code10027
        Code10028
        Code10029
        Code10030
        Code10031
        Code10032
        Code10033
        Code10034
        Code10035
        Code10036
        Code10037
        Code10038
        Code10039
        Code10040
        Code10041
        Code10042
        Code10043
        Code10044
        Code10045
        Code10046
        Code10047
        Code10048
        Code10049
        Code10050
        Code10051
        Code10052
        Code10053
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum FanState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum LampState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Code0 through Code2 are 0 through 2. The twelve negatives, -1 through -12, are explicit, so
    ''' reordering those lines keeps their values.
    ''' </summary>
    Public Enum IoResult As Short
        Code0
        Code1
        Code2
        CodeMinus1 = -1
        CodeMinus2 = -2
        CodeMinus3 = -3
        CodeMinus4 = -4
        CodeMinus5 = -5
        CodeMinus6 = -6
        CodeMinus7 = -7
        CodeMinus8 = -8
        CodeMinus9 = -9
        CodeMinus10 = -10
        CodeMinus11 = -11
        CodeMinus12 = -12
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum DoorState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Value0 through Value79 are implicit 0 through 79. Value81 = 81 skips 80, and the run
    ''' continues implicitly up to Value226 = 226. Each later name matches its value only while that
    ''' single gap and the order are kept.
    ''' </summary>
    Public Enum ParameterId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
        Value20
        Value21
        Value22
        Value23
        Value24
        Value25
        Value26
        Value27
        Value28
        Value29
        Value30
        Value31
        Value32
        Value33
        Value34
        Value35
        Value36
        Value37
        Value38
        Value39
        Value40
        Value41
        Value42
        Value43
        Value44
        Value45
        Value46
        Value47
        Value48
        Value49
        Value50
        Value51
        Value52
        Value53
        Value54
        Value55
        Value56
        Value57
        Value58
        Value59
        Value60
        Value61
        Value62
        Value63
        Value64
        Value65
        Value66
        Value67
        Value68
        Value69
        Value70
        Value71
        Value72
        Value73
        Value74
        Value75
        Value76
        Value77
        Value78
        Value79
        ''' <summary>
        ''' 80 is not a member, so a number 80 cast into this type is undefined.
        ''' </summary>
        Value81 = 81
        Value82
        Value83
        Value84
        Value85
        Value86
        Value87
        Value88
        Value89
        Value90
        Value91
        Value92
        Value93
        Value94
        Value95
        Value96
        Value97
        Value98
        Value99
        Value100
        Value101
        Value102
        Value103
        Value104
        Value105
        Value106
        Value107
        Value108
        Value109
        Value110
        Value111
        Value112
        Value113
        Value114
        Value115
        Value116
        Value117
        Value118
        Value119
        Value120
        Value121
        Value122
        Value123
        Value124
        Value125
        Value126
        Value127
        Value128
        Value129
        Value130
        Value131
        Value132
        Value133
        Value134
        Value135
        Value136
        Value137
        Value138
        Value139
        Value140
        Value141
        Value142
        Value143
        Value144
        Value145
        Value146
        Value147
        Value148
        Value149
        Value150
        Value151
        Value152
        Value153
        Value154
        Value155
        Value156
        Value157
        Value158
        Value159
        Value160
        Value161
        Value162
        Value163
        Value164
        Value165
        Value166
        Value167
        Value168
        Value169
        Value170
        Value171
        Value172
        Value173
        Value174
        Value175
        Value176
        Value177
        Value178
        Value179
        Value180
        Value181
        Value182
        Value183
        Value184
        Value185
        Value186
        Value187
        Value188
        Value189
        Value190
        Value191
        Value192
        Value193
        Value194
        Value195
        Value196
        Value197
        Value198
        Value199
        Value200
        Value201
        Value202
        Value203
        Value204
        Value205
        Value206
        Value207
        Value208
        Value209
        Value210
        Value211
        Value212
        Value213
        Value214
        Value215
        Value216
        Value217
        Value218
        Value219
        Value220
        Value221
        Value222
        Value223
        Value224
        Value225
        Value226
    End Enum

    ''' <summary>
    ''' Six implicit members, 0 through 5.
    ''' </summary>
    Public Enum StageState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' Eighteen implicit members, 0 through 17.
    ''' </summary>
    Public Enum SensorId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
    End Enum

    ''' <summary>
    ''' Eight implicit members, 0 through 7. It is a separate type from ChannelType even where the
    ''' numbers overlap.
    ''' </summary>
    Public Enum ChannelId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum SyncMode As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum RetryMode As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3. AlignKind, declared below, is a separate three-member
    ''' type.
    ''' </summary>
    Public Enum AlignMode As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Eleven implicit members, 0 through 10.
    ''' </summary>
    Public Enum TestKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum ResultKind As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Two members, 0 and 1. As with SwitchState, CShort(True) is -1, so a Boolean needs explicit
    ''' mapping before it is stored here.
    ''' </summary>
    Public Enum OnOff As Short
        Value0
        Value1
    End Enum

    ''' <summary>
    ''' Two members, 0 and 1, with the same Boolean caveat as OnOff.
    ''' </summary>
    Public Enum YesNo As Short
        Value0
        Value1
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum CompareMode As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Six implicit members, 0 through 5.
    ''' </summary>
    Public Enum FileKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' Value0 is implicitly 0 because it comes first, and every other member is explicit. The full
    ''' set is -2, -1, 0, 1, 2 and 3, with no gaps.
    ''' </summary>
    Public Enum SignedState As Short
        Value0
        ValueMinus1 = -1
        ValueMinus2 = -2
        Value1 = 1
        Value2 = 2
        Value3 = 3
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum NodeType As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Six implicit members, 0 through 5.
    ''' </summary>
    Public Enum ProxyType As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4. SetVisibility stores one of these in storedVisibility.
    ''' </summary>
    Public Enum Visibility As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Eight implicit members, 0 through 7.
    ''' </summary>
    Public Enum UpdateStep As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
    End Enum

    ''' <summary>
    ''' Six implicit members, 0 through 5.
    ''' </summary>
    Public Enum PatchState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
    End Enum

    ''' <summary>
    ''' Value0 and Value1 are implicit 0 and 1, and every later member is explicit. The values
    ''' cluster at 101, 111 to 114, 120 to 123, 131 to 133, 200 to 201, 210 to 211, 220 to 222, 230
    ''' to 231 and 10001.
    ''' </summary>
    Public Enum EventKind As Short
        Value0
        Value1
        Value101 = 101
        Value111 = 111
        Value112 = 112
        Value113 = 113
        Value114 = 114
        Value120 = 120
        Value121 = 121
        Value122 = 122
        Value123 = 123
        Value131 = 131
        Value132 = 132
        Value133 = 133
        Value200 = 200
        Value201 = 201
        Value210 = 210
        Value211 = 211
        Value220 = 220
        Value221 = 221
        Value222 = 222
        Value230 = 230
        Value231 = 231
        Value10001 = 10001
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum ServiceState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum ConnectState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum ConfirmState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum JobState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Two members, 0 and 1.
    ''' </summary>
    Public Enum BinaryState As Short
        Value0
        Value1
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum LevelState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Value0 is 0 and ValueMinus1 is -1. Value1 must keep its explicit "= 1": without it, Value1
    ''' would follow -1, become 0 and collide with Value0. Value2 through Value4 then count up to 4.
    ''' </summary>
    Public Enum PortResult As Short
        Value0
        ValueMinus1 = -1
        Value1 = 1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum ReplyState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Ten implicit members, 0 through 9. SetDifficulty stores one of these in storedDifficulty.
    ''' </summary>
    Public Enum Difficulty As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum LoadState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum SourceType As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum TargetType As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' Value0 through Value9 are 0 through 9. Value11 = 11 skips 10, and Value12 and Value13 follow
    ''' as 12 and 13.
    ''' </summary>
    Public Enum ItemStage As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value11 = 11
        Value12
        Value13
    End Enum

    ''' <summary>
    ''' Thirty-one implicit members, 0 through 30.
    ''' </summary>
    Public Enum SettingId As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
        Value20
        Value21
        Value22
        Value23
        Value24
        Value25
        Value26
        Value27
        Value28
        Value29
        Value30
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum HealthState As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Two members, 0 and 1.
    ''' </summary>
    Public Enum CheckState As Short
        Value0
        Value1
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum WaitState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' The same pattern as PortResult: 0 and -1, then Value1 = 1 kept explicit to avoid a second 0,
    ''' then Value2 = 2.
    ''' </summary>
    Public Enum MoveResult As Short
        Value0
        ValueMinus1 = -1
        Value1 = 1
        Value2
    End Enum

    ''' <summary>
    ''' Five implicit members, 0 through 4.
    ''' </summary>
    Public Enum SpeedLevel As Short
        Value0
        Value1
        Value2
        Value3
        Value4
    End Enum

    ''' <summary>
    ''' Value0 is 0 and ValueMinus1 is -1. Value1 = 1 restarts the positive run, which ends at
    ''' Value7 = 7. SerialError covers 0 through 7 as a separate type, so a cast between the two
    ''' keeps only the number.
    ''' </summary>
    Public Enum SerialResult As Short
        Value0
        ValueMinus1 = -1
        Value1 = 1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
    End Enum

    ''' <summary>
    ''' Eight implicit members, 0 through 7.
    ''' </summary>
    Public Enum SerialError As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum ShutterState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum GateState As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Three implicit members, 0 through 2.
    ''' </summary>
    Public Enum TriggerState As Short
        Value0
        Value1
        Value2
    End Enum

    ''' <summary>
    ''' No member has the value 0, so a field of this type starts at 0, which Enum.IsDefined rejects
    ''' and ToString shows as a bare number. Code10001 and Code10002 are 10001 and 10002. Code10005
    ''' restarts at 10005 and runs to 10009. Code20001 opens a run of 114 members that ends at
    ''' Code20114 = 20114.
    ''' </summary>
    Public Enum NoticeCode As Short
        Code10001 = 10001
        Code10002
        Code10005 = 10005
        Code10006
        Code10007
        Code10008
        Code10009
        Code20001 = 20001
        Code20002
        Code20003
        Code20004
        Code20005
        Code20006
        Code20007
        Code20008
        Code20009
        Code20010
        Code20011
        Code20012
        Code20013
        Code20014
        Code20015
        Code20016
        Code20017
        Code20018
        Code20019
        Code20020
        Code20021
        Code20022
        Code20023
        Code20024
        Code20025
        Code20026
        Code20027
        Code20028
        Code20029
        Code20030
        Code20031
        Code20032
        Code20033
        Code20034
        Code20035
        Code20036
        Code20037
        Code20038
        Code20039
        Code20040
        Code20041
        Code20042
        Code20043
        Code20044
        Code20045
        Code20046
        Code20047
        Code20048
        Code20049
        Code20050
        Code20051
        Code20052
        Code20053
        Code20054
        Code20055
        Code20056
        Code20057
        Code20058
        Code20059
        Code20060
        Code20061
        Code20062
        Code20063
        Code20064
        Code20065
        Code20066
        Code20067
        Code20068
        Code20069
        Code20070
        Code20071
        Code20072
        Code20073
        Code20074
        Code20075
        Code20076
        Code20077
        Code20078
        Code20079
        Code20080
        Code20081
        Code20082
        Code20083
        Code20084
        Code20085
        Code20086
        Code20087
        Code20088
        Code20089
        Code20090
        Code20091
        Code20092
        Code20093
        Code20094
        Code20095
        Code20096
        Code20097
        Code20098
        Code20099
        Code20100
        Code20101
        Code20102
        Code20103
        Code20104
        Code20105
        Code20106
        Code20107
        Code20108
        Code20109
        Code20110
        Code20111
        Code20112
        Code20113
        Code20114
    End Enum

    ''' <summary>
    ''' Every number here also appears in EventKind. EventKind additionally has 120, 133, 200, 210,
    ''' 220 and 230, which this type lacks. A cast from EventKind keeps the number, so those six
    ''' become undefined values here. The implicit members follow their explicit predecessors; for
    ''' example, Value112 through Value114 are 112 through 114.
    ''' </summary>
    Public Enum CommandCode As Short
        Value0 = 0
        Value1 = 1
        Value101 = 101
        Value111 = 111
        Value112
        Value113
        Value114
        Value121 = 121
        Value122
        Value123
        Value131 = 131
        Value132
        Value201 = 201
        Value211 = 211
        Value221 = 221
        Value222
        Value231 = 231
        Value10001 = 10001
    End Enum

    ''' <summary>
    ''' Value0 through Value18 are 0 through 18. Value20 skips 19 and runs to Value32 = 32. Value34
    ''' skips 33 and runs to Value81 = 81. Value83 skips 82. Inserting a line inside a run shifts
    ''' only the members up to that run's next explicit value.
    ''' </summary>
    Public Enum PacketKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value20 = 20
        Value21
        Value22
        Value23
        Value24
        Value25
        Value26
        Value27
        Value28
        Value29
        Value30
        Value31
        Value32
        Value34 = 34
        Value35
        Value36
        Value37
        Value38
        Value39
        Value40
        Value41
        Value42
        Value43
        Value44
        Value45
        Value46
        Value47
        Value48
        Value49
        Value50
        Value51
        Value52
        Value53
        Value54
        Value55
        Value56
        Value57
        Value58
        Value59
        Value60
        Value61
        Value62
        Value63
        Value64
        Value65
        Value66
        Value67
        Value68
        Value69
        Value70
        Value71
        Value72
        Value73
        Value74
        Value75
        Value76
        Value77
        Value78
        Value79
        Value80
        Value81
        Value83 = 83
    End Enum

    ''' <summary>
    ''' Value0 through Value27 are 0 through 27. Value29 = 29 skips 28, and the run continues to
    ''' Value43 = 43.
    ''' </summary>
    Public Enum RequestKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
        Value8
        Value9
        Value10
        Value11
        Value12
        Value13
        Value14
        Value15
        Value16
        Value17
        Value18
        Value19
        Value20
        Value21
        Value22
        Value23
        Value24
        Value25
        Value26
        Value27
        Value29 = 29
        Value30
        Value31
        Value32
        Value33
        Value34
        Value35
        Value36
        Value37
        Value38
        Value39
        Value40
        Value41
        Value42
        Value43
    End Enum

    ''' <summary>
    ''' Integer-based. Error1 = -2147483647 is Integer.MinValue + 1, and Ok = 0 is the default of a
    ''' new field.
    ''' </summary>
    Public Enum ComResult As Integer
        Ok = 0
        Error1 = -2147483647
    End Enum

    ''' <summary>
    ''' Long-based. Error1, Error2 and Error3 are Long.MinValue + 1, + 2 and + 3. The L suffix keeps
    ''' each literal a Long, and casting any of these to Integer overflows.
    ''' </summary>
    Public Enum LongResult As Long
        Ok = 0L
        Error1 = -9223372036854775807L
        Error2 = -9223372036854775806L
        Error3 = -9223372036854775805L
    End Enum

    ''' <summary>
    ''' Error1 and Error2 are Integer.MinValue + 1 and + 2. Each name's digit matches its offset
    ''' from MinValue, as in the other Integer and Long status enums here.
    ''' </summary>
    Public Enum ComStatus As Integer
        Ok = 0
        Error1 = -2147483647
        Error2 = -2147483646
    End Enum

    ''' <summary>
    ''' Holds the same two numbers as ComResult but is a separate type, so values need a cast to
    ''' move between them.
    ''' </summary>
    Public Enum ComReply As Integer
        Ok = 0
        Error1 = -2147483647
    End Enum

    ''' <summary>
    ''' Error3 = Integer.MinValue + 3 and Error4 = Integer.MinValue + 4. There are no members for
    ''' offsets 1 and 2.
    ''' </summary>
    Public Enum ComError As Integer
        Ok = 0
        Error3 = -2147483645
        Error4 = -2147483644
    End Enum

    ''' <summary>
    ''' Declared in the order 7, 6, 4, but every value is explicit, so that order does not matter.
    ''' Each value is Integer.MinValue plus the digit in its name.
    ''' </summary>
    Public Enum ComFault As Integer
        Ok = 0
        Error7 = -2147483641
        Error6 = -2147483642
        Error4 = -2147483644
    End Enum

    ''' <summary>
    ''' Explicit 0 through 2. The explicit values keep the numbers fixed even if the lines are
    ''' reordered.
    ''' </summary>
    Public Enum TriState As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
    End Enum

    ''' <summary>
    ''' Error3 through Error8 are Long.MinValue + 3 through + 8. Ok = 0 is the default.
    ''' </summary>
    Public Enum LongStatus As Long
        Ok = 0L
        Error3 = -9223372036854775805L
        Error4 = -9223372036854775804L
        Error5 = -9223372036854775803L
        Error6 = -9223372036854775802L
        Error7 = -9223372036854775801L
        Error8 = -9223372036854775800L
    End Enum

    ''' <summary>
    ''' Error2 through Error8 are Integer.MinValue + 2 through + 8, all consecutive.
    ''' </summary>
    Public Enum IntStatus As Integer
        Ok = 0
        Error2 = -2147483646
        Error3 = -2147483645
        Error4 = -2147483644
        Error5 = -2147483643
        Error6 = -2147483642
        Error7 = -2147483641
        Error8 = -2147483640
    End Enum

    ''' <summary>
    ''' Explicit 0 and 1.
    ''' </summary>
    Public Enum BitState As Short
        Value0 = 0
        Value1 = 1
    End Enum

    ''' <summary>
    ''' Explicit 0 through 3.
    ''' </summary>
    Public Enum QuadState As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
        Value3 = 3
    End Enum

    ''' <summary>
    ''' Value0 is followed by powers of ten from 1000000000 down to 1000000, all within Integer
    ''' range (max 2147483647). Arithmetic that goes past that range, such as Value1000000000 × 10,
    ''' overflows as Integer, so products should be formed in Long.
    ''' </summary>
    Public Enum TimeScale As Integer
        Value0 = 0
        Value1000000000 = 1000000000
        Value100000000 = 100000000
        Value10000000 = 10000000
        Value1000000 = 1000000
    End Enum

    ''' <summary>
    ''' Starts at Action1 = 1, so 0 is not a member and a zero-initialized field is undefined. The
    ''' implicit run ends at Action765 = 765, and each name matches its value only while the list
    ''' stays unbroken.
    ''' </summary>
    Public Enum ActionId As Short
        Action1 = 1
        Action2
        Action3
        Action4
        Action5
        Action6
        Action7
        Action8
        Action9
        Action10
        Action11
        Action12
        Action13
        Action14
        Action15
        Action16
        Action17
        Action18
        Action19
        Action20
        Action21
        Action22
        Action23
        Action24
        Action25
        Action26
        Action27
        Action28
        Action29
        Action30
        Action31
        Action32
        Action33
        Action34
        Action35
        Action36
        Action37
        Action38
        Action39
        Action40
        Action41
        Action42
        Action43
        Action44
        Action45
        Action46
        Action47
        Action48
        Action49
        Action50
        Action51
        Action52
        Action53
        Action54
        Action55
        Action56
        Action57
        Action58
        Action59
        Action60
        Action61
        Action62
        Action63
        Action64
        Action65
        Action66
        Action67
        Action68
        Action69
        Action70
        Action71
        Action72
        Action73
        Action74
        Action75
        Action76
        Action77
        Action78
        Action79
        Action80
        Action81
        Action82
        Action83
        Action84
        Action85
        Action86
        Action87
        Action88
        Action89
        Action90
        Action91
        Action92
        Action93
        Action94
        Action95
        Action96
        Action97
        Action98
        Action99
        Action100
        Action101
        Action102
        Action103
        Action104
        Action105
        Action106
        Action107
        Action108
        Action109
        Action110
        Action111
        Action112
        Action113
        Action114
        Action115
        Action116
        Action117
        Action118
        Action119
        Action120
        Action121
        Action122
        Action123
        Action124
        Action125
        Action126
        Action127
        Action128
        Action129
        Action130
        Action131
        Action132
        Action133
        Action134
        Action135
        Action136
        Action137
        Action138
        Action139
        Action140
        Action141
        Action142
        Action143
        Action144
        Action145
        Action146
        Action147
        Action148
        Action149
        Action150
        Action151
        Action152
        Action153
        Action154
        Action155
        Action156
        Action157
        Action158
        Action159
        Action160
        Action161
        Action162
        Action163
        Action164
        Action165
        Action166
        Action167
        Action168
        Action169
        Action170
        Action171
        Action172
        Action173
        Action174
        Action175
        Action176
        Action177
        Action178
        Action179
        Action180
        Action181
        Action182
        Action183
        Action184
        Action185
        Action186
        Action187
        Action188
        Action189
        Action190
        Action191
        Action192
        Action193
        Action194
        Action195
        Action196
        Action197
        Action198
        Action199
        Action200
        Action201
        Action202
        Action203
        Action204
        Action205
        Action206
        Action207
        Action208
        Action209
        Action210
        Action211
        Action212
        Action213
        Action214
        Action215
        Action216
        Action217
        Action218
        Action219
        Action220
        Action221
        Action222
        Action223
        Action224
        Action225
        Action226
        Action227
        Action228
        Action229
        Action230
        Action231
        Action232
        Action233
        Action234
        Action235
        Action236
        Action237
        Action238
        Action239
        Action240
        Action241
        Action242
        Action243
        Action244
        Action245
        Action246
        Action247
        Action248
        Action249
        Action250
        Action251
        Action252
        Action253
        Action254
        Action255
        Action256
        Action257
        Action258
        Action259
        Action260
        Action261
        Action262
        Action263
        Action264
        Action265
        Action266
        Action267
        Action268
        Action269
        Action270
        Action271
        Action272
        Action273
        Action274
        Action275
        Action276
        Action277
        Action278
        Action279
        Action280
        Action281
        Action282
        Action283
        Action284
        Action285
        Action286
        Action287
        Action288
        Action289
        Action290
        Action291
        Action292
        Action293
        Action294
        Action295
        Action296
        Action297
        Action298
        Action299
        Action300
        Action301
        Action302
        Action303
        Action304
        Action305
        Action306
        Action307
        Action308
        Action309
        Action310
        Action311
        Action312
        Action313
        Action314
        Action315
        Action316
        Action317
        Action318
        Action319
        Action320
        Action321
        Action322
        Action323
        Action324
        Action325
        Action326
        Action327
        Action328
        Action329
        Action330
        Action331
        Action332
        Action333
        Action334
        Action335
        Action336
        Action337
        Action338
        Action339
        Action340
        Action341
        Action342
        Action343
        Action344
        Action345
        Action346
        Action347
        Action348
        Action349
        Action350
        Action351
        Action352
        Action353
        Action354
        Action355
        Action356
        Action357
        Action358
        Action359
        Action360
        Action361
        Action362
        Action363
        Action364
        Action365
        Action366
        Action367
        Action368
        Action369
        Action370
        Action371
        Action372
        Action373
        Action374
        Action375
        Action376
        Action377
        Action378
        Action379
        Action380
        Action381
        Action382
        Action383
        Action384
        Action385
        Action386
        Action387
        Action388
        Action389
        Action390
        Action391
        Action392
        Action393
        Action394
        Action395
        Action396
        Action397
        Action398
        Action399
        Action400
        Action401
        Action402
        Action403
        Action404
        Action405
        Action406
        Action407
        Action408
        Action409
        Action410
        Action411
        Action412
        Action413
        Action414
        Action415
        Action416
        Action417
        Action418
        Action419
        Action420
        Action421
        Action422
        Action423
        Action424
        Action425
        Action426
        Action427
        Action428
        Action429
        Action430
        Action431
        Action432
        Action433
        Action434
        Action435
        Action436
        Action437
        Action438
        Action439
        Action440
        Action441
        Action442
        Action443
        Action444
        Action445
        Action446
        Action447
        Action448
        Action449
        Action450
        Action451
        Action452
        Action453
        Action454
        Action455
        Action456
        Action457
        Action458
        Action459
        Action460
        Action461
        Action462
        Action463
        Action464
        Action465
        Action466
        Action467
        Action468
        Action469
        Action470
        Action471
        Action472
        Action473
        Action474
        Action475
        Action476
        Action477
        Action478
        Action479
        Action480
        Action481
        Action482
        Action483
        Action484
        Action485
        Action486
        Action487
        Action488
        Action489
        Action490
        Action491
        Action492
        Action493
        Action494
        Action495
        Action496
        Action497
        Action498
        Action499
        Action500
        Action501
        Action502
        Action503
        Action504
        Action505
        Action506
        Action507
        Action508
        Action509
        Action510
        Action511
        Action512
        Action513
        Action514
        Action515
        Action516
        Action517
        Action518
        Action519
        Action520
        Action521
        Action522
        Action523
        Action524
        Action525
        Action526
        Action527
        Action528
        Action529
        Action530
        Action531
        Action532
        Action533
        Action534
        Action535
        Action536
        Action537
        Action538
        Action539
        Action540
        Action541
        Action542
        Action543
        Action544
        Action545
        Action546
        Action547
        Action548
        Action549
        Action550
        Action551
        Action552
        Action553
        Action554
        Action555
        Action556
        Action557
        Action558
        Action559
        Action560
        Action561
        Action562
        Action563
        Action564
        Action565
        Action566
        Action567
        Action568
        Action569
        Action570
        Action571
        Action572
        Action573
        Action574
        Action575
        Action576
        Action577
        Action578
        Action579
        Action580
        Action581
        Action582
        Action583
        Action584
        Action585
        Action586
        Action587
        Action588
        Action589
        Action590
        Action591
        Action592
        Action593
        Action594
        Action595
        Action596
        Action597
        Action598
        Action599
        Action600
        Action601
        Action602
        Action603
        Action604
        Action605
        Action606
        Action607
        Action608
        Action609
        Action610
        Action611
        Action612
        Action613
        Action614
        Action615
        Action616
        Action617
        Action618
        Action619
        Action620
        Action621
        Action622
        Action623
        Action624
        Action625
        Action626
        Action627
        Action628
        Action629
        Action630
        Action631
        Action632
        Action633
        Action634
        Action635
        Action636
        Action637
        Action638
        Action639
        Action640
        Action641
        Action642
        Action643
        Action644
        Action645
        Action646
        Action647
        Action648
        Action649
        Action650
        Action651
        Action652
        Action653
        Action654
        Action655
        Action656
        Action657
        Action658
        Action659
        Action660
        Action661
        Action662
        Action663
        Action664
        Action665
        Action666
        Action667
        Action668
        Action669
        Action670
        Action671
        Action672
        Action673
        Action674
        Action675
        Action676
        Action677
        Action678
        Action679
        Action680
        Action681
        Action682
        Action683
        Action684
        Action685
        Action686
        Action687
        Action688
        Action689
        Action690
        Action691
        Action692
        Action693
        Action694
        Action695
        Action696
        Action697
        Action698
        Action699
        Action700
        Action701
        Action702
        Action703
        Action704
        Action705
        Action706
        Action707
        Action708
        Action709
        Action710
        Action711
        Action712
        Action713
        Action714
        Action715
        Action716
        Action717
        Action718
        Action719
        Action720
        Action721
        Action722
        Action723
        Action724
        Action725
        Action726
        Action727
        Action728
        Action729
        Action730
        Action731
        Action732
        Action733
        Action734
        Action735
        Action736
        Action737
        Action738
        Action739
        Action740
        Action741
        Action742
        Action743
        Action744
        Action745
        Action746
        Action747
        Action748
        Action749
        Action750
        Action751
        Action752
        Action753
        Action754
        Action755
        Action756
        Action757
        Action758
        Action759
        Action760
        Action761
        Action762
        Action763
        Action764
        Action765
    End Enum

    ''' <summary>
    ''' Like ActionId, it starts at 1, so a default field holds an undefined 0. The implicit run
    ''' ends at Message2685 = 2685, well within Short range.
    ''' </summary>
    Public Enum MessageId As Short
        Message1 = 1
        Message2
        Message3
        Message4
        Message5
        Message6
        Message7
        Message8
        Message9
        Message10
        Message11
        Message12
        Message13
        Message14
        Message15
        Message16
        Message17
        Message18
        Message19
        Message20
        Message21
        Message22
        Message23
        Message24
        Message25
        Message26
        Message27
        Message28
        Message29
        Message30
        Message31
        Message32
        Message33
        Message34
        Message35
        Message36
        Message37
        Message38
        Message39
        Message40
        Message41
        Message42
        Message43
        Message44
        Message45
        Message46
        Message47
        Message48
        Message49
        Message50
        Message51
        Message52
        Message53
        Message54
        Message55
        Message56
        Message57
        Message58
        Message59
        Message60
        Message61
        Message62
        Message63
        Message64
        Message65
        Message66
        Message67
        Message68
        Message69
        Message70
        Message71
        Message72
        Message73
        Message74
        Message75
        Message76
        Message77
        Message78
        Message79
        Message80
        Message81
        Message82
        Message83
        Message84
        Message85
        Message86
        Message87
        Message88
        Message89
        Message90
        Message91
        Message92
        Message93
        Message94
        Message95
        Message96
        Message97
        Message98
        Message99
        Message100
        Message101
        Message102
        Message103
        Message104
        Message105
        Message106
        Message107
        Message108
        Message109
        Message110
        Message111
        Message112
        Message113
        Message114
        Message115
        Message116
        Message117
        Message118
        Message119
        Message120
        Message121
        Message122
        Message123
        Message124
        Message125
        Message126
        Message127
        Message128
        Message129
        Message130
        Message131
        Message132
        Message133
        Message134
        Message135
        Message136
        Message137
        Message138
        Message139
        Message140
        Message141
        Message142
        Message143
        Message144
        Message145
        Message146
        Message147
        Message148
        Message149
        Message150
        Message151
        Message152
        Message153
        Message154
        Message155
        Message156
        Message157
        Message158
        Message159
        Message160
        Message161
        Message162
        Message163
        Message164
        Message165
        Message166
        Message167
        Message168
        Message169
        Message170
        Message171
        Message172
        Message173
        Message174
        Message175
        Message176
        Message177
        Message178
        Message179
        Message180
        Message181
        Message182
        Message183
        Message184
        Message185
        Message186
        Message187
        Message188
        Message189
        Message190
        Message191
        Message192
        Message193
        Message194
        Message195
        Message196
        Message197
        Message198
        Message199
        Message200
        Message201
        Message202
        Message203
        Message204
        Message205
        Message206
        Message207
        Message208
        Message209
        Message210
        Message211
        Message212
        Message213
        Message214
        Message215
        Message216
        Message217
        Message218
        Message219
        Message220
        Message221
        Message222
        Message223
        Message224
        Message225
        Message226
        Message227
        Message228
        Message229
        Message230
        Message231
        Message232
        Message233
        Message234
        Message235
        Message236
        Message237
        Message238
        Message239
        Message240
        Message241
        Message242
        Message243
        Message244
        Message245
        Message246
        Message247
        Message248
        Message249
        Message250
        Message251
        Message252
        Message253
        Message254
        Message255
        Message256
        Message257
        Message258
        Message259
        Message260
        Message261
        Message262
        Message263
        Message264
        Message265
        Message266
        Message267
        Message268
        Message269
        Message270
        Message271
        Message272
        Message273
        Message274
        Message275
        Message276
        Message277
        Message278
        Message279
        Message280
        Message281
        Message282
        Message283
        Message284
        Message285
        Message286
        Message287
        Message288
        Message289
        Message290
        Message291
        Message292
        Message293
        Message294
        Message295
        Message296
        Message297
        Message298
        Message299
        Message300
        Message301
        Message302
        Message303
        Message304
        Message305
        Message306
        Message307
        Message308
        Message309
        Message310
        Message311
        Message312
        Message313
        Message314
        Message315
        Message316
        Message317
        Message318
        Message319
        Message320
        Message321
        Message322
        Message323
        Message324
        Message325
        Message326
        Message327
        Message328
        Message329
        Message330
        Message331
        Message332
        Message333
        Message334
        Message335
        Message336
        Message337
        Message338
        Message339
        Message340
        Message341
        Message342
        Message343
        Message344
        Message345
        Message346
        Message347
        Message348
        Message349
        Message350
        Message351
        Message352
        Message353
        Message354
        Message355
        Message356
        Message357
        Message358
        Message359
        Message360
        Message361
        Message362
        Message363
        Message364
        Message365
        Message366
        Message367
        Message368
        Message369
        Message370
        Message371
        Message372
        Message373
        Message374
        Message375
        Message376
        Message377
        Message378
        Message379
        Message380
        Message381
        Message382
        Message383
        Message384
        Message385
        Message386
        Message387
        Message388
        Message389
        Message390
        Message391
        Message392
        Message393
        Message394
        Message395
        Message396
        Message397
        Message398
        Message399
        Message400
        Message401
        Message402
        Message403
        Message404
        Message405
        Message406
        Message407
        Message408
        Message409
        Message410
        Message411
        Message412
        Message413
        Message414
        Message415
        Message416
        Message417
        Message418
        Message419
        Message420
        Message421
        Message422
        Message423
        Message424
        Message425
        Message426
        Message427
        Message428
        Message429
        Message430
        Message431
        Message432
        Message433
        Message434
        Message435
        Message436
        Message437
        Message438
        Message439
        Message440
        Message441
        Message442
        Message443
        Message444
        Message445
        Message446
        Message447
        Message448
        Message449
        Message450
        Message451
        Message452
        Message453
        Message454
        Message455
        Message456
        Message457
        Message458
        Message459
        Message460
        Message461
        Message462
        Message463
        Message464
        Message465
        Message466
        Message467
        Message468
        Message469
        Message470
        Message471
        Message472
        Message473
        Message474
        Message475
        Message476
        Message477
        Message478
        Message479
        Message480
        Message481
        Message482
        Message483
        Message484
        Message485
        Message486
        Message487
        Message488
        Message489
        Message490
        Message491
        Message492
        Message493
        Message494
        Message495
        Message496
        Message497
        Message498
        Message499
        Message500
        Message501
        Message502
        Message503
        Message504
        Message505
        Message506
        Message507
        Message508
        Message509
        Message510
        Message511
        Message512
        Message513
        Message514
        Message515
        Message516
        Message517
        Message518
        Message519
        Message520
        Message521
        Message522
        Message523
        Message524
        Message525
        Message526
        Message527
        Message528
        Message529
        Message530
        Message531
        Message532
        Message533
        Message534
        Message535
        Message536
        Message537
        Message538
        Message539
        Message540
        Message541
        Message542
        Message543
        Message544
        Message545
        Message546
        Message547
        Message548
        Message549
        Message550
        Message551
        Message552
        Message553
        Message554
        Message555
        Message556
        Message557
        Message558
        Message559
        Message560
        Message561
        Message562
        Message563
        Message564
        Message565
        Message566
        Message567
        Message568
        Message569
        Message570
        Message571
        Message572
        Message573
        Message574
        Message575
        Message576
        Message577
        Message578
        Message579
        Message580
        Message581
        Message582
        Message583
        Message584
        Message585
        Message586
        Message587
        Message588
        Message589
        Message590
        Message591
        Message592
        Message593
        Message594
        Message595
        Message596
        Message597
        Message598
        Message599
        Message600
        Message601
        Message602
        Message603
        Message604
        Message605
        Message606
        Message607
        Message608
        Message609
        Message610
        Message611
        Message612
        Message613
        Message614
        Message615
        Message616
        Message617
        Message618
        Message619
        Message620
        Message621
        Message622
        Message623
        Message624
        Message625
        Message626
        Message627
        Message628
        Message629
        Message630
        Message631
        Message632
        Message633
        Message634
        Message635
        Message636
        Message637
        Message638
        Message639
        Message640
        Message641
        Message642
        Message643
        Message644
        Message645
        Message646
        Message647
        Message648
        Message649
        Message650
        Message651
        Message652
        Message653
        Message654
        Message655
        Message656
        Message657
        Message658
        Message659
        Message660
        Message661
        Message662
        Message663
        Message664
        Message665
        Message666
        Message667
        Message668
        Message669
        Message670
        Message671
        Message672
        Message673
        Message674
        Message675
        Message676
        Message677
        Message678
        Message679
        Message680
        Message681
        Message682
        Message683
        Message684
        Message685
        Message686
        Message687
        Message688
        Message689
        Message690
        Message691
        Message692
        Message693
        Message694
        Message695
        Message696
        Message697
        Message698
        Message699
        Message700
        Message701
        Message702
        Message703
        Message704
        Message705
        Message706
        Message707
        Message708
        Message709
        Message710
        Message711
        Message712
        Message713
        Message714
        Message715
        Message716
        Message717
        Message718
        Message719
        Message720
        Message721
        Message722
        Message723
        Message724
        Message725
        Message726
        Message727
        Message728
        Message729
        Message730
        Message731
        Message732
        Message733
        Message734
        Message735
        Message736
        Message737
        Message738
        Message739
        Message740
        Message741
        Message742
        Message743
        Message744
        Message745
        Message746
        Message747
        Message748
        Message749
        Message750
        Message751
        Message752
        Message753
        Message754
        Message755
        Message756
        Message757
        Message758
        Message759
        Message760
        Message761
        Message762
        Message763
        Message764
        Message765
        Message766
        Message767
        Message768
        Message769
        Message770
        Message771
        Message772
        Message773
        Message774
        Message775
        Message776
        Message777
        Message778
        Message779
        Message780
        Message781
        Message782
        Message783
        Message784
        Message785
        Message786
        Message787
        Message788
        Message789
        Message790
        Message791
        Message792
        Message793
        Message794
        Message795
        Message796
        Message797
        Message798
        Message799
        Message800
        Message801
        Message802
        Message803
        Message804
        Message805
        Message806
        Message807
        Message808
        Message809
        Message810
        Message811
        Message812
        Message813
        Message814
        Message815
        Message816
        Message817
        Message818
        Message819
        Message820
        Message821
        Message822
        Message823
        Message824
        Message825
        Message826
        Message827
        Message828
        Message829
        Message830
        Message831
        Message832
        Message833
        Message834
        Message835
        Message836
        Message837
        Message838
        Message839
        Message840
        Message841
        Message842
        Message843
        Message844
        Message845
        Message846
        Message847
        Message848
        Message849
        Message850
        Message851
        Message852
        Message853
        Message854
        Message855
        Message856
        Message857
        Message858
        Message859
        Message860
        Message861
        Message862
        Message863
        Message864
        Message865
        Message866
        Message867
        Message868
        Message869
        Message870
        Message871
        Message872
        Message873
        Message874
        Message875
        Message876
        Message877
        Message878
        Message879
        Message880
        Message881
        Message882
        Message883
        Message884
        Message885
        Message886
        Message887
        Message888
        Message889
        Message890
        Message891
        Message892
        Message893
        Message894
        Message895
        Message896
        Message897
        Message898
        Message899
        Message900
        Message901
        Message902
        Message903
        Message904
        Message905
        Message906
        Message907
        Message908
        Message909
        Message910
        Message911
        Message912
        Message913
        Message914
        Message915
        Message916
        Message917
        Message918
        Message919
        Message920
        Message921
        Message922
        Message923
        Message924
        Message925
        Message926
        Message927
        Message928
        Message929
        Message930
        Message931
        Message932
        Message933
        Message934
        Message935
        Message936
        Message937
        Message938
        Message939
        Message940
        Message941
        Message942
        Message943
        Message944
        Message945
        Message946
        Message947
        Message948
        Message949
        Message950
        Message951
        Message952
        Message953
        Message954
        Message955
        Message956
        Message957
        Message958
        Message959
        Message960
        Message961
        Message962
        Message963
        Message964
        Message965
        Message966
        Message967
        Message968
        Message969
        Message970
        Message971
        Message972
        Message973
        Message974
        Message975
        Message976
        Message977
        Message978
        Message979
        Message980
        Message981
        Message982
        Message983
        Message984
        Message985
        Message986
        Message987
        Message988
        Message989
        Message990
        Message991
        Message992
        Message993
        Message994
        Message995
        Message996
        Message997
        Message998
        Message999
        Message1000
        Message1001
        Message1002
        Message1003
        Message1004
        Message1005
        Message1006
        Message1007
        Message1008
        Message1009
        Message1010
        Message1011
        Message1012
        Message1013
        Message1014
        Message1015
        Message1016
        Message1017
        Message1018
        Message1019
        Message1020
        Message1021
        Message1022
        Message1023
        Message1024
        Message1025
        Message1026
        Message1027
        Message1028
        Message1029
        Message1030
        Message1031
        Message1032
        Message1033
        Message1034
        Message1035
        Message1036
        Message1037
        Message1038
        Message1039
        Message1040
        Message1041
        Message1042
        Message1043
        Message1044
        Message1045
        Message1046
        Message1047
        Message1048
        Message1049
        Message1050
        Message1051
        Message1052
        Message1053
        Message1054
        Message1055
        Message1056
        Message1057
        Message1058
        Message1059
        Message1060
        Message1061
        Message1062
        Message1063
        Message1064
        Message1065
        Message1066
        Message1067
        Message1068
        Message1069
        Message1070
        Message1071
        Message1072
        Message1073
        Message1074
        Message1075
        Message1076
        Message1077
        Message1078
        Message1079
        Message1080
        Message1081
        Message1082
        Message1083
        Message1084
        Message1085
        Message1086
        Message1087
        Message1088
        Message1089
        Message1090
        Message1091
        Message1092
        Message1093
        Message1094
        Message1095
        Message1096
        Message1097
        Message1098
        Message1099
        Message1100
        Message1101
        Message1102
        Message1103
        Message1104
        Message1105
        Message1106
        Message1107
        Message1108
        Message1109
        Message1110
        Message1111
        Message1112
        Message1113
        Message1114
        Message1115
        Message1116
        Message1117
        Message1118
        Message1119
        Message1120
        Message1121
        Message1122
        Message1123
        Message1124
        Message1125
        Message1126
        Message1127
        Message1128
        Message1129
        Message1130
        Message1131
        Message1132
        Message1133
        Message1134
        Message1135
        Message1136
        Message1137
        Message1138
        Message1139
        Message1140
        Message1141
        Message1142
        Message1143
        Message1144
        Message1145
        Message1146
        Message1147
        Message1148
        Message1149
        Message1150
        Message1151
        Message1152
        Message1153
        Message1154
        Message1155
        Message1156
        Message1157
        Message1158
        Message1159
        Message1160
        Message1161
        Message1162
        Message1163
        Message1164
        Message1165
        Message1166
        Message1167
        Message1168
        Message1169
        Message1170
        Message1171
        Message1172
        Message1173
        Message1174
        Message1175
        Message1176
        Message1177
        Message1178
        Message1179
        Message1180
        Message1181
        Message1182
        Message1183
        Message1184
        Message1185
        Message1186
        Message1187
        Message1188
        Message1189
        Message1190
        Message1191
        Message1192
        Message1193
        Message1194
        Message1195
        Message1196
        Message1197
        Message1198
        Message1199
        Message1200
        Message1201
        Message1202
        Message1203
        Message1204
        Message1205
        Message1206
        Message1207
        Message1208
        Message1209
        Message1210
        Message1211
        Message1212
        Message1213
        Message1214
        Message1215
        Message1216
        Message1217
        Message1218
        Message1219
        Message1220
        Message1221
        Message1222
        Message1223
        Message1224
        Message1225
        Message1226
        Message1227
        Message1228
        Message1229
        Message1230
        Message1231
        Message1232
        Message1233
        Message1234
        Message1235
        Message1236
        Message1237
        Message1238
        Message1239
        Message1240
        Message1241
        Message1242
        Message1243
        Message1244
        Message1245
        Message1246
        Message1247
        Message1248
        Message1249
        Message1250
        Message1251
        Message1252
        Message1253
        Message1254
        Message1255
        Message1256
        Message1257
        Message1258
        Message1259
        Message1260
        Message1261
        Message1262
        Message1263
        Message1264
        Message1265
        Message1266
        Message1267
        Message1268
        Message1269
        Message1270
        Message1271
        Message1272
        Message1273
        Message1274
        Message1275
        Message1276
        Message1277
        Message1278
        Message1279
        Message1280
        Message1281
        Message1282
        Message1283
        Message1284
        Message1285
        Message1286
        Message1287
        Message1288
        Message1289
        Message1290
        Message1291
        Message1292
        Message1293
        Message1294
        Message1295
        Message1296
        Message1297
        Message1298
        Message1299
        Message1300
        Message1301
        Message1302
        Message1303
        Message1304
        Message1305
        Message1306
        Message1307
        Message1308
        Message1309
        Message1310
        Message1311
        Message1312
        Message1313
        Message1314
        Message1315
        Message1316
        Message1317
        Message1318
        Message1319
        Message1320
        Message1321
        Message1322
        Message1323
        Message1324
        Message1325
        Message1326
        Message1327
        Message1328
        Message1329
        Message1330
        Message1331
        Message1332
        Message1333
        Message1334
        Message1335
        Message1336
        Message1337
        Message1338
        Message1339
        Message1340
        Message1341
        Message1342
        Message1343
        Message1344
        Message1345
        Message1346
        Message1347
        Message1348
        Message1349
        Message1350
        Message1351
        Message1352
        Message1353
        Message1354
        Message1355
        Message1356
        Message1357
        Message1358
        Message1359
        Message1360
        Message1361
        Message1362
        Message1363
        Message1364
        Message1365
        Message1366
        Message1367
        Message1368
        Message1369
        Message1370
        Message1371
        Message1372
        Message1373
        Message1374
        Message1375
        Message1376
        Message1377
        Message1378
        Message1379
        Message1380
        Message1381
        Message1382
        Message1383
        Message1384
        Message1385
        Message1386
        Message1387
        Message1388
        Message1389
        Message1390
        Message1391
        Message1392
        Message1393
        Message1394
        Message1395
        Message1396
        Message1397
        Message1398
        Message1399
        Message1400
        Message1401
        Message1402
        Message1403
        Message1404
        Message1405
        Message1406
        Message1407
        Message1408
        Message1409
        Message1410
        Message1411
        Message1412
        Message1413
        Message1414
        Message1415
        Message1416
        Message1417
        Message1418
        Message1419
        Message1420
        Message1421
        Message1422
        Message1423
        Message1424
        Message1425
        Message1426
        Message1427
        Message1428
        Message1429
        Message1430
        Message1431
        Message1432
        Message1433
        Message1434
        Message1435
        Message1436
        Message1437
        Message1438
        Message1439
        Message1440
        Message1441
        Message1442
        Message1443
        Message1444
        Message1445
        Message1446
        Message1447
        Message1448
        Message1449
        Message1450
        Message1451
        Message1452
        Message1453
        Message1454
        Message1455
        Message1456
        Message1457
        Message1458
        Message1459
        Message1460
        Message1461
        Message1462
        Message1463
        Message1464
        Message1465
        Message1466
        Message1467
        Message1468
        Message1469
        Message1470
        Message1471
        Message1472
        Message1473
        Message1474
        Message1475
        Message1476
        Message1477
        Message1478
        Message1479
        Message1480
        Message1481
        Message1482
        Message1483
        Message1484
        Message1485
        Message1486
        Message1487
        Message1488
        Message1489
        Message1490
        Message1491
        Message1492
        Message1493
        Message1494
        Message1495
        Message1496
        Message1497
        Message1498
        Message1499
        Message1500
        Message1501
        Message1502
        Message1503
        Message1504
        Message1505
        Message1506
        Message1507
        Message1508
        Message1509
        Message1510
        Message1511
        Message1512
        Message1513
        Message1514
        Message1515
        Message1516
        Message1517
        Message1518
        Message1519
        Message1520
        Message1521
        Message1522
        Message1523
        Message1524
        Message1525
        Message1526
        Message1527
        Message1528
        Message1529
        Message1530
        Message1531
        Message1532
        Message1533
        Message1534
        Message1535
        Message1536
        Message1537
        Message1538
        Message1539
        Message1540
        Message1541
        Message1542
        Message1543
        Message1544
        Message1545
        Message1546
        Message1547
        Message1548
        Message1549
        Message1550
        Message1551
        Message1552
        Message1553
        Message1554
        Message1555
        Message1556
        Message1557
        Message1558
        Message1559
        Message1560
        Message1561
        Message1562
        Message1563
        Message1564
        Message1565
        Message1566
        Message1567
        Message1568
        Message1569
        Message1570
        Message1571
        Message1572
        Message1573
        Message1574
        Message1575
        Message1576
        Message1577
        Message1578
        Message1579
        Message1580
        Message1581
        Message1582
        Message1583
        Message1584
        Message1585
        Message1586
        Message1587
        Message1588
        Message1589
        Message1590
        Message1591
        Message1592
        Message1593
        Message1594
        Message1595
        Message1596
        Message1597
        Message1598
        Message1599
        Message1600
        Message1601
        Message1602
        Message1603
        Message1604
        Message1605
        Message1606
        Message1607
        Message1608
        Message1609
        Message1610
        Message1611
        Message1612
        Message1613
        Message1614
        Message1615
        Message1616
        Message1617
        Message1618
        Message1619
        Message1620
        Message1621
        Message1622
        Message1623
        Message1624
        Message1625
        Message1626
        Message1627
        Message1628
        Message1629
        Message1630
        Message1631
        Message1632
        Message1633
        Message1634
        Message1635
        Message1636
        Message1637
        Message1638
        Message1639
        Message1640
        Message1641
        Message1642
        Message1643
        Message1644
        Message1645
        Message1646
        Message1647
        Message1648
        Message1649
        Message1650
        Message1651
        Message1652
        Message1653
        Message1654
        Message1655
        Message1656
        Message1657
        Message1658
        Message1659
        Message1660
        Message1661
        Message1662
        Message1663
        Message1664
        Message1665
        Message1666
        Message1667
        Message1668
        Message1669
        Message1670
        Message1671
        Message1672
        Message1673
        Message1674
        Message1675
        Message1676
        Message1677
        Message1678
        Message1679
        Message1680
        Message1681
        Message1682
        Message1683
        Message1684
        Message1685
        Message1686
        Message1687
        Message1688
        Message1689
        Message1690
        Message1691
        Message1692
        Message1693
        Message1694
        Message1695
        Message1696
        Message1697
        Message1698
        Message1699
        Message1700
        Message1701
        Message1702
        Message1703
        Message1704
        Message1705
        Message1706
        Message1707
        Message1708
        Message1709
        Message1710
        Message1711
        Message1712
        Message1713
        Message1714
        Message1715
        Message1716
        Message1717
        Message1718
        Message1719
        Message1720
        Message1721
        Message1722
        Message1723
        Message1724
        Message1725
        Message1726
        Message1727
        Message1728
        Message1729
        Message1730
        Message1731
        Message1732
        Message1733
        Message1734
        Message1735
        Message1736
        Message1737
        Message1738
        Message1739
        Message1740
        Message1741
        Message1742
        Message1743
        Message1744
        Message1745
        Message1746
        Message1747
        Message1748
        Message1749
        Message1750
        Message1751
        Message1752
        Message1753
        Message1754
        Message1755
        Message1756
        Message1757
        Message1758
        Message1759
        Message1760
        Message1761
        Message1762
        Message1763
        Message1764
        Message1765
        Message1766
        Message1767
        Message1768
        Message1769
        Message1770
        Message1771
        Message1772
        Message1773
        Message1774
        Message1775
        Message1776
        Message1777
        Message1778
        Message1779
        Message1780
        Message1781
        Message1782
        Message1783
        Message1784
        Message1785
        Message1786
        Message1787
        Message1788
        Message1789
        Message1790
        Message1791
        Message1792
        Message1793
        Message1794
        Message1795
        Message1796
        Message1797
        Message1798
        Message1799
        Message1800
        Message1801
        Message1802
        Message1803
        Message1804
        Message1805
        Message1806
        Message1807
        Message1808
        Message1809
        Message1810
        Message1811
        Message1812
        Message1813
        Message1814
        Message1815
        Message1816
        Message1817
        Message1818
        Message1819
        Message1820
        Message1821
        Message1822
        Message1823
        Message1824
        Message1825
        Message1826
        Message1827
        Message1828
        Message1829
        Message1830
        Message1831
        Message1832
        Message1833
        Message1834
        Message1835
        Message1836
        Message1837
        Message1838
        Message1839
        Message1840
        Message1841
        Message1842
        Message1843
        Message1844
        Message1845
        Message1846
        Message1847
        Message1848
        Message1849
        Message1850
        Message1851
        Message1852
        Message1853
        Message1854
        Message1855
        Message1856
        Message1857
        Message1858
        Message1859
        Message1860
        Message1861
        Message1862
        Message1863
        Message1864
        Message1865
        Message1866
        Message1867
        Message1868
        Message1869
        Message1870
        Message1871
        Message1872
        Message1873
        Message1874
        Message1875
        Message1876
        Message1877
        Message1878
        Message1879
        Message1880
        Message1881
        Message1882
        Message1883
        Message1884
        Message1885
        Message1886
        Message1887
        Message1888
        Message1889
        Message1890
        Message1891
        Message1892
        Message1893
        Message1894
        Message1895
        Message1896
        Message1897
        Message1898
        Message1899
        Message1900
        Message1901
        Message1902
        Message1903
        Message1904
        Message1905
        Message1906
        Message1907
        Message1908
        Message1909
        Message1910
        Message1911
        Message1912
        Message1913
        Message1914
        Message1915
        Message1916
        Message1917
        Message1918
        Message1919
        Message1920
        Message1921
        Message1922
        Message1923
        Message1924
        Message1925
        Message1926
        Message1927
        Message1928
        Message1929
        Message1930
        Message1931
        Message1932
        Message1933
        Message1934
        Message1935
        Message1936
        Message1937
        Message1938
        Message1939
        Message1940
        Message1941
        Message1942
        Message1943
        Message1944
        Message1945
        Message1946
        Message1947
        Message1948
        Message1949
        Message1950
        Message1951
        Message1952
        Message1953
        Message1954
        Message1955
        Message1956
        Message1957
        Message1958
        Message1959
        Message1960
        Message1961
        Message1962
        Message1963
        Message1964
        Message1965
        Message1966
        Message1967
        Message1968
        Message1969
        Message1970
        Message1971
        Message1972
        Message1973
        Message1974
        Message1975
        Message1976
        Message1977
        Message1978
        Message1979
        Message1980
        Message1981
        Message1982
        Message1983
        Message1984
        Message1985
        Message1986
        Message1987
        Message1988
        Message1989
        Message1990
        Message1991
        Message1992
        Message1993
        Message1994
        Message1995
        Message1996
        Message1997
        Message1998
        Message1999
        Message2000
        Message2001
        Message2002
        Message2003
        Message2004
        Message2005
        Message2006
        Message2007
        Message2008
        Message2009
        Message2010
        Message2011
        Message2012
        Message2013
        Message2014
        Message2015
        Message2016
        Message2017
        Message2018
        Message2019
        Message2020
        Message2021
        Message2022
        Message2023
        Message2024
        Message2025
        Message2026
        Message2027
        Message2028
        Message2029
        Message2030
        Message2031
        Message2032
        Message2033
        Message2034
        Message2035
        Message2036
        Message2037
        Message2038
        Message2039
        Message2040
        Message2041
        Message2042
        Message2043
        Message2044
        Message2045
        Message2046
        Message2047
        Message2048
        Message2049
        Message2050
        Message2051
        Message2052
        Message2053
        Message2054
        Message2055
        Message2056
        Message2057
        Message2058
        Message2059
        Message2060
        Message2061
        Message2062
        Message2063
        Message2064
        Message2065
        Message2066
        Message2067
        Message2068
        Message2069
        Message2070
        Message2071
        Message2072
        Message2073
        Message2074
        Message2075
        Message2076
        Message2077
        Message2078
        Message2079
        Message2080
        Message2081
        Message2082
        Message2083
        Message2084
        Message2085
        Message2086
        Message2087
        Message2088
        Message2089
        Message2090
        Message2091
        Message2092
        Message2093
        Message2094
        Message2095
        Message2096
        Message2097
        Message2098
        Message2099
        Message2100
        Message2101
        Message2102
        Message2103
        Message2104
        Message2105
        Message2106
        Message2107
        Message2108
        Message2109
        Message2110
        Message2111
        Message2112
        Message2113
        Message2114
        Message2115
        Message2116
        Message2117
        Message2118
        Message2119
        Message2120
        Message2121
        Message2122
        Message2123
        Message2124
        Message2125
        Message2126
        Message2127
        Message2128
        Message2129
        Message2130
        Message2131
        Message2132
        Message2133
        Message2134
        Message2135
        Message2136
        Message2137
        Message2138
        Message2139
        Message2140
        Message2141
        Message2142
        Message2143
        Message2144
        Message2145
        Message2146
        Message2147
        Message2148
        Message2149
        Message2150
        Message2151
        Message2152
        Message2153
        Message2154
        Message2155
        Message2156
        Message2157
        Message2158
        Message2159
        Message2160
        Message2161
        Message2162
        Message2163
        Message2164
        Message2165
        Message2166
        Message2167
        Message2168
        Message2169
        Message2170
        Message2171
        Message2172
        Message2173
        Message2174
        Message2175
        Message2176
        Message2177
        Message2178
        Message2179
        Message2180
        Message2181
        Message2182
        Message2183
        Message2184
        Message2185
        Message2186
        Message2187
        Message2188
        Message2189
        Message2190
        Message2191
        Message2192
        Message2193
        Message2194
        Message2195
        Message2196
        Message2197
        Message2198
        Message2199
        Message2200
        Message2201
        Message2202
        Message2203
        Message2204
        Message2205
        Message2206
        Message2207
        Message2208
        Message2209
        Message2210
        Message2211
        Message2212
        Message2213
        Message2214
        Message2215
        Message2216
        Message2217
        Message2218
        Message2219
        Message2220
        Message2221
        Message2222
        Message2223
        Message2224
        Message2225
        Message2226
        Message2227
        Message2228
        Message2229
        Message2230
        Message2231
        Message2232
        Message2233
        Message2234
        Message2235
        Message2236
        Message2237
        Message2238
        Message2239
        Message2240
        Message2241
        Message2242
        Message2243
        Message2244
        Message2245
        Message2246
        Message2247
        Message2248
        Message2249
        Message2250
        Message2251
        Message2252
        Message2253
        Message2254
        Message2255
        Message2256
        Message2257
        Message2258
        Message2259
        Message2260
        Message2261
        Message2262
        Message2263
        Message2264
        Message2265
        Message2266
        Message2267
        Message2268
        Message2269
        Message2270
        Message2271
        Message2272
        Message2273
        Message2274
        Message2275
        Message2276
        Message2277
        Message2278
        Message2279
        Message2280
        Message2281
        Message2282
        Message2283
        Message2284
        Message2285
        Message2286
        Message2287
        Message2288
        Message2289
        Message2290
        Message2291
        Message2292
        Message2293
        Message2294
        Message2295
        Message2296
        Message2297
        Message2298
        Message2299
        Message2300
        Message2301
        Message2302
        Message2303
        Message2304
        Message2305
        Message2306
        Message2307
        Message2308
        Message2309
        Message2310
        Message2311
        Message2312
        Message2313
        Message2314
        Message2315
        Message2316
        Message2317
        Message2318
        Message2319
        Message2320
        Message2321
        Message2322
        Message2323
        Message2324
        Message2325
        Message2326
        Message2327
        Message2328
        Message2329
        Message2330
        Message2331
        Message2332
        Message2333
        Message2334
        Message2335
        Message2336
        Message2337
        Message2338
        Message2339
        Message2340
        Message2341
        Message2342
        Message2343
        Message2344
        Message2345
        Message2346
        Message2347
        Message2348
        Message2349
        Message2350
        Message2351
        Message2352
        Message2353
        Message2354
        Message2355
        Message2356
        Message2357
        Message2358
        Message2359
        Message2360
        Message2361
        Message2362
        Message2363
        Message2364
        Message2365
        Message2366
        Message2367
        Message2368
        Message2369
        Message2370
        Message2371
        Message2372
        Message2373
        Message2374
        Message2375
        Message2376
        Message2377
        Message2378
        Message2379
        Message2380
        Message2381
        Message2382
        Message2383
        Message2384
        Message2385
        Message2386
        Message2387
        Message2388
        Message2389
        Message2390
        Message2391
        Message2392
        Message2393
        Message2394
        Message2395
        Message2396
        Message2397
        Message2398
        Message2399
        Message2400
        Message2401
        Message2402
        Message2403
        Message2404
        Message2405
        Message2406
        Message2407
        Message2408
        Message2409
        Message2410
        Message2411
        Message2412
        Message2413
        Message2414
        Message2415
        Message2416
        Message2417
        Message2418
        Message2419
        Message2420
        Message2421
        Message2422
        Message2423
        Message2424
        Message2425
        Message2426
        Message2427
        Message2428
        Message2429
        Message2430
        Message2431
        Message2432
        Message2433
        Message2434
        Message2435
        Message2436
        Message2437
        Message2438
        Message2439
        Message2440
        Message2441
        Message2442
        Message2443
        Message2444
        Message2445
        Message2446
        Message2447
        Message2448
        Message2449
        Message2450
        Message2451
        Message2452
        Message2453
        Message2454
        Message2455
        Message2456
        Message2457
        Message2458
        Message2459
        Message2460
        Message2461
        Message2462
        Message2463
        Message2464
        Message2465
        Message2466
        Message2467
        Message2468
        Message2469
        Message2470
        Message2471
        Message2472
        Message2473
        Message2474
        Message2475
        Message2476
        Message2477
        Message2478
        Message2479
        Message2480
        Message2481
        Message2482
        Message2483
        Message2484
        Message2485
        Message2486
        Message2487
        Message2488
        Message2489
        Message2490
        Message2491
        Message2492
        Message2493
        Message2494
        Message2495
        Message2496
        Message2497
        Message2498
        Message2499
        Message2500
        Message2501
        Message2502
        Message2503
        Message2504
        Message2505
        Message2506
        Message2507
        Message2508
        Message2509
        Message2510
        Message2511
        Message2512
        Message2513
        Message2514
        Message2515
        Message2516
        Message2517
        Message2518
        Message2519
        Message2520
        Message2521
        Message2522
        Message2523
        Message2524
        Message2525
        Message2526
        Message2527
        Message2528
        Message2529
        Message2530
        Message2531
        Message2532
        Message2533
        Message2534
        Message2535
        Message2536
        Message2537
        Message2538
        Message2539
        Message2540
        Message2541
        Message2542
        Message2543
        Message2544
        Message2545
        Message2546
        Message2547
        Message2548
        Message2549
        Message2550
        Message2551
        Message2552
        Message2553
        Message2554
        Message2555
        Message2556
        Message2557
        Message2558
        Message2559
        Message2560
        Message2561
        Message2562
        Message2563
        Message2564
        Message2565
        Message2566
        Message2567
        Message2568
        Message2569
        Message2570
        Message2571
        Message2572
        Message2573
        Message2574
        Message2575
        Message2576
        Message2577
        Message2578
        Message2579
        Message2580
        Message2581
        Message2582
        Message2583
        Message2584
        Message2585
        Message2586
        Message2587
        Message2588
        Message2589
        Message2590
        Message2591
        Message2592
        Message2593
        Message2594
        Message2595
        Message2596
        Message2597
        Message2598
        Message2599
        Message2600
        Message2601
        Message2602
        Message2603
        Message2604
        Message2605
        Message2606
        Message2607
        Message2608
        Message2609
        Message2610
        Message2611
        Message2612
        Message2613
        Message2614
        Message2615
        Message2616
        Message2617
        Message2618
        Message2619
        Message2620
        Message2621
        Message2622
        Message2623
        Message2624
        Message2625
        Message2626
        Message2627
        Message2628
        Message2629
        Message2630
        Message2631
        Message2632
        Message2633
        Message2634
        Message2635
        Message2636
        Message2637
        Message2638
        Message2639
        Message2640
        Message2641
        Message2642
        Message2643
        Message2644
        Message2645
        Message2646
        Message2647
        Message2648
        Message2649
        Message2650
        Message2651
        Message2652
        Message2653
        Message2654
        Message2655
        Message2656
        Message2657
        Message2658
        Message2659
        Message2660
        Message2661
        Message2662
        Message2663
        Message2664
        Message2665
        Message2666
        Message2667
        Message2668
        Message2669
        Message2670
        Message2671
        Message2672
        Message2673
        Message2674
        Message2675
        Message2676
        Message2677
        Message2678
        Message2679
        Message2680
        Message2681
        Message2682
        Message2683
        Message2684
        Message2685
    End Enum

    ''' <summary>
    ''' Integer-based because several values exceed Short.MaxValue, for example Utf8 = 65001 and
    ''' EucJp = 51932. The positive values are code page numbers matching the member names, usable
    ''' with System.Text.Encoding.GetEncoding. None = -1 is not a code page, so it has to be handled
    ''' before any such call.
    ''' </summary>
    Public Enum CodePage As Integer
        None = -1
        [Default] = 0
        ShiftJis = 932
        Utf8 = 65001
        Unicode = 1200
        EucJp = 51932
        Iso2022Jp = 50220
        Ascii = 20127
    End Enum

    ''' <summary>
    ''' Integer-based and without the Flags attribute. -11 through 0 are consecutive. The positive
    ''' members are the single bits 1, 2, 4 and 16 through 32768 (8 is absent), then 32769 through
    ''' 32774. Without the attribute, ToString on a combined value such as 1 Or 16 = 17 prints "17";
    ''' single bits are still testable with And, as in (x And ErrorFlags.Value16) &lt;&gt; 0.
    ''' </summary>
    Public Enum ErrorFlags As Integer
        ValueMinus11 = -11
        ValueMinus10 = -10
        ValueMinus9 = -9
        ValueMinus8 = -8
        ValueMinus7 = -7
        ValueMinus6 = -6
        ValueMinus5 = -5
        ValueMinus4 = -4
        ValueMinus3 = -3
        ValueMinus2 = -2
        ValueMinus1 = -1
        Value0 = 0
        Value1 = 1
        Value2 = 2
        Value4 = 4
        Value16 = 16
        Value32 = 32
        Value64 = 64
        Value128 = 128
        Value256 = 256
        Value512 = 512
        Value1024 = 1024
        Value2048 = 2048
        Value4096 = 4096
        Value8192 = 8192
        Value16384 = 16384
        Value32768 = 32768
        ''' <summary>
        ''' 32769 through 32774 equal 32768 plus 1 through 6, so a bit test for Value32768 is also
        ''' true for each of them. Only an exact = comparison tells these members apart.
        ''' </summary>
        Value32769 = 32769
        Value32770 = 32770
        Value32771 = 32771
        Value32772 = 32772
        Value32773 = 32773
        Value32774 = 32774
    End Enum

    ''' <summary>
    ''' Four single bits with no zero member. The default value 0 means no bit is set but has no
    ''' name. Every value from 1 to 15 is a distinct combination; for example, Value1 Or Value8 = 9.
    ''' </summary>
    Public Enum OptionFlags As Integer
        Value1 = 1
        Value2 = 2
        Value4 = 4
        Value8 = 8
    End Enum

    ''' <summary>
    ''' Explicit 0 through 2.
    ''' </summary>
    Public Enum SideKind As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
    End Enum

    ''' <summary>
    ''' Value7 = 7 equals Value1 Or Value2 Or Value4. A test such as (m And ModeMask.Value4)
    ''' &lt;&gt; 0 is therefore true for both Value4 and Value7.
    ''' </summary>
    Public Enum ModeMask As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
        Value4 = 4
        Value7 = 7
    End Enum

    ''' <summary>
    ''' None = 0 plus the bits 1, 2 and 4. The combinations 3, 5, 6 and 7 are valid bit patterns but
    ''' have no member names.
    ''' </summary>
    Public Enum RowStatus As Short
        None = 0
        Value1 = 1
        Value2 = 2
        Value4 = 4
    End Enum

    ''' <summary>
    ''' Explicit 0 through 2, with None as the default.
    ''' </summary>
    Public Enum RowMode As Short
        None = 0
        Value1 = 1
        Value2 = 2
    End Enum

    ''' <summary>
    ''' Declared in the order 0, 2, 1, but the values are explicit, so the order has no effect, and
    ''' Enum.GetValues returns them as 0, 1, 2.
    ''' </summary>
    Public Enum OrderKind As Short
        Value0 = 0
        Value2 = 2
        Value1 = 1
    End Enum

    ''' <summary>
    ''' Explicit 0 through 2.
    ''' </summary>
    Public Enum RangeKind As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
    End Enum

    ''' <summary>
    ''' Explicit 0 and 1.
    ''' </summary>
    Public Enum ActiveState As Short
        Value0 = 0
        Value1 = 1
    End Enum

    ''' <summary>
    ''' Explicit 0 and 1, a separate type from ActiveState.
    ''' </summary>
    Public Enum VisibleState As Short
        Value0 = 0
        Value1 = 1
    End Enum

    ''' <summary>
    ''' Explicit None = 0 and Value1 = 1.
    ''' </summary>
    Public Enum SortOrder As Short
        None = 0
        Value1 = 1
    End Enum

    ''' <summary>
    ''' Explicit 0 through 2, a separate type from the four-member AlignMode.
    ''' </summary>
    Public Enum AlignKind As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
    End Enum

    ''' <summary>
    ''' Explicit 0 through 3.
    ''' </summary>
    Public Enum LayoutKind As Short
        Value0 = 0
        Value1 = 1
        Value2 = 2
        Value3 = 3
    End Enum

    ''' <summary>
    ''' Eight implicit members, 0 through 7. FriendEntry.Kind uses this type.
    ''' </summary>
    Public Enum EntryKind As Short
        Value0
        Value1
        Value2
        Value3
        Value4
        Value5
        Value6
        Value7
    End Enum

    ''' <summary>
    ''' Four implicit members, 0 through 3.
    ''' </summary>
    Public Enum ServiceConfig As Short
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Integer-based with implicit values 0 through 3. The values would fit in a Short, so the
    ''' width matters only where the field is stored or passed to code that expects an Integer.
    ''' </summary>
    Public Enum SelectKind As Integer
        Value0
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' Every member is negative, -1 through -6, so a default field holds 0, which is not a member.
    ''' Enum.GetValues orders by unsigned bits, so it lists these from -6 up to -1.
    ''' </summary>
    Public Enum FailureKind As Short
        ValueMinus1 = -1
        ValueMinus2 = -2
        ValueMinus3 = -3
        ValueMinus4 = -4
        ValueMinus5 = -5
        ValueMinus6 = -6
    End Enum
End Class
