''' <summary>
''' Holds only nested enums and shared read-only strings. Enum members are compile-time constants,
''' so using them never runs this class's type initializer; only reading one of the message fields
''' at the bottom does.
''' </summary>
Public Class RENVEDORDefine

#Region "データ型定義"

    ''' <summary>
    ''' データタイプ定数
    ''' </summary>
    Public Enum DataTypes As Short
        ''' <summary>
        ''' None (0) is what a field of this type holds until it is set, for example DataType in a
        ''' new ItemRecord. The named codes run from 0 to 25 without gaps, and the values are stored
        ''' as Short.
        ''' </summary>
        None = 0

        ''' <summary>ブール値</summary>
        [Boolean] = 1

        ''' <summary>１バイト値</summary>
        [Byte] = 2
        ''' <summary>可変長ブロック</summary>
        Bytes = 3
        ''' <summary>固定長ブロック</summary>
        BytesFix = 4
        ''' <summary>最大長ブロック</summary>
        BytesMax = 5

        ''' <summary>
        ''' Decimal is 6, between the block code BytesMax (5) and Double (7), and it is the one
        ''' named code in this enum without a summary. ItemRecord keeps a Scale byte next to Size,
        ''' but nothing in this class ties Scale to Decimal or to any other code.
        ''' </summary>
        [Decimal] = 6
        ''' <summary>８バイト浮動少数点数値</summary>
        [Double] = 7

        ''' <summary>２バイト整数値</summary>
        Int16 = 8
        ''' <summary>４バイト整数値</summary>
        Int32 = 9
        ''' <summary>８バイト整数値</summary>
        Int64 = 10

        ''' <summary>４バイト浮動少数点数値</summary>
        [Single] = 11

        ''' <summary>Ｃ文字列</summary>
        [String] = 12
        ''' <summary>Ｃ文字列２バイト文字</summary>
        NString = 13
        ''' <summary>可変長文字列</summary>
        StringX = 14
        ''' <summary>可変長文字列２バイト文字</summary>
        NStringX = 15
        ''' <summary>固定長文字列</summary>
        StringFix = 16
        ''' <summary>固定長文字列２バイト文字</summary>
        NStringFix = 17
        ''' <summary>最大長文字列</summary>
        StringMax = 18
        ''' <summary>最大長文字列２バイト文字</summary>
        NStringMax = 19

        ''' <summary>日時値</summary>
        [DateTime] = 20
        ''' <summary>日付値</summary>
        [Date] = 21
        ''' <summary>小さな日付値</summary>
        DateSmall = 22

        ''' <summary>時刻値</summary>
        [TimeSpan] = 23

        ''' <summary>総称オブジェクト型</summary>
        [Object] = 24
        ''' <summary>イメージデータ</summary>
        Image = 25
    End Enum

#End Region

#Region "項目定数"

    ''' <summary>
    ''' 項目定数
    ''' </summary>
    Public Enum ItemIds As Short
        ''' <summary>
        ''' Every member here has an explicit value, so reordering or inserting members changes no
        ''' existing value. The digits in a name are not its value: ID000001 is 1, but NAME0001 is
        ''' 10 and DATA0001 is 8.
        ''' </summary>
        None = 0

        ''' <summary>
        ''' Members with a leading C take -1 down to -63 in listed order, with no gaps. The next one
        ''' in this block would be -64.
        ''' </summary>
        CIMAGE01 = -1
        ''' <summary>
        ''' Values in this block follow listing order, not the digits in the names. CDATA004 is -11
        ''' while CDATA001 is -35, and CID00009 (-30), CID00008 (-32) and CID00007 (-36) run
        ''' backwards, so a member's value has to be read from its own line.
        ''' </summary>
        CIMAGE02 = -2
        ''' <summary>
        ''' The C block reuses the prefixes of the positive block, but a C member is not the
        ''' negation of the positive member with the same digits. CFLG0001 is -3 while FLG00001 is
        ''' 7, and CID00001 is -6 while ID000001 is 1.
        ''' </summary>
        CFLG0001 = -3
        CNAME001 = -4
        CNAME002 = -5
        ''' <summary>
        ''' Counted by prefix, the 63 C members are 16 ID, 12 DATA, 11 NAME, 6 IO, 4 IMAGE, 4 TYPE
        ''' and 3 FLG, plus two each of NO, DATE and SIZE and one TIME.
        ''' </summary>
        CID00001 = -6
        CID00002 = -7
        CNAME003 = -8
        ''' <summary>
        ''' CIO00001 and CIO00002 take the adjacent values -9 and -10, but the other four IO members
        ''' land at -17, -18, -31 and -57. The C members of one prefix are therefore not a
        ''' contiguous range, and a bounds test can't find them.
        ''' </summary>
        CIO00001 = -9
        CIO00002 = -10
        CDATA004 = -11
        CID00003 = -12
        CTYPE001 = -13
        CDATA005 = -14
        CNAME004 = -15
        CTYPE002 = -16
        CIO00003 = -17
        CIO00004 = -18
        CFLG0002 = -19
        CTYPE003 = -20
        CID00004 = -21
        CID00005 = -22
        CID00006 = -23
        ''' <summary>
        ''' The four image members are -1, -2, -24 and -37, so code that needs all of them has to
        ''' name each one.
        ''' </summary>
        CIMAGE03 = -24
        CNAME005 = -25
        CNAME006 = -26
        CDATA006 = -27
        CDATA007 = -28
        CTYPE004 = -29
        CID00009 = -30
        CIO00005 = -31
        CID00008 = -32
        CDATA008 = -33
        CDATA009 = -34
        CDATA001 = -35
        CID00007 = -36
        CIMAGE04 = -37
        CNO00001 = -38
        CID00010 = -39
        CID00011 = -40
        CNAME007 = -41
        CID00012 = -42
        CID00013 = -43
        CID00014 = -44
        CID00015 = -45
        CDATE001 = -46
        CID00016 = -47
        CFLG0003 = -48
        CNO00002 = -49
        CNAME008 = -50
        CSIZE001 = -51
        CDATE002 = -52
        CTIME001 = -53
        CDATA002 = -54
        CDATA003 = -55
        CNAME009 = -56
        CIO00006 = -57
        CDATA010 = -58
        CDATA011 = -59
        CDATA012 = -60
        CNAME010 = -61
        CSIZE002 = -62
        ''' <summary>
        ''' A new C member placed after this line at -64 keeps the run unbroken. Giving it -65
        ''' instead makes it a second name for WorkerThread, because the compiler accepts duplicate
        ''' values in an enum.
        ''' </summary>
        CNAME011 = -63
        ''' <summary>
        ''' WorkerThread is -65 and lies outside the -63 to -1 run of the C members. A test such as
        ''' value &lt; 0 catches it together with them, while a test for -63 to -1 does not.
        ''' </summary>
        WorkerThread = -65

        ''' <summary>
        ''' Positive values run from 1 to 321 but have gaps: 58, 67, 79, 81, 139, 142–143, 166, 177,
        ''' 181–183, 191, 193–194, 197, 210, 252–253, 278–287 and 313. A check against the lowest
        ''' and highest value therefore doesn't prove that a number is a named member;
        ''' [Enum].IsDefined does.
        ''' </summary>
        ID000001 = 1
        ''' <summary>
        ''' Converting a number to ItemIds never checks that the number is named. CType(58, ItemIds)
        ''' succeeds, and its ToString gives "58". An Integer variable holding a value above 32767
        ''' or below -32768 can't fit the Short underlying type, and CType throws OverflowException
        ''' under Visual Basic's default overflow checking.
        ''' </summary>
        ID000002 = 2
        TYPE0001 = 3
        SIZE0001 = 4
        SIZE0002 = 5
        TYPE0002 = 6
        FLG00001 = 7
        ''' <summary>
        ''' Prefix digits and values part ways from the first lines. DATA0001 is 8 and DATA0002 is
        ''' 15, with ID000003, NAME0001, NO000001, FLG00002, ID000004 and TYPE0003 taking 9 to 14
        ''' between them.
        ''' </summary>
        DATA0001 = 8
        ID000003 = 9
        NAME0001 = 10
        NO000001 = 11
        FLG00002 = 12
        ID000004 = 13
        TYPE0003 = 14
        DATA0002 = 15
        DATA0003 = 16
        DATA0004 = 17
        DATA0005 = 18
        ID000005 = 19
        TYPE0004 = 20
        FLG00003 = 21
        FLG00004 = 22
        FLG00005 = 23
        FLG00006 = 24
        FLG00007 = 25
        FLG00008 = 26
        FLG00009 = 27
        FLG00010 = 28
        DATA0006 = 29
        DATA0007 = 30
        ID000006 = 31
        FLG00011 = 32
        FLG00012 = 33
        NAME0002 = 34
        ID000007 = 35
        ID000008 = 36
        DATA0008 = 37
        FLG00013 = 38
        ID000009 = 39
        TYPE0005 = 40
        ID000010 = 41
        ID000011 = 42
        DATA0009 = 43
        DATE0001 = 44
        FLG00014 = 45
        FLG00015 = 46
        ID000012 = 47
        DATA0010 = 48
        SIZE0003 = 49
        SIZE0004 = 50
        DATA0011 = 51
        FLG00016 = 52
        ID000013 = 53
        TYPE0006 = 54
        DATA0012 = 55
        ID000014 = 56
        FLG00017 = 57
        ''' <summary>
        ''' FLG00017 above is 57, so 58 has no name.
        ''' </summary>
        TIME0001 = 59
        TIME0002 = 60
        ID000015 = 61
        FLG00018 = 62
        FLG00019 = 63
        TYPE0007 = 64
        TIME0003 = 65
        DATE0002 = 66
        ''' <summary>
        ''' ID000016 is 68, so 67 has no name and is the second hole in the positive run.
        ''' </summary>
        ID000016 = 68
        ID000017 = 69
        DATA0013 = 70
        ID000018 = 71
        DATA0014 = 72
        DATA0015 = 73
        NO000002 = 74
        ''' <summary>
        ''' The counter prefix starts at CNT00002; there is no CNT00001. Code built from a name
        ''' pattern can't count on numbered names starting at 1.
        ''' </summary>
        CNT00002 = 75
        ID000019 = 76
        FLG00020 = 77
        FLG00021 = 78
        ''' <summary>
        ''' 79 and 81 on either side of DATA0016 have no name, so 78, 80 and 82 are named while the
        ''' odd numbers between them are not.
        ''' </summary>
        DATA0016 = 80
        FLG00022 = 82
        ID000020 = 83
        DATA0017 = 84
        DATA0018 = 85
        DATA0019 = 86
        ID000021 = 87
        ID000022 = 88
        NAME0003 = 89
        DATA0020 = 90
        DATA0021 = 91
        DATA0022 = 92
        DATA0023 = 93
        FLG00023 = 94
        FLG00024 = 95
        FLG00025 = 96
        FLG00026 = 97
        ID000023 = 98
        ID000024 = 99
        DATA0024 = 100
        ID000025 = 101
        ''' <summary>
        ''' DATE0006 follows DATE0002 directly among the DATE members; no members are named DATE0003
        ''' to DATE0005.
        ''' </summary>
        DATE0006 = 102
        SIZE0005 = 103
        NAME0004 = 104
        FLG00027 = 105
        FLG00028 = 106
        DATE0007 = 107
        TIME0004 = 108
        ID000026 = 109
        ID000027 = 110
        FLG00029 = 111
        ID000028 = 112
        ID000029 = 113
        ID000030 = 114
        ID000031 = 115
        ID000032 = 116
        ID000033 = 117
        ID000034 = 118
        ID000035 = 119
        ID000036 = 120
        ID000037 = 121
        ID000038 = 122
        ID000039 = 123
        DATA0025 = 124
        TYPE0008 = 125
        ID000040 = 126
        ID000041 = 127
        DATA0026 = 128
        FLG00030 = 129
        ID000042 = 130
        ID000043 = 131
        TYPE0009 = 132
        TYPE0010 = 133
        DATE0008 = 134
        DATE0009 = 135
        TIME0005 = 136
        TIME0006 = 137
        DATE0010 = 138
        ''' <summary>
        ''' 139 before DATE0011 has no name, and neither do 142 and 143 after TIME0008. There is no
        ''' TIME0007, so TIME0006 (137) is followed by TIME0008 (141).
        ''' </summary>
        DATE0011 = 140
        TIME0008 = 141
        ID000044 = 144
        TYPE0011 = 145
        IO000001 = 146
        IO000002 = 147
        IO000003 = 148
        IO000004 = 149
        IO000005 = 150
        IO000006 = 151
        IO000007 = 152
        NET00001 = 153
        NET00002 = 154
        NET00003 = 155
        NET00004 = 156
        NET00005 = 157
        VER00001 = 158
        VER00002 = 159
        VER00003 = 160
        CNT00003 = 161
        ID000045 = 162
        ID000046 = 163
        ID000047 = 164
        SIZE0006 = 165
        ''' <summary>
        ''' SIZE0006 (165) is followed by TYPE0012 at 167, so 166 has no name. There is also no
        ''' ID000048: the ID series goes from ID000047 at 164 to ID000049 at 168.
        ''' </summary>
        TYPE0012 = 167
        ID000049 = 168
        ID000050 = 169
        ID000051 = 170
        CNT00004 = 171
        ID000052 = 172
        FLG00031 = 173
        FLG00032 = 174
        TYPE0013 = 175
        ID000053 = 176
        ID000054 = 178
        ID000055 = 179
        TYPE0014 = 180
        ''' <summary>
        ''' 181 to 183 have no name. ID000056 to ID000062 then run without a gap from 184 to 190.
        ''' </summary>
        ID000056 = 184
        ID000057 = 185
        ID000058 = 186
        ID000059 = 187
        ID000060 = 188
        ID000061 = 189
        ID000062 = 190
        FLG00033 = 192
        FLG00034 = 195
        NAME0005 = 196
        SIZE0007 = 198
        IO000008 = 199
        DATA0027 = 200
        DATA0028 = 201
        DATA0029 = 202
        IO000009 = 203
        CNT00005 = 204
        IO000010 = 205
        IO000011 = 206
        IMAGE001 = 207
        IMAGE002 = 208
        ''' <summary>
        ''' In the ID series, ID000062 (190) is followed by ID000066 at 209. ID000063 to ID000065
        ''' and ID000067 are not members, and 210, just after this line, has no name.
        ''' </summary>
        ID000066 = 209
        TYPE0015 = 211
        TYPE0016 = 212
        ID000068 = 213
        ID000069 = 214
        ID000070 = 215
        ID000071 = 216
        ID000072 = 217
        ID000073 = 218
        TYPE0017 = 219
        ''' <summary>
        ''' DATE0018 is the first DATE member after DATE0011; the names DATE0012 to DATE0017 do not
        ''' exist.
        ''' </summary>
        DATE0018 = 220
        TYPE0018 = 221
        DATA0030 = 222
        NO000003 = 223
        NO000004 = 224
        NO000005 = 225
        NO000006 = 226
        ''' <summary>
        ''' NO000003 to NO000010 span 223 to 231, except that ID000074 holds 227 in the middle of
        ''' them.
        ''' </summary>
        ID000074 = 227
        NO000007 = 228
        NO000008 = 229
        NO000009 = 230
        NO000010 = 231
        NAME0006 = 232
        NAME0007 = 233
        TYPE0019 = 234
        TYPE0020 = 235
        TYPE0021 = 236
        TYPE0022 = 237
        TYPE0023 = 238
        DATA0031 = 239
        DATA0032 = 240
        TYPE0024 = 241
        TYPE0025 = 242
        TYPE0026 = 243
        TYPE0027 = 244
        TYPE0028 = 245
        CNT00006 = 246
        TYPE0029 = 247
        TYPE0030 = 248
        FLG00035 = 249
        FLG00036 = 250
        FLG00037 = 251
        ''' <summary>
        ''' 252 and 253 have no name. TYPE0031 at 254 starts a run without gaps that lasts up to
        ''' 277.
        ''' </summary>
        TYPE0031 = 254
        TYPE0032 = 255
        TYPE0033 = 256
        TYPE0034 = 257
        TYPE0035 = 258
        TYPE0036 = 259
        CNT00007 = 260
        FLG00038 = 261
        FLG00039 = 262
        FLG00040 = 263
        FLG00041 = 264
        FLG00042 = 265
        FLG00043 = 266
        TYPE0037 = 267
        TYPE0038 = 268
        TYPE0039 = 269
        FLG00044 = 270
        TYPE0040 = 271
        TYPE0041 = 272
        TYPE0042 = 273
        DATA0033 = 274
        DATA0034 = 275
        TYPE0043 = 276
        TYPE0044 = 277
        ''' <summary>
        ''' TYPE0044 above is 277, so 278 to 287 have no name.
        ''' </summary>
        TYPE0045 = 288
        TYPE0046 = 289
        DATA0035 = 290
        SIZE0008 = 291
        TYPE0047 = 292
        TYPE0048 = 293
        TYPE0049 = 294
        TYPE0050 = 295
        DATA0036 = 296
        DATA0037 = 297
        FLG00045 = 298
        FLG00046 = 299
        FLG00047 = 300
        FLG00048 = 301
        FLG00049 = 302
        VER00004 = 303
        TYPE0051 = 304
        DATA0038 = 305
        TYPE0052 = 306
        TYPE0053 = 307
        FLG00050 = 308
        DATA0039 = 309
        DATA0040 = 310
        FLG00051 = 311
        TYPE0054 = 312
        ''' <summary>
        ''' 313, just before DATA0041, is the last unnamed value. From 314 up to DATA0042 at 321,
        ''' every value is named.
        ''' </summary>
        DATA0041 = 314
        TYPE0055 = 315
        TYPE0056 = 316
        VER00005 = 317
        FLG00052 = 318
        FLG00053 = 319
        TYPE0057 = 320
        ''' <summary>
        ''' 321 is the highest value in this enum. The aliases below add names but no new values.
        ''' </summary>
        DATA0042 = 321

        ''' <summary>
        ''' From here each line gives a second name to one positive member: 291 aliases for 291
        ''' positive members, listed in the same value order, so Unbreakable is 1 and ChangeInt at
        ''' the end is 321. An alias is the same value, so ItemIds.Price = ItemIds.NAME0001 is True
        ''' and [Enum].Parse accepts either name. ToString on 10 may give either name, so a string
        ''' made from one of these values is not a stable key.
        ''' </summary>
        Unbreakable = ID000001
        UseSocket = ID000002
        ''' <summary>
        ''' Character here is 3. NoCharacterTypes has its own Character member with value 6, and the
        ''' two belong to different enum types.
        ''' </summary>
        Character = TYPE0001
        Locked = SIZE0001
        ''' <summary>
        ''' The name is bracketed in the declaration because ReadOnly is a Visual Basic keyword. The
        ''' member's name is still ReadOnly, and Parse accepts that name as well as SIZE0002 for the
        ''' value 5.
        ''' </summary>
        [ReadOnly] = SIZE0002
        EndOfWorld = TYPE0002
        Flag = FLG00001
        UsedDurability = DATA0001
        TotalDurability = ID000003
        Price = NAME0001
        SocketNaks = NO000001
        ModelId = FLG00002
        RentalFlag = ID000004
        MakeType = TYPE0003
        MadeBy = DATA0002
        ''' <summary>
        ''' StartSocketCount (16) and EndSocketCount (17) are adjacent values, as are
        ''' StartStatExpansionSocketCount (32) and EndStatExpansionSocketCount (33), StartSocketNaks
        ''' (35) and EndSocketNaks (36), StartChangeableAbilityNaks (41) and
        ''' EndChangeableAbilityNaks (42), and StartProbabilityCount (249) and EndProbabilityCount
        ''' (250).
        ''' </summary>
        StartSocketCount = DATA0003
        EndSocketCount = DATA0004
        SocketNak = DATA0005
        Stats = ID000005
        ''' <summary>
        ''' The ChangeableAbility group fills 20 to 30 without a gap, from ChangeableAbilityCount to
        ''' ChangeableAbilities. Within it, the Extra…ForChangeableAbility members are 26 to 29 in
        ''' the order Str, Con, Dex, Wis.
        ''' </summary>
        ChangeableAbilityCount = TYPE0004
        ChangeableAbilityNaks = FLG00003
        MinusChangeableAbilityNaks = FLG00004
        DoubleNaksForChangeableAbility = FLG00005
        GradeForChangeableAbility = FLG00006
        LevelForChangeableAbility = FLG00007
        ExtraStrForChangeableAbility = FLG00008
        ExtraConForChangeableAbility = FLG00009
        ExtraDexForChangeableAbility = FLG00010
        ExtraWisForChangeableAbility = DATA0006
        ChangeableAbilities = DATA0007
        Color = ID000006
        StartStatExpansionSocketCount = FLG00011
        EndStatExpansionSocketCount = FLG00012
        StatExpansionSocketNaks = NAME0002
        StartSocketNaks = ID000007
        EndSocketNaks = ID000008
        Organizable = DATA0008
        IsNHITScreenServerControl = FLG00013
        UseNaks = ID000009
        MaxChangeableAbilityCount = TYPE0005
        StartChangeableAbilityNaks = ID000010
        EndChangeableAbilityNaks = ID000011
        PriceForUse = DATA0009
        ''' <summary>
        ''' Members from PetInfo (44) to DeprivationBondLevel (66) fill that range except 58, which
        ''' lies between PetHungry (57) and PetBondLevel (59). Members without the Pet prefix, such
        ''' as ArriveLimitLevel (60) and RemainingNaksOfDischarge (64), sit inside the range, so the
        ''' prefix doesn't mark its bounds.
        ''' </summary>
        PetInfo = DATE0001
        PetKind = FLG00014
        PetKindModelId = FLG00015
        PetKindNaks = ID000012
        PetKindFoodNaks = DATA0010
        PetKindArctic = SIZE0003
        PetKindStr = SIZE0004
        PetKindCon = DATA0011
        PetKindDex = FLG00016
        PetKindWis = ID000013
        PetKindInt = TYPE0006
        PetKindStrType = DATA0012
        PetKindGrade = ID000014
        PetHungry = FLG00017
        PetBondLevel = TIME0001
        ArriveLimitLevel = TIME0002
        PetStatusAbilityNaksLogId = ID000015
        PetKindUpgrade = FLG00018
        PetKindUpgradeCount = FLG00019
        RemainingNaksOfDischarge = TYPE0007
        DeprivationHungerLevel = TIME0003
        DeprivationBondLevel = DATE0002
        ''' <summary>
        ''' MountInfo, MountKind, MountKindNaks and RiderId take 68 to 71, right after the unnamed
        ''' 67.
        ''' </summary>
        MountInfo = ID000016
        MountKind = ID000017
        MountKindNaks = DATA0013
        RiderId = ID000018
        Activate = DATA0014
        ApType = DATA0015
        ''' <summary>
        ''' Str, Con, Dex, Wis and Int are 74 to 78 in that order. ChangeStr to ChangeInt at the end
        ''' repeat the order at 317 to 321, so for all five the Change member is the base member
        ''' plus 243; for example, ChangeWis is 77 + 243 = 320.
        ''' </summary>
        Str = NO000002
        Con = CNT00002
        Dex = ID000019
        Wis = FLG00020
        Int = FLG00021
        Special = DATA0016
        UpgradeCost = FLG00022
        ModifierId = ID000020
        ModifierName = DATA0017
        ModifierData = DATA0018
        ModifierType = DATA0019
        ModifierValue = ID000021
        ModifierDuration = ID000022
        ModifierTargetNaks = NAME0003
        SetOption = DATA0020
        EndOfResistElementCount = DATA0021
        ''' <summary>
        ''' ResistFire to ResistCognition take 92 to 97 in the order Fire, Water, Wind, Earth,
        ''' Wisdom, Cognition. ResistElementNakFire to ResistElementNakCognition keep the same
        ''' element order at 223 to 228, a constant 131 higher.
        ''' </summary>
        ResistFire = DATA0022
        ResistWater = DATA0023
        ResistWind = FLG00023
        ResistEarth = FLG00024
        ResistWisdom = FLG00025
        ResistCognition = FLG00026
        ResistDamageLinksRatio = ID000023
        SuccessOfResistDamageRatio = ID000024
        EndOfResistDamageElementCount = DATA0024
        SuccessOfElementDefenceRatio = ID000025
        ElementDefenceType = DATE0006
        AttackedDefenceRatio = SIZE0005
        EndOfDefenceTypeElementCount = NAME0004
        ''' <summary>
        ''' ResistDamageRate (105) comes right before the five typed rates: Physical 106, Magical
        ''' 107, Vital 108, Mental 109 and Poison 110.
        ''' </summary>
        ResistDamageRate = FLG00027
        ResistPhysicalDamageRate = FLG00028
        ResistMagicalDamageRate = DATE0007
        ResistVitalDamageRate = TIME0004
        ResistMentalDamageRate = ID000026
        ResistPoisonDamageRate = ID000027
        RestoreRate = FLG00029
        RestoreHPPotionRate = ID000028
        RestoreMPPotionRate = ID000029
        CastingSpeed = ID000030
        AttackSpeed = ID000031
        BaseMoveSpeed = ID000032
        AdditionalMoveSpeed = ID000033
        ModifierResidualTime = ID000034
        ModifierResidualEndour = ID000035
        ModifierResidualMagic = ID000036
        ModifierResidualUseMana = ID000037
        ModifierResidualUseHp = ID000038
        ModifiedAbility = ID000039
        AbilityModifierValue = DATA0025
        AbilityModifierDuration = TYPE0008
        AbilityModifierMagic = ID000040
        AbilityModifierEndour = ID000041
        AbilityModifierUseHp = DATA0026
        ApplyType = FLG00030
        ApplyRatio = ID000042
        ApplyWep = ID000043
        ApplyModifierDuration = TYPE0009
        ApplyModifiedAbility = TYPE0010
        ApplyAbilityModifierValue = DATE0008
        ApplyPercentRatio = DATE0009
        ApplyPercentRatioEx = TIME0005
        ApplyMagic = TIME0006
        ApplyPriority = DATE0010
        ''' <summary>
        ''' LearnSkillId (140) and RegenerationByHp (141) sit between the unnamed 139 and the
        ''' unnamed 142 and 143, so RegenerationByMp follows at 144.
        ''' </summary>
        LearnSkillId = DATE0011
        RegenerationByHp = TIME0008
        RegenerationByMp = ID000044
        AbsorbOption = TYPE0011
        AbsorbRatio = IO000001
        EndOfAbsorbOption = IO000002
        EndOfAbsorbRatio = IO000003
        EndOfAbsorbBelongTo = IO000004
        EndOfAbsorbBelongToRatio = IO000005
        EndOfAbsorbOptionRatio = IO000006
        EndOfAbsorbOptionBelongToRatio = IO000007
        EndOfAbsorbOptionBelongTo = NET00001
        AssistHitType = NET00002
        AssistHitRate = NET00003
        AssistHitAbnormality = NET00004
        CriticalResist = NET00005
        Handle = VER00001
        Invocation = VER00002
        UseCost = VER00003
        AssistHitParameter = CNT00003
        Hate = ID000045
        ''' <summary>
        ''' Empty is an ordinary member with the value 163, not a marker for a missing value. A
        ''' field of this type that was never set holds None (0).
        ''' </summary>
        Empty = ID000046
        EmptyEx = ID000047
        Dungeon = SIZE0006
        Result = TYPE0012
        Resurrect = ID000049
        CannotDurabilityCount = ID000050
        AddStatusCastingSpeed = ID000051
        AddStatusCastingSpeedRatio = CNT00004
        AddStatusMoveSpeed = ID000052
        AddStatusTargetDie = FLG00031
        AddStatusSkillStop = FLG00032
        StatusDurationUpdateUseHp = TYPE0013
        SelectAsResist = ID000053
        SelectAsResistRatio = ID000054
        ChangeId = ID000055
        ChangeTime = TYPE0014
        SelectAsElementAttack = ID000056
        SelectAsElementAttackRatio = ID000057
        AddStatusBlockCount = ID000058
        AddStatusPortectCount = ID000059
        PatibulumRatio = ID000060
        GetOnlyInCreation = ID000061
        GetOnlyInCreationRatio = ID000062
        ''' <summary>
        ''' Day is 192, between the unnamed 191 and the unnamed 193 and 194.
        ''' </summary>
        Day = FLG00033
        SummonDefenceTypeExtra = FLG00034
        ''' <summary>
        ''' Summon members run from SummonIdentificationInfo (196) to SummonWisAttackPower (216),
        ''' with 197 and 210 unnamed. SummonDefenceTypeExtra (195) just before, and SummonAbsorb and
        ''' SummonIdentity (315 and 316) much later, also carry the prefix, so a range test on 196
        ''' to 216 does not find every Summon name.
        ''' </summary>
        SummonIdentificationInfo = NAME0005
        SummonNameChangeableCount = SIZE0007
        SummonName = IO000008
        SummonNameChangedCount = DATA0027
        SummonNameNaks = DATA0028
        SummonNameMaxSize = DATA0029
        SummonSuccessCast = IO000009
        SummonCastTime = CNT00005
        SummonSuccessRate = IO000010
        SummonMonsterId = IO000011
        SummonAi = IMAGE001
        SummonAutoControl = IMAGE002
        SummonFightSpeed = ID000066
        SummonMoveSpeed = TYPE0015
        SummonSearchRange = TYPE0016
        SummonFollowDistance = ID000068
        SummonStrAttackPower = ID000069
        SummonIntAttackPower = ID000070
        SummonWisAttackPower = ID000071
        UpgradeCostInUpgrade = ID000072
        ChangeableAbilityElementType = ID000073
        ChangeableAbilitySetOption = TYPE0017
        ResistElementChangeable = DATE0018
        ResistElementChangeableCount = TYPE0018
        ResistElementChangeableNaks = DATA0030
        ResistElementNakFire = NO000003
        ResistElementNakWater = NO000004
        ResistElementNakWind = NO000005
        ResistElementNakEarth = NO000006
        ResistElementNakWisdom = ID000074
        ResistElementNakCognition = NO000007
        ResistElementMinusChangeableAbilityNaks = NO000008
        BeadType = NO000009
        BeadNak = NO000010
        BeadCode = NAME0006
        BeadModelId = NAME0007
        ResistElementDoubleNaksForChangeableAbility = TYPE0019
        ResistElementMinAbilityNak = TYPE0020
        ResistElementMaxAbilityNak = TYPE0021
        ProbabilityCondition = TYPE0022
        ProbabilityRatio = TYPE0023
        ProbabilityLevel = DATA0031
        IsNHITProbabilityItemScreenServerControl = DATA0032
        ProbabilityType = TYPE0024
        ElementType = TYPE0025
        ProbabilityRequirementType = TYPE0026
        ElementNak = TYPE0027
        DefenceTypeElement = TYPE0028
        DefenceTypes = CNT00006
        CriticalResistElement = TYPE0029
        DefenceTypeRate = TYPE0030
        StartProbabilityCount = FLG00035
        EndProbabilityCount = FLG00036
        MadeGrade = FLG00037
        AbsorbApplyType = TYPE0031
        AbsorbApplyRatio = TYPE0032
        AbsorbModifierDuration = TYPE0033
        ''' <summary>
        ''' The absorb counterparts do not keep one offset. AbsorbModifiedAbility to
        ''' AbsorbAbilityModifierUseHp (257 to 262) sit 134 above ModifiedAbility to
        ''' AbilityModifierUseHp (123 to 128), but AbsorbApplyType is 254 against ApplyType's 129,
        ''' which is 125 above, so each absorb value has to be read from its own line.
        ''' </summary>
        AbsorbModifiedAbility = TYPE0034
        AbsorbAbilityModifierValue = TYPE0035
        AbsorbAbilityModifierDuration = TYPE0036
        AbsorbAbilityModifierMagic = CNT00007
        AbsorbAbilityModifierEndour = FLG00038
        AbsorbAbilityModifierUseHp = FLG00039
        AbsorbApplyModifierDuration = FLG00040
        AbsorbApplyModifiedAbility = FLG00041
        AbsorbApplyAbilityModifierValue = FLG00042
        AbsorbApplyPercentRatio = FLG00043
        AbsorbApplyPercentRatioEx = TYPE0037
        AbsorbApplyMagic = TYPE0038
        AbsorbApplyPriority = TYPE0039
        AbsorbApplyAbsorbEffect = FLG00044
        AbsorbApplyAbsorbIteminfo = TYPE0040
        AbsorbApplySelect = TYPE0041
        AbsorbApplyRandom = TYPE0042
        AbsorbAbilityModifierRatio = DATA0033
        AbsorbApplyModifierRatio = DATA0034
        AbsorbApplyElementAbsorb = TYPE0043
        AbsorbApplyDefenceTypeAbsorb = TYPE0044
        ''' <summary>
        ''' ElementAbsorb (288) and DefenceTypeAbsorb (289) come after the unnamed 278 to 287. They
        ''' are not next to AbsorbApplyElementAbsorb (276) and AbsorbApplyDefenceTypeAbsorb (277).
        ''' </summary>
        ElementAbsorb = TYPE0045
        DefenceTypeAbsorb = TYPE0046
        AbsorbApplyModifierRatioValue = DATA0035
        AbsorbResistElementChangeableNaks = SIZE0008
        AbsorbApplySelectModifier = TYPE0047
        AbsorbApplySelectAbsorb = TYPE0048
        Absorb2ApplySelectModifier = TYPE0049
        Absorb2ApplySelectAbsorb = TYPE0050
        ResistElementAdd = DATA0036
        ResistElementMaxAddition = DATA0037
        ''' <summary>
        ''' The five Flag… members from FlagProbability to FlagHitReflections take 298 to 302.
        ''' FlagGetOnlyInCreation is separate at 312, and GetOnlyInCreation (189),
        ''' GetOnlyInCreationRatio (190) and GetOnlyInCreationCount (314) are spread further apart.
        ''' </summary>
        FlagProbability = FLG00045
        FlagMagicAbsorb = FLG00046
        FlagResistElementSummon = FLG00047
        FlagAddStatusDefenceTypeExtra = FLG00048
        FlagHitReflections = FLG00049
        ResistElementAddDestruction = VER00004
        ResistElementAddEtc = TYPE0051
        AdditionalSkill = DATA0038
        AdditionalSkillId = TYPE0052
        AdditionalSkillIdNak = TYPE0053
        PortectLimitCount = FLG00050
        ResistElementChangeExtra = DATA0039
        ChangeExtraTime = DATA0040
        ResistElementAddExtra = FLG00051
        FlagGetOnlyInCreation = TYPE0054
        GetOnlyInCreationCount = DATA0041
        SummonAbsorb = TYPE0055
        SummonIdentity = TYPE0056
        ''' <summary>
        ''' ChangeStr to ChangeInt close the enum at 317 to 321. The compiler does not stop two
        ''' aliases from naming the same member or the same value.
        ''' </summary>
        ChangeStr = VER00005
        ChangeCon = FLG00052
        ChangeDex = FLG00053
        ChangeWis = TYPE0057
        ChangeInt = DATA0042
    End Enum

#End Region

#Region "項目構造体"

    ''' <summary>
    ''' レコード項目構造体
    ''' </summary>
    Public Structure ItemRecord
        ''' <summary>データタイプ</summary>
        Public DataType As DataTypes
        ''' <summary>データサイズ</summary>
        Public Size As Integer
        ''' <summary>少数点値桁数</summary>
        Public Scale As Byte
        ''' <summary>非登録文字タイプ</summary>
        Public NoCharacterType As NoCharacterTypes
    End Structure

#End Region

#Region "非登録文字タイプ定数"

    ''' <summary>
    ''' These values are implicit: None 0, Name 1, FileName 2, FilePath 3. A member inserted above
    ''' FilePath would shift the values below it. None is what NoCharacterType holds in a new
    ''' ItemRecord.
    ''' </summary>
    Public Enum NoCharacterTypes As Short
        None
        ''' <summary>名称項目タイプ</summary>
        Name
        ''' <summary>ファイル名項目タイプ</summary>
        FileName
        ''' <summary>フォルダ項目タイプ</summary>
        FilePath
        ''' <summary>
        ''' Owner, Target and Character continue the implicit count at 4, 5 and 6. This Character is
        ''' a different member from ItemIds.Character, which is 3.
        ''' </summary>
        Owner
        Target
        Character
    End Enum

#End Region

#Region "言語"

#Region "文字列ID"

    Public Enum LangMessageIds As Short
        NoneMassage = -1
        ''' <summary>
        ''' None has no initializer and follows NoneMassage = -1, so it is 0. A field of this type
        ''' that was never set therefore holds None, not NoneMassage. From here the count goes one
        ''' per line: NotExists 1, Input 2, CheckLogoff 3, and so on up to the next explicit value.
        ''' </summary>
        None
        NotExists
        Input
        CheckLogoff
        FailedConnection
        Allready
        ExistsLogon
        CheckDelete
        Specify
        NotCharacterInput
        ExsistName
        NotAccess
        NotReadyDevice
        ExistsInput
        CancelDataChanged
        [Move]
        Moves
        Copy
        Copys
        CheckArea
        Require
        StringNotEnd
        ExistsNotInput
        NotSelectCopy
        NotSelectPaste
        NotPaste2
        NotExists2
        CheckArea2
        NotUseNetwork
        EmptyTrash
        Exist
        NotConnect
        NotNetworkPath
        ChageExtension
        NotFilePath
        NotFoundFilePath
        NotPaste
        NotPasteChild
        EqaulsProcess
        EqaulsMove
        ExistsNotify
        ExistsNotifyError
        NotAddress
        NotFavoritesCategory
        MaxCountError
        NotSelectPasteAll
        NotPastePosition
        NotShowDialog
        ExisitsDisplay
        Undo
        Undos
        CheckEnd
        ApplicationError
        ArgumentsOnly
        AbnormalEnd
        FileReadingError
        FileWriteingError
        EjectError
        EjectSaftyError
        FileExecuteError
        TrashEmptyError
        MaxPathLengthError
        NetworkDissConnectError
        SystemDllError
        NormalEject
        NetworkDriveConnectError
        DataAuthorityError
        NotExist3
        NotUndo
        NotObject
        FileMaxError
        FileEmptyError
        DisplayMaxCountError
        NotSearchError
        NotWorkFolderLinkAdd
        NotInput
        ''' <summary>
        ''' NotSelect is fixed at 77, and NotInput above it counts up to 75, so 76 has no name.
        ''' Adding two members anywhere above this line would push NotInput to 77, the same value as
        ''' NotSelect.
        ''' </summary>
        NotSelect = 77
        ''' <summary>
        ''' Counting on from NotSelect = 77, this member is 78, ErrorPassport2 is 79 and
        ''' ReplacePassport is 80.
        ''' </summary>
        CheckDeletePassportError
        ErrorPassport2
        ReplacePassport
        NotPasswordCheck
        Delete
        Deletes
        UpdateCancel
        UpdateCancels
        EmptyTrash2
        NotMove
        EditBegin
        EditBegins
        EditEnd
        EditEnds
        NotOtherUserEdit
        NotFileUpdate
        NotOtherUserEditToEnd
        AllReadyEdit
        CheckCancelEdit
        NotEditing
        CheckShareRemove
        EqaulsFileShare
        FileShare
        FileShares
        FileShareRemove
        FileShareRemoves
        CheckLocalUpdateUndo
        CommitEdits
        CategoryLinkAdd
        CategoryLinkAdds
        ''' <summary>
        ''' CategoryLinkAdds above counts up to 107, so 108 has no name. The fixed 109 keeps the
        ''' values from here down independent of edits above.
        ''' </summary>
        CheckRemove = 109
        Editing
        EditngParentDirectory
        ServerError
        ExistsFolder
        NotCapacityServer
        ExistsFile
        Updating
        UpdatingOther
        CheckFileShareDelete
        NotEdit
        EditCommitMove
        CheckExistFile
        DeleteGroup
        ExistsCategory
        OtherUserUpdate
        DeleteCategory
        CheckDeleteCategory
        ExistsGroup
        CheckDeleteGroup
        InputCondition
        CheckExistFile2
        OverWrite
        CompressFileMaxCount
        FileMaxSize
        EqualsCategoryConvert
        NotCompress
        NotDecompressFileType
        ExistsCategoryCondition2
        NotCategory
        CheckDeleteFileType
        AllReadyShow
        CheckDeleteTrash
        NotDisplay
        NewSync
        NewSyncs
        NotWorkFolderLink
        ExecuteMaxCount
        NotSyncExecute
        TryReadFileBigSize
        NotUndoHistoryChange
        OtherUserUpdateting
        InputLess
        InputMore
        PassportPublish
        NotProgram
        NotSyncMove
        CheckOverWriteSyncMove
        NotTempFolderDelete
        NotExecuteDelete
        CheckDeletePassport
        CheckDeleteChange
        NotReadMaxSize
        NotConnectionType
        NotReadImage
        NotPassportEquals
        NotPassword
        NotOverwriteFileShare
        NotParentChangeControl
        ConnectionDuplicate
        CheckDeleteFileUpdate
        ChangeMenuAuthority
        NotAccess2
        NotConnect2
        NotDiskCapacity
        NotAccessOtherProgram
        DiskClash
        CheckOtherEditing
        CheckOtherUpdating
        NotDecompress
        DecompressMaxSize
        NotAddressCompress
        InitializeError
        InitializeError2
        ExistFile
        ExistDirectory
        NotStartOSOld
        NotMenuAuthority
        AllreadyCompress
        UpdateSchedule
        NotComputerRestart
        NotDataBaseConnection
        NotDataBase
        NotGetConnectionInfomation
        NotConnectionType2
        NotPassportEquals2
        CheckTaskExecute
        CheckTaskExecuteMaintenance
        CheckTaskExecuteRestore
        NotRestore
        TaskExecute
        TaskStart
        AllreadyTaskStart
        TaskExecuteError
        BackupDateTime
        NotBackupDisk
        NotBackupCapacity
        NotBackup
        NotStartParameter
        ServerErrorEnding
        NotServerSetting
        CheckDeleteBackup
        NoneGetData
        NotContent
        NotFineDataBase
        FileReadChanged
        NotConnect3
        AllReadyDirectoryBackup
        CheckDeleteDisk
        RestoreLogoff
        CheckDeletePassportRestore
        ContentWriting
        ShareDiskClash
        NotExecuting
        CheckDeleteDiskForce
        Directory
        CheckUpdateDisk
        DiskClash2
        Normal
        CheckDeleteBackupForce
        Clash
        CheckDeleteDiskAll
        NotExecute
        CheckRetry
        CheckRetryMaintenance
        ConnectOldAccess
        NotLoginMax
        CheckDeleteMaintenance
        CheckDeleteDiskAllForce
        NoneBackupSetting
        NotAdministratorMenuAuthority
        DeleteUserAccess
        CheckUpdateMaintenance
        NotAdd
        InitializeError3
        SeriousError
        NotMenuAuthorityFileGest
        NotMenuAuthorityFileGest2
        PassportInvalid
        LockUserOrFileAuthoriry
        NoneUser
        EqualsBeforePassword
        Exist2
        ReadError
        WriteError
        NotAccess3
        NotReady
        NotFilePath2
        FileMathMaxLength
        NotDiskCapacity2
        OtherProgramFileAccess
        DiskClash3
        NotFormat
        NotDissConnect
        NotCoonnect
        ConnctionDissconect
        ServerListenError
        NotSelectDirecotryFileControl
        NotPassportEncrypt
        HistoryGet
        NotMoveOriginalToEdit
        EqualsEditingDelete
        CheckDeleteEditing
        NotOverWriteParentEdit
        OpenTempFolder
        NotSyncLink
        NewSyncFile
        NewSyncFiles
        NotSequentilalMax
        NotGetComputerInfomation
        AddMaxCountOver
        ''' <summary>
        ''' AddMaxCountOver above counts up to 279. Fixing this member at 281 leaves 280 unnamed and
        ''' restarts the count for the block that follows.
        ''' </summary>
        NotFileShareDeleteParentEditing = 281
        ''' <summary>
        ''' Counting on from NotFileShareDeleteParentEditing = 281, EqaulsCopy is 282 and
        ''' NotEditingNoneEditOverWrite is 283.
        ''' </summary>
        EqaulsCopy
        NotEditingNoneEditOverWrite
        NotEditingFileOrFoler
        NotEditingFile
        NotMoveNoneParentEditingFileOrDirectory
        NotAddWorkFolderChanginTempFolder
        AllReadyWorkFolder
        ExecutingSync
        Execute
        Executes
        MoveOtherSyncFolder
        NotAuthorityMoveFrom
        CheckLogoffTempFolder
        CheckEndTempFolder
        NotFileContent
        NotBackupCapacity2
        NoneBackup
        DataDecrypt
        DataDecrypt2
        InputMinValue
        EncryptSettingNoneKeyFileError
        EncryptSettingBeforeNoneKeyFileError
        NotInputHex
        NotInputMaxLength
        NotWorkFolderCapacity
        NotInvalidEncryptKey
        NotEditOverWrite
        NotResponse
        NotResponseFileSearch
        NotResponseCategory
        CreateRemovableDisk
        ExistRemovableDisk
        ExistNewRemovableDisk
        ExistPassportLogon
        NotTaskUser
        NoneBackup2
        NotFileUpdateBackup
        OtherUserCancel
        ExistFolder
        NewProgram
        NotInternetSetting
        ''' <summary>
        ''' NotInternetSetting above is 322, so 323 to 331 have no name. ExistNewProgram, the member
        ''' after Search, is 333.
        ''' </summary>
        Search = 332
        ExistNewProgram
        ''' <summary>
        ''' 334 to 336 have no name. NotProgramDownlaod is 337, NotProgramDeCompress 338 and
        ''' NotProgramInstall 339, and 340 is skipped because NotProgramUpdate is fixed at 341.
        ''' </summary>
        NotProgramDownlaod = 337
        NotProgramDeCompress
        NotProgramInstall
        NotProgramUpdate = 341
        ProgramClash
        NextValidStart
        CheckInstallProgram
        ''' <summary>
        ''' 345 to 347 have no name. The implicit run from SpecifySave reaches NotCapacity at 358,
        ''' and 359 to 363 stay unnamed before CheckUPnP at 364.
        ''' </summary>
        SpecifySave = 348
        NotInstallDB2
        AllreadyDataBaseAdd
        NotRegsterService
        CheckEndMaintenance
        CheckEndInstall
        CheckSkipCreatePassport
        NotDB2Version
        NotInstallDB2Old
        NotSaveProgramFolderEncryptFile
        NotCapacity
        CheckUPnP = 364
        ''' <summary>
        ''' 365 has no name. CheckExecute after this line is 367, and CheckExecute2 (429) and
        ''' CheckExecute3 (447) are separate members further down.
        ''' </summary>
        NotNeedUPnP = 366
        CheckExecute
        NotInstallServer
        NotInputArea
        CheckClearEncryptFile
        NotEncryptKey
        ''' <summary>
        ''' 372 is unnamed, between NotEncryptKey (371) and NotFilePath3. NoneClash follows at 374,
        ''' and 375 and 376 are unnamed.
        ''' </summary>
        NotFilePath3 = 373
        NoneClash
        ''' <summary>
        ''' The run from here reaches NotRestored3 at 390, and 391 is unnamed before
        ''' CheckExecuteProgram.
        ''' </summary>
        NotAwareBackup = 377
        NotRelationBackup
        NotBackup2
        NotInstalling
        NotInstalling2
        NotInstalling3
        NotInstalling4
        NotCapacity2
        EqualsDirectory
        DeletePassport
        CheckNoneBackup
        NotRestored
        NotRestored2
        NotRestored3
        CheckExecuteProgram = 392
        NotLicense
        ''' <summary>
        ''' NotLicense (393) is followed by six unnamed values, 394 to 399. SendPcId,
        ''' CheckLicenseRemove and ReplacePassport2 are 400 to 402, and 403 is skipped by
        ''' InstallAdobeReader = 404.
        ''' </summary>
        SendPcId = 400
        CheckLicenseRemove
        ReplacePassport2
        InstallAdobeReader = 404
        ThanksComponents
        ''' <summary>
        ''' ThanksComponents is 405, so 406 to 415 have no name. From NotDelete the count runs to
        ''' Install at 427.
        ''' </summary>
        NotDelete = 416
        CheckDeleteContentIndexFiles
        NotCut
        NotContentIndexDisplayLankUpdate
        NotPasteSequentialContent
        CopyContent2
        CopyContent
        CopyContents
        NotMoveContent
        NotPasteContentIndexOther
        Install2
        Install
        ''' <summary>
        ''' 428 is unnamed, and NotSync and CheckCancel follow at 430 and 431. 432 to 434 are
        ''' unnamed before CheckDeleteFile at 435, then 436 to 441 before FileShareBatch at 442.
        ''' </summary>
        CheckExecute2 = 429
        NotSync
        CheckCancel
        CheckDeleteFile = 435
        FileShareBatch = 442
        CheckHistoryRefresh
        ProcessRefreshHistory
        InvalidAddress
        ''' <summary>
        ''' 446 is unnamed, between InvalidAddress (445) and CheckExecute3. The run from here
        ''' reaches ProgramOldDataBaseUpdate at 461.
        ''' </summary>
        CheckExecute3 = 447
        NotMove2
        NotPasteBefore
        NotCopyObject
        NotMoveObject
        NotCopyContentIndexOther
        NotCopyChild
        NotMoveChild
        InstallDataBaseUpdate
        NotRepaired
        InstallDataBaseUpdate2
        NotRepaired2
        DataBaseDataErrorRepair
        DataBaseDataErrorUpdate
        ProgramOldDataBaseUpdate
        ''' <summary>
        ''' 462 and 464 are unnamed on either side of NoneRepaireFile. NotRepaired3 restarts at 465,
        ''' and the run reaches NotRepairedRestore at 469.
        ''' </summary>
        NoneRepaireFile = 463
        NotRepaired3 = 465
        NotDataBaseUpdate
        NotRepaired4
        NotDataBaseUpdateRestore
        NotRepairedRestore
        ''' <summary>
        ''' 470 is unnamed. DesktopCompress is 472 and NotSelectDirecotryFileControl2 is 473, then
        ''' 474 and 475 are unnamed before NoneMoveFile at 476, and 477 before NotMove3 at 478.
        ''' </summary>
        NotInstallDB2Old64 = 471
        DesktopCompress
        NotSelectDirecotryFileControl2
        NoneMoveFile = 476
        NotMove3 = 478
        CheckDataBaseMove
        NotDataBaseMoving
        NotMove4
        ''' <summary>
        ''' NotMove4 above is 481, so 482 is the value this member would have without the
        ''' initializer. It changes nothing now, but it keeps ConfirmCancelWizard and the ten
        ''' members after it, up to R1_WarnModifiedData at 492, fixed if a member is added or
        ''' removed above.
        ''' </summary>
        ConfirmCancelWizard = 482
        ConfirmExitSetup
        CREATE_DEFAULT_GROUP
        D1_DbDisconnectConflict
        D1_DbDisconnectConflictForClient
        D2_RecoveryConflict
        D2_RecoveryConflictForClient
        D4_BeforeCrashConflict
        D5_CorruptionConflictForClient
        D5_CrashConflict
        R1_WarnModifiedData
    End Enum

#End Region

#Region "リソースID"

    ''' <summary>
    ''' Resource, ResourceOther1 and ResourceOther2 are -1, -2 and -3, going more negative down the
    ''' list, so any new negative member needs its own explicit value.
    ''' </summary>
    Public Enum LangResourceIds As Short
        Resource = -1
        ResourceOther1 = -2
        ResourceOther2 = -3

        ''' <summary>
        ''' The explicit 0 is needed. Without it, None would follow ResourceOther2 = -3 as -2, the
        ''' same value as ResourceOther1, and Local would become -1, the same value as Resource,
        ''' with every member after it moved down by two.
        ''' </summary>
        None = 0
        ''' <summary>
        ''' From Local the count goes one per line, so Local is 1, Internet 2 and Password 3, and
        ''' each member's value is its position after None until the next explicit value.
        ''' </summary>
        Local
        Internet
        Password
        Passport
        Logon
        Close
        AddPassport
        Back
        [Next]
        Cut
        Copy
        Paste
        Refresh
        Split
        Check
        OK
        Yes
        No
        NewCreation
        Delete
        NewFile
        MyComputer
        FileName
        FileType
        Size
        UpdateDateTime
        ConnectionPlace
        Menu
        Notify
        NewConnectionPlace
        User
        LogonDateTime
        Setting
        Add
        Application
        Template
        Send
        FolderName
        Etc
        Year
        Month
        Day
        Hour
        Minutes
        Other
        NewItemAdd
        Cancel
        Save
        Title
        CommandLine
        CommandType
        Image
        Parameter
        File
        Insert
        FileExtension
        Undo
        Search
        Favorites
        ReName
        Edit
        Condition
        [Error]
        Processing
        Drive
        WaitConfirm
        Normal
        Desktop
        MyNetwork
        MyDocuments
        Trash
        OriginalPlace
        DelDateTime
        Eject
        EjectSafty
        Propertie
        Connect
        ConnectListAdd
        ConnectList
        Folder
        ShareFolder
        NewFolder
        Number
        Address
        Content
        Detalis
        Execute
        AllSelect
        NoneProcess
        UpdateTimeFrom
        UpdateTimeTo
        AllRemove
        ''' <summary>
        ''' Place is 93, and Group on the next line counts on to 94.
        ''' </summary>
        Place
        Group
        FavoritesAdd
        ProgramEnd
        MoveAddress
        Clear
        Home
        Up
        Down
        EmptyTrash
        HideFileDisplay
        SystemFileDisplay
        NotMoveTrashDelete
        Content2
        NextPage
        Preview
        PassportUpdate
        Port
        Encrypt
        LocalNetwork
        PasswordSave
        PasswordUpdate
        PasswordCheck
        Logoff
        MyShare
        FileSetting
        AfterNotify
        WaitTime
        Seconds
        PleaseWait2
        CheckLater
        OpenFolder
        Name
        UpdateUser
        ChangeControl
        EditBegin
        EditEnd
        Undo2
        Comment
        SubFolderInclud
        FileShare
        FileShareRemove
        FileShareTo
        UpdateBefre
        ChangeHistory
        ChangeHistoryControl
        UpdateComment
        Action
        ''' <summary>
        ''' Action above counts up to 140, so 141 has no name. Category and the implicit members
        ''' after it start again from 142.
        ''' </summary>
        Category = 142
        MaxCountOver
        SystemHistoryList
        CategoryLink
        CategoryLinkRemove
        Remove
        Update
        [New]
        CategoryAdd
        Up2
        Down2
        GroupAdd
        CategoryAutoLink
        LinkName
        LinkGroup
        [Object]
        Condtion
        ParentFolderName
        FileContent
        FileTitle
        FileComment
        FileArtist
        FileAlubum
        FileGenre
        [Or]
        [And]
        CategoryAutoAdd
        AddName
        AddGroup
        Split2
        Position
        AddObject
        ConvertFromGroup
        ConvertToGroup
        ConvertFromGroup2
        ConvertToGroup2
        CategoryConvert
        CheckMessageDisplay
        SaveCategoryCondition
        CategoryCondition
        FileExtensionAdd
        FileTypeAdd
        [End]
        DnsAdd
        Dns
        AllDisplay
        Compress
        Shell
        Move
        WorkFolder
        EditRequire
        EditRequire2
        WorkFolderAddLink
        WorkFolderSetting
        Sync
        AddressFrom
        AddressTo
        Address2
        TempFolder
        ArgumentsOnly
        MyOnly
        OverWriteOther
        CompareFrom
        CompareTo
        Compare
        SelectCompare
        CompareObject
        Display
        CharcterSize
        Small
        Normal2
        Big
        Help
        VersionInfomation
        FileAuthoritySetting
        UserSetting
        UnLock
        PassportPublish
        PassportDelete
        Name2
        MenuAuthority
        FileAuthority
        StartDate
        EndDate
        Lock
        AllSelectLess
        AllRemoveLess
        Today
        TemporaryPermision
        LastLogonDateTime
        Publish
        InternetAcess
        PassportPublishTo
        Word
        Comment2
        ChangeControlSetting
        DirectoryChildApply
        FileOnly
        DirectoryEdit
        History
        Whole
        Security
        Access
        Possible
        NotPossible
        Filtered
        NotFiltered
        Created
        NotCreated
        AccessDateTime
        ChildApply
        Read
        Update2
        Type2
        Status
        Updating
        Editing
        [Byte]
        Disk
        Environment
        MenuAuthoriyAdd
        All
        GettingFile
        AllSync
        HistoryGet
        FileOrFolder
        Network
        Server
        Program
        CategoryGroup
        FileCancel
        LinkNameCategory
        AddNameGroup
        SecurityUpdate
        HistoryObject
        HistoryUpdate
        EditUpdate
        DirectoryChild
        OverWrite
        OriginalFile
        NewFileOverWrite
        AllOverWrite
        AllNo
        PleaseWait
        Maintenance
        TaskControl
        TaskLog
        Schedule
        Interval
        Week
        Start2
        Valid
        ExecuteDateTime
        Executing
        Executed
        ErrorOnly
        Deleting
        StartDateTime
        EndDateTime
        ''' <summary>
        ''' EndDateTime above counts up to 300, so 301 is the value The would get anyway. The
        ''' explicit value pins this member and the 147 members after it, up to NotInput at 448,
        ''' against changes above.
        ''' </summary>
        The = 301
        Task
        Maintenance2
        Error2
        ChangeSchedule
        TaskExecute
        Sunday
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        Saturday
        NotBackup
        Directory
        Backup
        TempFile
        System
        Capacity
        OneGeneration
        TwoGeneration
        MegaByte
        DiskAdd
        Creating
        Max
        FileSetupNewDisk
        FileSetupOldDisk
        DeleteForce
        DriveList
        FreeCapacity
        Capacity2
        Size2
        DiskState
        Total
        Generation
        ReExecute
        Connection
        ConnectionVetoList
        ConnectionHistoryList
        ConnectionVetoSetting
        AllwaysVeto
        AllwaysPermision
        IPAddress2
        HostName2
        SettingDateTime
        Receive
        IPAddress
        HostName
        TemporaryVeto
        ConnectionDateTime
        Send2
        Query
        FileReceive
        FileSend
        [Auto]
        Input
        ConnectionVeto
        SpaceReplace
        Late
        Normal3
        Quick
        FontAll
        FontNumeric
        FontTest
        FontTest2
        OpenProgram
        DefaultProgramSelect
        Domain
        SubnetAddress
        MACAddress
        MinSaveDays
        MaxSaveDays
        FileSaveDays
        Doing
        TwoDoing
        None2
        AutoRecovery
        NetworkList
        SystemSetting
        InputEncryptKey
        Keyword
        Hex
        ClearEncryptKey
        NewProgram2
        PasswordIndefinite
        Unknown
        NetworkDrive
        BaseExtension
        BaseFileType
        DirectoryChild2
        Add2
        SyncNotAdd
        ParentFolder
        FolderNameFileName
        FolderNameUpdateDateTime
        [Nothing]
        Specification
        UpdateDate
        PasteSequential
        SequentialSort
        FirstAdd
        CategoryAutoLinkPersonal
        CategoryAutoAddPersonal
        Personal
        Common
        AutoLinkeRemoveDelete
        FilterError
        CreateError
        FileFilterErrorList
        ErrorDateTime
        FileFilter
        OneGeneration2
        TwoGeneration2
        AddMaxPersonal
        WorkFolder2
        DeleteFileScramble
        Normal4
        High
        ValiedOnlyDisplay
        FileEditRequire
        Require
        PermissionDispaly
        Week2
        Hour2
        [Date]
        Every
        DateTime
        SelectRemovableDisk
        Tool
        CreateRemovableDisk
        USB
        SD
        ExecuteLimitTaskUser
        DiskAdd2
        DiskDelete
        DiskDeleteForce
        DiskChange
        DiskReload
        NewProgramUpdate
        NewProgramDownload
        NewProgramDeCompress
        NewProgramCopy
        UpdateProgramAuto
        EncryptKey
        New2
        NewProgram
        Certify
        NotInput
        ''' <summary>
        ''' NotInput above counts up to 448, so 449 has no name. ErrorUpdate restarts the count at
        ''' 450.
        ''' </summary>
        ErrorUpdate = 450
        ErrorCheck
        NotUpdate
        ''' <summary>
        ''' ErrorUpdate 450, ErrorCheck 451 and NotUpdate 452 are followed by two unnamed values,
        ''' 453 and 454. From Checking the count runs to AllowWindowsFireWall at 487.
        ''' </summary>
        Checking = 455
        NotCheck
        DataBaseAdd
        CheckClash
        ServiceStartOrStop
        AdministratorSetting
        DataBaseSetting
        Maintenance3
        Description
        Next2
        NetworkDevice
        CreatePassport
        ErrorContent
        AnswerMethod
        ClearClashState
        DataBaseDirectory
        NotDataEncrypt
        IncludeEncryptFileKey
        NotInclude
        CreateEncryptFile
        EncryptFile
        Restore
        AddBackupDirectory
        BackupDateTime
        ExecuteRestore
        ServiceStart
        ServiceStop
        ComputerRestart
        ComputerShutdown
        Generate
        Administrator
        PublicUPnPPort
        AllowWindowsFireWall
        ''' <summary>
        ''' 488 has no name. ErrorRelease to Releasing take 489 to 493, and 494 is skipped by
        ''' DataBaseRunstas = 495.
        ''' </summary>
        ErrorRelease = 489
        Release
        Released
        NotRelease
        Releasing
        DataBaseRunstas = 495
        StartTime
        BackupDirectory
        DirectoryChange
        Change
        DirectoryChange2
        NotCheckExecuteProgram
        EncryptPassword
        ''' <summary>
        ''' EncryptPassword above is 502, which leaves 503 and 504 unnamed. This run reaches
        ''' LicenseHardWareChange at 514, and 515 is skipped by Agree = 516.
        ''' </summary>
        NoneLicenseActivate = 505
        LicenseActivate
        ErrorLicense
        ValidTerm
        ActivateTerm
        LicenseActivateOverTerm
        LicenseOverTerm
        Activate
        Activating
        LicenseHardWareChange
        Agree = 516
        NotAgree
        LicensePublish
        LicenseAdd
        LicenseControl
        LicenseRemove
        SavePcId
        License
        LicenseBefore
        ''' <summary>
        ''' LicenseBefore is 524, so 525 is unnamed. 527 to 530 are unnamed before ManualDisplay =
        ''' 531, and Index (533) is followed by an unnamed 534 before Tag = 535.
        ''' </summary>
        SendMail = 526
        ManualDisplay = 531
        Content3
        Index
        Tag = 535
        BackIndex
        IndexAdd
        Redo
        Save2
        ''' <summary>
        ''' Save2 above is 539, so 540 to 551 have no name. These twelve values are the widest gap
        ''' in this enum.
        ''' </summary>
        Other2 = 552
        FontDefault
        FontFixDefault
        File2
        ''' <summary>
        ''' File2 is 555, so 556 is unnamed, and 558 to 561 are unnamed before UpdateTagPersonal =
        ''' 562. UpdateTagAddBatch (563) is followed by eight unnamed values, 564 to 571.
        ''' </summary>
        IndexUpdate = 557
        UpdateTagPersonal = 562
        UpdateTagAddBatch
        TagRemoveAll = 572
        TagRemove
        TagLock
        Install
        Cancel2
        ''' <summary>
        ''' Cancel2 above is 576, and 577 and 578 have no name. CommentUpdate to CommentFile are 579
        ''' to 583, and 584 is unnamed.
        ''' </summary>
        CommentUpdate = 579
        CommentDelete
        ParentFolderComment
        CommentFolder
        CommentFile
        CategoryAndContentUpdate = 585
        ''' <summary>
        ''' CategoryAndContentUpdate is 585 and 586 and 587 are unnamed. ChangeHistoryFile to
        ''' FilePreview take 588 to 591, 592 and 593 are unnamed, FileShareFolderFrom is 594, 595 to
        ''' 597 are unnamed, HistoryRefresh is 598, and 599 and 600 are unnamed.
        ''' </summary>
        ChangeHistoryFile = 588
        CategoryLock
        FileTag
        FilePreview
        FileShareFolderFrom = 594
        HistoryRefresh = 598
        ''' <summary>
        ''' The ten PasteBfore members take 601 to 610, the move members first and the copy members
        ''' after. Each copy member is the matching move member plus 5; for example,
        ''' PasteBforeCopyAddress is 610 against PasteBforeMoveAddress at 605.
        ''' </summary>
        PasteBforeMoveContent = 601
        PasteBforeMoveContent2
        PasteBforeMoveContentIndex
        PasteBforeMoveContentIndex2
        PasteBforeMoveAddress
        PasteBforeCopyContent
        PasteBforeCopyContent2
        PasteBforeCopyContentIndex
        PasteBforeCopyContentIndex2
        PasteBforeCopyAddress
        NotDisplayNext
        AddingContent
        ''' <summary>
        ''' NotDisplayNext is 611 and AddingContent is 612, so 613 and 614 are unnamed before
        ''' DataBaseAdd2.
        ''' </summary>
        DataBaseAdd2 = 615
        DataBaseRepair
        InstallProgramOnly
        DataBaseUpdate
        SelectMode
        SelectRepairFolder
        ''' <summary>
        ''' 621 is unnamed. The run from here reaches ImageConvert2 at 631, and 632 is skipped by
        ''' ImageConvert = 633, which is followed by five unnamed values, 634 to 638, before
        ''' EditFileComment = 639.
        ''' </summary>
        NotSizeReduce = 622
        Less
        Unless
        SizeunderReduce
        Size1600by1200
        Size1920by1080
        SizeScreen
        By
        ImageConvert1
        ImageConvert2
        ImageConvert = 633
        EditFileComment = 639
        ''' <summary>
        ''' 640 and 641 are unnamed, and DataBaseMove to PublishInternet take 642 to 647.
        ''' </summary>
        DataBaseMove = 642
        SelectMoveFolder
        DataBaseBackup
        DataBaseRestore
        NotPublishInternet
        PublishInternet
        ''' <summary>
        ''' PublishInternet above is 647, so the explicit 648 equals the implicit value. The 64
        ''' members after it take 649 to 712 in listed order, so a member inserted among them moves
        ''' every later one up by one.
        ''' </summary>
        AddDirectoryToShare = 648
        ADVANCE_MODE
        AUTHCODE
        BackupFiles
        BackupTarget
        Browse
        cancel_insert
        COMPRESSION_SCRAMBLE
        ConfirmInstallOnImage
        CONNECT_TYPE
        current_encrypt_mode
        delay_encrypt_mode
        DEVICE_NAME
        DialogTitleNotSetExportSetting
        DNS_PASSWORD
        DNS_USER
        EncryptExclusionFile
        ENCRYPTFILE_AND_KEY
        ENCRYPTION_MODE
        EncryptionSettings
        EXCLUDE_ENCRYPTION
        ExportNewDatabase
        ExportSavedDatabase
        FileDate
        FilePath
        FolderPath
        HeaderFolder
        Insert_DB
        INSTALL_DIRECTORY
        install_Immediately
        MAKE_KEY
        ManualButtonInNotice
        next_encrypt_mode
        NoEncryption
        NormalEncryption
        NormalExport
        NotConfirmInstallOnImage
        OneImageFileOnly
        [OPTION]
        Precautions
        reinstall
        RestoreSource
        RestoreTarget
        ScrambleFile
        SELECT_FILE
        SelectFile
        SelectFileFromServer
        SelectOneOfTheFiles
        SelectSyncDownFolder
        SelectSyncUpFolder
        SetExportSetting
        SetupOption1
        SetupOption2
        SetupOption3
        SetupOption4
        SetupOption5
        SIMPLE_MODE1
        SplitFiles
        stop_db_disk
        stop_insert
        TransportImageFinish
        UserName
        WizardDescription
        WizardTitle
        YourProvisionFunction
    End Enum

#End Region

#End Region

#Region "結果詳細定数"

    ''' <summary>
    ''' 結果詳細定数
    ''' </summary>
    Public Enum ResultDetalisIds As Short
        ''' <summary>
        ''' None has no initializer and comes first, so it is 0. Every other member is set
        ''' explicitly to a value from -1 down to -9. No positive value has a name, and the next
        ''' member in this sequence would be -10.
        ''' </summary>
        None

        ''' <summary>
        ''' Every named detail other than None is negative, so a test of value &lt; 0 tells a named
        ''' detail from None. The same test also passes unnamed negatives such as -10.
        ''' </summary>
        FileCopy = -1

        ''' <summary>項目条件(一覧項目)</summary>
        CategoryCondtion = -2

        ''' <summary>イメージプレビュー</summary>
        ImagePreview = -3

        ''' <summary>項目実行</summary>
        TaskExecute = -4

        ''' <summary>
        ''' FileMove is -5, between TaskExecute (-4) and CreateRemovableDisk (-6), and not next to
        ''' FileCopy. Values here follow listing order rather than subject.
        ''' </summary>
        FileMove = -5

        ''' <summary>リムーバブルディスク作成</summary>
        CreateRemovableDisk = -6

        ''' <summary>ダイナミックDNS設定</summary>
        DynamicDns = -7

        ApplicationData = -8

        ''' <summary>
        ''' Restore is -9, the lowest named value. LangResourceIds.Restore is a member of a
        ''' different enum, with the value 476.
        ''' </summary>
        Restore = -9

    End Enum

#End Region

#Region "言語メッセージ"

#Region "データと同時(データベースに文字のみ表示)"

    ''' <summary>
    ''' All nine fields in this region are read from my.message once, when this class's shared
    ''' fields are initialized. A value that my.message would return later is not seen through these
    ''' fields. If any of these initializers throws, the runtime raises a
    ''' TypeInitializationException, and every later read of a shared field of this class fails the
    ''' same way.
    ''' </summary>
    Public Shared ReadOnly MESSAGE_INITIALIZEERROR1_JPN As String = my.message.MESSAGE_INITIALIZEERROR1

    ''' <summary>
    ''' These are Shared ReadOnly fields rather than Const, so other code reads them from this class
    ''' at run time instead of copying a literal at compile time. The first such read triggers the
    ''' type initializer, which runs all nine initializers in declaration order.
    ''' </summary>
    Public Shared ReadOnly MESSAGE_INITIALIZEERROR2_JPN As String = my.message.MESSAGE_INITIALIZEERROR2

    ''' <summary>
    ''' The _JPN suffix is part of each field's name only. The value is whatever my.message returns,
    ''' and nothing in this class chooses a language.
    ''' </summary>
    Public Shared ReadOnly MESSAGE_INITIALIZEERROR3_JPN As String = my.message.MESSAGE_INITIALIZEERROR3

#End Region

    ''' <summary>
    ''' The region marker above closes only the first three fields. The fields from here on are set
    ''' by the same type initializer in the same pass.
    ''' </summary>
    Public Shared ReadOnly MESSAGE_OSOLD_JPN As String = my.message.MESSAGE_OSOLD

    Public Shared ReadOnly MESSAGE_NOTPROGRAMINSTALL_JPN As String = my.message.MESSAGE_NOTPROGRAMINSTALL

    Public Shared ReadOnly MESSAGE_PROGRAMCLASH_JPN As String = my.message.MESSAGE_PROGRAMCLASH

    ''' <summary>
    ''' 異常終了しました。
    ''' </summary>
    Public Shared ReadOnly MESSAGE_ABNORMALEND_JPN As String = my.message.MESSAGE_ABNORMALEND

    ''' <summary>
    ''' Initializers run in declaration order. If an earlier one throws, the later ones, including
    ''' this field and RESOURCE_WAIT_JPN, are never assigned.
    ''' </summary>
    Public Shared ReadOnly MESSAGE_NOTINSTALLING4_JPN As String = my.message.MESSAGE_NOTINSTALLING4

    ''' <summary>
    ''' しばらくお待ちください
    ''' </summary>
    Public Shared ReadOnly RESOURCE_WAIT_JPN As String = my.message.RESOURCE_WAIT

#End Region

End Class
