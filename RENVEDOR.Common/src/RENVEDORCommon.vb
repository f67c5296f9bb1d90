#Region "Imports"

Imports RENVEDOR.Common.RENVEDORDefine

#End Region
''' <summary>
''' Entry point for the item attribute catalogue. Load builds the table, Unload drops it, and
''' GetItemRecord looks up one attribute by id. All state lives in the shared records field, so
''' every caller in the process sees the same catalogue.
''' </summary>
Public Class RENVEDORCommon

    ''' <summary>
    ''' Must run before GetItemRecord is called with any id other than None. Calling it again
    ''' rebuilds the table in a new dictionary instead of adding to the old one.
    ''' </summary>
    Public Shared Sub Load()
        ' Load adds no guard and no Try block of its own. Anything Initialize throws, such as the
        ' ArgumentException from a repeated id, reaches the caller of Load directly. The catalogue
        ' then stays in whatever state Initialize had reached. Because a later Load starts from a
        ' new dictionary, it never meets the entries that a failed run left behind.
        ItemRecordTable.Initialize()
    End Sub

    ''' <summary>
    ''' After this call, GetItemRecord throws for every id except None. Calling Unload twice in a
    ''' row, or before any Load, throws a NullReferenceException.
    ''' </summary>
    Public Shared Sub Unload()
        ' Unload adds no check of its own before Release runs. Records that GetItemRecord returned
        ' earlier stay with their callers, because Clear only removes them from the table. Those
        ' callers can keep reading what they hold. New lookups for any id except None fail until
        ' Load runs again.
        ItemRecordTable.Release()
    End Sub

    ''' <summary>
    ''' Returns Nothing for ItemIds.None. For any other id it returns the entry stored by
    ''' Initialize. It throws KeyNotFoundException for an id not in the table, and a
    ''' NullReferenceException when the table is not loaded.
    ''' </summary>
    Public Shared Function GetItemRecord(ByVal id As ItemIds) As ItemRecord
        ' Every result and every exception of GetItemRecord comes from GetRecord. Traced example:
        ' after Load, GetItemRecord(ItemIds.Price) finds the entry that AddPrice stored, with
        ' DataType String, Size 20, Scale 0 and NoCharacterType Owner. GetItemRecord(ItemIds.None)
        ' returns Nothing without reading the dictionary.
        Return ItemRecordTable.GetRecord(id)
    End Function

    ''' <summary>
    ''' The single place where a catalogue entry is created. Dictionary.Add throws ArgumentException
    ''' when the id is already present, so each ItemIds value may be registered only once per
    ''' Initialize. If that happens, Initialize stops at that call and the entries added before it
    ''' stay in the dictionary. The records field must already hold a dictionary, or this line
    ''' throws a NullReferenceException.
    ''' </summary>
    Private Shared Sub AddRecord(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
        ' All four fields are set before the record is added, so the entry is complete from the
        ' moment it can be looked up.
        Dim record As New ItemRecord()
        ' DataType is copied from the argument with no check against size. Each pairing of type
        ' and size in the table exists only because Initialize passes it. For example, Unbreakable
        ' is passed Int16 with size 0, and UsedDurability is passed NStringX with size 1000.
        record.DataType = dataType
        ' Size is stored as given, with no range check, so zero or a negative number would be
        ' accepted. The sizes Initialize passes run from 0 up to 32672, the largest being
        ' Special's.
        record.Size = size
        ' Scale is a Byte, so it can only hold 0 to 255. It is stored without regard to DataType,
        ' and nothing here requires a numeric type before a non-zero scale is accepted.
        record.Scale = scale
        ' The character kind is stored independently of DataType. Still, in Initialize every entry
        ' whose kind is Owner, Target or Character is a String, NString, NStringX or StringX entry
        ' with a non-zero size. No fixed-width entry there carries a kind other than None.
        record.NoCharacterType = noCharType
        ' The key is the id argument alone. Nothing here checks that the id matches the name of
        ' the AddX wrapper that called in.
        records.Add(id, record)
    End Sub

    ''' <summary>
    ''' Nothing until Load runs and again after Unload. Initialize and Release replace it without
    ''' any locking, so Load and Unload must not overlap with lookups or with each other.
    ''' </summary>
    Private Shared records As Dictionary(Of ItemIds, ItemRecord)

    ''' <summary>
    ''' Holds the table lifecycle and one helper per attribute. Being Friend, its members can be
    ''' called only from inside this assembly; outside code goes through Load, Unload and
    ''' GetItemRecord.
    ''' </summary>
    Friend Class ItemRecordTable

        ''' <summary>
        ''' Every AddX helper in this class has the same signature and forwards its arguments to
        ''' AddRecord unchanged. The helper's name does not tie it to an id: passing a different
        ''' ItemIds stores the entry under that id. An entry is defined only by the arguments given
        ''' in Initialize.
        ''' </summary>
        Friend Shared Sub AddUnbreakable(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            ' The call is qualified as RENVEDORCommon.AddRecord because AddRecord is a Shared
            ' member of the containing class. A nested class may call the Private members of the
            ' class that encloses it, so AddRecord can stay Private while every helper here still
            ' reaches it.
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Forwards unchanged to AddRecord. A duplicate id throws ArgumentException, as with every
        ''' helper here.
        ''' </summary>
        Friend Shared Sub AddUseSocket(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            ' Initialize calls this helper for ItemIds.UseSocket with Int16 and size 0. After
            ' Load, a lookup of UseSocket therefore reads back Int16, 0, 0 and None.
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' The name follows ItemIds.Character, not NoCharacterTypes.Character. Initialize registers
        ''' ItemIds.Character as Int16 with size 0 and kind None, so the entry itself is tied to no
        ''' character kind.
        ''' </summary>
        Friend Shared Sub AddCharacter(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Locked through this helper as Int16 with size 0. The helper
        ''' can also be called later from inside the assembly while records holds a dictionary. A
        ''' new id then joins the live table, and the next Release removes it along with everything
        ''' else.
        ''' </summary>
        Friend Shared Sub AddLocked(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Nothing is made read-only here despite the name. The helper stores an ordinary Int16
        ''' entry with size 0 for ItemIds.ReadOnly, and the dictionary stays writable through every
        ''' other helper.
        ''' </summary>
        Friend Shared Sub AddReadOnly(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' The name marks no boundary in the table. EndOfWorld is the sixth registration in
        ''' Initialize, after five other Int16 entries, and ChangeInt is the one added last.
        ''' </summary>
        Friend Shared Sub AddEndOfWorld(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Flag as Boolean with size 0, after six Int16 entries. The
        ''' later ids from FlagProbability to FlagHitReflections are also Boolean, but
        ''' FlagGetOnlyInCreation is Int16, so the Flag prefix does not decide the type.
        ''' </summary>
        Friend Shared Sub AddFlag(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 1000 for ItemIds.UsedDurability, while
        ''' TotalDurability is registered as Int32 with size 0. Code that reads both durability
        ''' values has to take each type from its own record rather than assume they match.
        ''' </summary>
        Friend Shared Sub AddUsedDurability(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddTotalDurability(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Price as String, size 20, kind Owner. PriceForUse (NString,
        ''' 20, None) and UseCost (Int64, 0) are separate keys with their own records. Changing the
        ''' arguments here does not alter them.
        ''' </summary>
        Friend Shared Sub AddPrice(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.SocketNaks is registered as Int16 with size 0, while the singular SocketNak is
        ''' Int64. The plural and singular ids are different keys with different types, so a lookup
        ''' of one never returns the other's record.
        ''' </summary>
        Friend Shared Sub AddSocketNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ModelId as Boolean with size 0. PetKindModelId is also
        ''' Boolean, but BeadModelId is NStringX 260 tied to Owner. Ids that share a suffix do not
        ''' share a record shape.
        ''' </summary>
        Friend Shared Sub AddModelId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.RentalFlag is registered as Int16 with size 0, unlike ItemIds.Flag, which is
        ''' Boolean. Code that treats every flag-named id alike would read the wrong width for one
        ''' of them.
        ''' </summary>
        Friend Shared Sub AddRentalFlag(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddMakeType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes StringX with size 260 and kind None for ItemIds.MadeBy. MadeGrade,
        ''' registered near the end of Initialize, is Boolean with size 0, so the two Made ids are
        ''' handled differently.
        ''' </summary>
        Friend Shared Sub AddMadeBy(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers five Start/End pairs: SocketCount (Int16), StatExpansionSocketCount
        ''' (Boolean), SocketNaks (Int64), ChangeableAbilityNaks (Int64) and ProbabilityCount
        ''' (Boolean). Within each pair both halves share a type, but the type differs from pair to
        ''' pair.
        ''' </summary>
        Friend Shared Sub AddStartSocketCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndSocketCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.SocketNak as Int64 with size 0, the same type as
        ''' StartSocketNaks and EndSocketNaks, and a different one from the plural SocketNaks.
        ''' </summary>
        Friend Shared Sub AddSocketNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddStats(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.ChangeableAbilityCount and MaxChangeableAbilityCount are both registered as
        ''' Int16 with size 0. A count and its maximum can therefore be compared without any
        ''' conversion between types.
        ''' </summary>
        Friend Shared Sub AddChangeableAbilityCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.ChangeableAbilityNaks is registered as Boolean, while StartChangeableAbilityNaks
        ''' and EndChangeableAbilityNaks are Int64. The range ids and this one are read with
        ''' different types.
        ''' </summary>
        Friend Shared Sub AddChangeableAbilityNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.MinusChangeableAbilityNaks is registered as Boolean with size 0.
        ''' ResistElementMinusChangeableAbilityNaks, a separate key further down, is Int64.
        ''' </summary>
        Friend Shared Sub AddMinusChangeableAbilityNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDoubleNaksForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddGradeForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddLevelForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ExtraStr, ExtraCon and ExtraDex ForChangeableAbility as Boolean
        ''' with size 0. The fourth id of the set, ExtraWisForChangeableAbility, is NStringX with
        ''' size 500, so the four are not interchangeable.
        ''' </summary>
        Friend Shared Sub AddExtraStrForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddExtraConForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddExtraDexForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddExtraWisForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes StringX with size 3000 for ItemIds.ChangeableAbilities. Only Special
        ''' (32672), Activate (16336) and the 1950-sized entries carry a larger size.
        ''' </summary>
        Friend Shared Sub AddChangeableAbilities(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddColor(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.StartStatExpansionSocketCount is registered as Boolean, although
        ''' StartSocketCount is Int16. The stat-expansion range and the socket range use different
        ''' types.
        ''' </summary>
        Friend Shared Sub AddStartStatExpansionSocketCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndStatExpansionSocketCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.StatExpansionSocketNaks as NString with size 10, even
        ''' though its Start and End Count partners are Boolean with size 0.
        ''' </summary>
        Friend Shared Sub AddStatExpansionSocketNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddStartSocketNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndSocketNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddOrganizable(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.IsNHITScreenServerControl as Boolean. The longer
        ''' IsNHITProbabilityItemScreenServerControl id is registered as Int64, so the two control
        ''' entries have different widths.
        ''' </summary>
        Friend Shared Sub AddIsNHITScreenServerControl(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddUseNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddMaxChangeableAbilityCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddStartChangeableAbilityNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndChangeableAbilityNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.PriceForUse as NString, size 20, kind None. Price has the
        ''' same size but is String tied to Owner, so the two price records differ in type and kind
        ''' while sharing the length.
        ''' </summary>
        Friend Shared Sub AddPriceForUse(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.PetInfo as DateTime with size 0, but MountInfo is Int16.
        ''' The Info suffix does not fix a type, and each of the two ids must be read through its
        ''' own record.
        ''' </summary>
        Friend Shared Sub AddPetInfo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKind(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindModelId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindFoodNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindArctic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindStr(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindCon(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindDex(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindWis(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindInt(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 500 for ItemIds.PetKindStrType, while PetKindStr is
        ''' registered as Int32 with size 0.
        ''' </summary>
        Friend Shared Sub AddPetKindStrType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindGrade(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.PetHungry is registered as Boolean, while DeprivationHungerLevel is Int16. These
        ''' two ids have different types.
        ''' </summary>
        Friend Shared Sub AddPetHungry(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetBondLevel(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddArriveLimitLevel(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetStatusAbilityNaksLogId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindUpgrade(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPetKindUpgradeCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRemainingNaksOfDischarge(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDeprivationHungerLevel(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDeprivationBondLevel(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' ItemIds.MountInfo is registered as Int16 with size 0, MountKind as Int32 and
        ''' MountKindNaks as NStringX 500. Each of the three mount ids has its own shape.
        ''' </summary>
        Friend Shared Sub AddMountInfo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddMountKind(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddMountKindNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRiderId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 16336 for ItemIds.Activate, the second-largest size
        ''' in the table after Special.
        ''' </summary>
        Friend Shared Sub AddActivate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ApType as NString with size 1 and kind None. ApplyType,
        ''' which sits in the Apply group, is Boolean with size 0.
        ''' </summary>
        Friend Shared Sub AddApType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Str as Int16, while PetKindStr is Int32 and ChangeStr is
        ''' Int64. The same stat name takes three widths across these groups.
        ''' </summary>
        Friend Shared Sub AddStr(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddCon(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDex(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddWis(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Here Int names an ItemIds member, not the Int32 type. Initialize registers ItemIds.Int
        ''' as Boolean, PetKindInt as Int16, and ChangeInt as NStringX 500.
        ''' </summary>
        Friend Shared Sub AddInt(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes StringX with size 32672 and kind None for ItemIds.Special. A reader
        ''' that allocates space from Size must cope with that value as well as with 0.
        ''' </summary>
        Friend Shared Sub AddSpecial(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddUpgradeCost(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ModifierName as StringFix with size 32. This keeps it apart
        ''' from the NStringX and StringX entries, which share other sizes such as 260.
        ''' </summary>
        Friend Shared Sub AddModifierName(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ModifierData as Bytes with size 256, right after the
        ''' StringFix ModifierName. It is the only binary-typed record in the catalogue.
        ''' </summary>
        Friend Shared Sub AddModifierData(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX 260 with kind Target for ItemIds.ModifierTargetNaks. The
        ''' other Modifier ids registered beside it all keep kind None.
        ''' </summary>
        Friend Shared Sub AddModifierTargetNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSetOption(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.EndOfResistElementCount as StringX 260, but
        ''' EndOfResistDamageElementCount as NStringX 260 and EndOfDefenceTypeElementCount as
        ''' NStringX 260 with Target. These three count-named ids are strings, not numbers.
        ''' </summary>
        Friend Shared Sub AddEndOfResistElementCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistFire(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistWater as Byte with size 0. It has a narrower type
        ''' than ResistFire (Int64) and a different one from ResistWind (Boolean).
        ''' </summary>
        Friend Shared Sub AddResistWater(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistWind(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistEarth(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistWisdom(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistCognition(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistDamageLinksRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSuccessOfResistDamageRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfResistDamageElementCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSuccessOfElementDefenceRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ElementDefenceType as DateTime with size 0. It sits between
        ''' SuccessOfElementDefenceRatio and AttackedDefenceRatio, which are both Int32.
        ''' </summary>
        Friend Shared Sub AddElementDefenceType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAttackedDefenceRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfDefenceTypeElementCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistPhysicalDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistMagicalDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistVitalDamageRate as TimeSpan. The neighbouring
        ''' ResistMentalDamageRate and ResistPoisonDamageRate are Int32.
        ''' </summary>
        Friend Shared Sub AddResistVitalDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistMentalDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistPoisonDamageRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRestoreRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRestoreHPPotionRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.RestoreMPPotionRate as Int16, RestoreHPPotionRate as Int32
        ''' and RestoreRate as Boolean. The HP and MP rates are not the same width.
        ''' </summary>
        Friend Shared Sub AddRestoreMPPotionRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddCastingSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAttackSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddBaseMoveSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AdditionalMoveSpeed as Int64, while BaseMoveSpeed,
        ''' CastingSpeed and AttackSpeed just before it are Int32.
        ''' </summary>
        Friend Shared Sub AddAdditionalMoveSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierResidualTime(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierResidualEndour(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ModifierResidualMagic as Int64, while the other
        ''' ModifierResidual ids around it (Time, Endour, UseMana, UseHp) are Int32.
        ''' </summary>
        Friend Shared Sub AddModifierResidualMagic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierResidualUseMana(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifierResidualUseHp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddModifiedAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 1950 for ItemIds.AbilityModifierValue.
        ''' AbsorbAbilityModifierValue, a separate key, is Int16 with size 0.
        ''' </summary>
        Friend Shared Sub AddAbilityModifierValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbilityModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbilityModifierMagic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbilityModifierEndour(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbilityModifierUseHp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ApplyType as Boolean, ApplyRatio as Int64 and ApplyWep as
        ''' Int32. The first three Apply ids already use three different types.
        ''' </summary>
        Friend Shared Sub AddApplyType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyWep(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyModifiedAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyAbilityModifierValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ApplyPercentRatio as DateSmall, ApplyPercentRatioEx as
        ''' TimeSpan, and AbsorbApplyPercentRatio as Boolean. The Ex and Absorb variants are not the
        ''' same shape as the base id.
        ''' </summary>
        Friend Shared Sub AddApplyPercentRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyPercentRatioEx(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddApplyMagic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ApplyPriority as DateTime, while AbsorbApplyPriority is
        ''' Int16.
        ''' </summary>
        Friend Shared Sub AddApplyPriority(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.LearnSkillId as DateSmall with size 0. AdditionalSkillId is
        ''' Int16, so the two skill ids are read differently.
        ''' </summary>
        Friend Shared Sub AddLearnSkillId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRegenerationByHp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddRegenerationByMp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AbsorbOption as Int16 with size 0, just before the run of
        ''' 260-sized string entries that starts with AbsorbRatio.
        ''' </summary>
        Friend Shared Sub AddAbsorbOption(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX 260 with kind Character for ItemIds.EndOfAbsorbOption, the
        ''' same three values that AbsorbRatio receives just before it.
        ''' </summary>
        Friend Shared Sub AddEndOfAbsorbOption(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfAbsorbRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfAbsorbBelongTo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfAbsorbBelongToRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfAbsorbOptionRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndOfAbsorbOptionBelongToRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.EndOfAbsorbOptionBelongTo as Int64 with size 0, although
        ''' its sibling EndOfAbsorbBelongTo is NStringX 260 tied to Owner.
        ''' </summary>
        Friend Shared Sub AddEndOfAbsorbOptionBelongTo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAssistHitType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAssistHitRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAssistHitAbnormality(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddCriticalResist(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Handle as Int32 with size 0. The record holds only the four
        ''' stored fields and refers to no other object.
        ''' </summary>
        Friend Shared Sub AddHandle(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddInvocation(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddUseCost(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAssistHitParameter(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddHate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Empty as an ordinary Int32 entry with size 0. Looking it up
        ''' after Load returns a real record, unlike ItemIds.None, which returns Nothing.
        ''' </summary>
        Friend Shared Sub AddEmpty(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.EmptyEx as Int32 with size 0, the same type, size and kind
        ''' as Empty, under a separate key.
        ''' </summary>
        Friend Shared Sub AddEmptyEx(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDungeon(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' The name follows ItemIds.Result. The helper returns nothing and, like every other AddX
        ''' helper, stores an Int16 entry with size 0 through AddRecord.
        ''' </summary>
        Friend Shared Sub AddResult(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResurrect(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddCannotDurabilityCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' The doubled Add comes from the id ItemIds.AddStatusCastingSpeed, which is registered as
        ''' Int32. The helper performs one AddRecord call, like the others.
        ''' </summary>
        Friend Shared Sub AddAddStatusCastingSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAddStatusCastingSpeedRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAddStatusMoveSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAddStatusTargetDie(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAddStatusSkillStop(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddStatusDurationUpdateUseHp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSelectAsResist(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSelectAsResistRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeTime(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSelectAsElementAttack(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSelectAsElementAttackRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAddStatusBlockCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AddStatusPortectCount as Int16, the same type as
        ''' AddStatusBlockCount beside it. PortectLimitCount is Boolean.
        ''' </summary>
        Friend Shared Sub AddAddStatusPortectCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddPatibulumRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddGetOnlyInCreation(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddGetOnlyInCreationRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.Day as Boolean with size 0. A lookup returns no date or
        ''' time type for it, unlike PetInfo (DateTime) or LearnSkillId (DateSmall).
        ''' </summary>
        Friend Shared Sub AddDay(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonDefenceTypeExtra(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 261 and kind Owner for
        ''' ItemIds.SummonIdentificationInfo. SummonIdentity is a separate key, registered as Int16
        ''' with size 0.
        ''' </summary>
        Friend Shared Sub AddSummonIdentificationInfo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonNameChangeableCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.SummonName as String 20 with kind Target, while
        ''' SummonNameNaks is NStringX 1000 and SummonNameMaxSize is NString 10.
        ''' </summary>
        Friend Shared Sub AddSummonName(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonNameChangedCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonNameNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NString with size 10 for ItemIds.SummonNameMaxSize. Despite the name,
        ''' this id is a string-typed entry, not an integer count.
        ''' </summary>
        Friend Shared Sub AddSummonNameMaxSize(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NString with size 1 and kind Target for ItemIds.SummonSuccessCast.
        ''' SummonSuccessRate is NStringX 260 tied to Character.
        ''' </summary>
        Friend Shared Sub AddSummonSuccessCast(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonCastTime(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonSuccessRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonMonsterId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.SummonAi as Byte with size 0. SummonAutoControl is also
        ''' Byte, and together they form the only adjacent pair of Byte entries.
        ''' </summary>
        Friend Shared Sub AddSummonAi(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonAutoControl(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonFightSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonMoveSpeed(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonSearchRange(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonFollowDistance(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.SummonStrAttackPower as Int16, as it does
        ''' SummonIntAttackPower and SummonWisAttackPower. These three summon stat ids share one
        ''' width.
        ''' </summary>
        Friend Shared Sub AddSummonStrAttackPower(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonIntAttackPower(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonWisAttackPower(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.UpgradeCostInUpgrade as Int64, while UpgradeCost is
        ''' Boolean. The two keys are read with different types.
        ''' </summary>
        Friend Shared Sub AddUpgradeCostInUpgrade(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeableAbilityElementType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeableAbilitySetOption(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistElementChangeable as DateSmall, while
        ''' ResistElementChangeableCount is Int16 and ResistElementChangeableNaks is Int64.
        ''' </summary>
        Friend Shared Sub AddResistElementChangeable(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementChangeableCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementChangeableNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistElementNakFire as Int16, while ResistFire (a separate
        ''' key) is Int64.
        ''' </summary>
        Friend Shared Sub AddResistElementNakFire(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistElementNakWater as Int64, while its Fire, Earth,
        ''' Wisdom and Cognition siblings are Int16 and Wind is Int32.
        ''' </summary>
        Friend Shared Sub AddResistElementNakWater(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementNakWind(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementNakEarth(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementNakWisdom(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementNakCognition(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementMinusChangeableAbilityNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.BeadType as Int16, BeadNak as Int64, BeadCode as String 6,
        ''' and BeadModelId as NStringX 260 tied to Owner. The Bead ids take four different shapes.
        ''' </summary>
        Friend Shared Sub AddBeadType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddBeadNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes String with size 6 and kind None for ItemIds.BeadCode. Size 6 appears
        ''' nowhere else in the table.
        ''' </summary>
        Friend Shared Sub AddBeadCode(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddBeadModelId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementDoubleNaksForChangeableAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ResistElementMinAbilityNak and ResistElementMaxAbilityNak
        ''' as Int16. The min and max bounds can therefore be compared without any conversion.
        ''' </summary>
        Friend Shared Sub AddResistElementMinAbilityNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementMaxAbilityNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddProbabilityCondition(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddProbabilityRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes String with size 1 for ItemIds.ProbabilityLevel, while the other
        ''' Probability ids registered beside it are Int16.
        ''' </summary>
        Friend Shared Sub AddProbabilityLevel(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.IsNHITProbabilityItemScreenServerControl as Int64 with size
        ''' 0, not as Boolean like IsNHITScreenServerControl.
        ''' </summary>
        Friend Shared Sub AddIsNHITProbabilityItemScreenServerControl(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddProbabilityType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddElementType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddProbabilityRequirementType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddElementNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDefenceTypeElement(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.DefenceTypes as Int64, between DefenceTypeElement and
        ''' CriticalResistElement, which are both Int16.
        ''' </summary>
        Friend Shared Sub AddDefenceTypes(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddCriticalResistElement(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDefenceTypeRate(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddStartProbabilityCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddEndProbabilityCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.MadeGrade as Boolean, right after the Boolean pair
        ''' StartProbabilityCount and EndProbabilityCount.
        ''' </summary>
        Friend Shared Sub AddMadeGrade(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyType(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbModifiedAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbAbilityModifierValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbAbilityModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbAbilityModifierMagic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AbsorbAbilityModifierEndour as Boolean, while
        ''' AbilityModifierEndour is Int32. The Absorb prefix yields a key with a different type.
        ''' </summary>
        Friend Shared Sub AddAbsorbAbilityModifierEndour(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbAbilityModifierUseHp(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyModifierDuration(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyModifiedAbility(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyAbilityModifierValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyPercentRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyPercentRatioEx(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyMagic(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyPriority(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AbsorbApplyAbsorbEffect as Boolean, between
        ''' AbsorbApplyPriority and AbsorbApplyAbsorbIteminfo, which are both Int16.
        ''' </summary>
        Friend Shared Sub AddAbsorbApplyAbsorbEffect(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyAbsorbIteminfo(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplySelect(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyRandom(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 1950 for ItemIds.AbsorbAbilityModifierRatio,
        ''' matching AbsorbApplyModifierRatio. AbsorbApplyModifierRatioValue, however, is Int16 with
        ''' size 0.
        ''' </summary>
        Friend Shared Sub AddAbsorbAbilityModifierRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyModifierRatio(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyElementAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyDefenceTypeAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddElementAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddDefenceTypeAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplyModifierRatioValue(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.AbsorbResistElementChangeableNaks as Int32, while
        ''' ResistElementChangeableNaks is Int64.
        ''' </summary>
        Friend Shared Sub AddAbsorbResistElementChangeableNaks(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplySelectModifier(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorbApplySelectAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' The digit belongs to the id ItemIds.Absorb2ApplySelectModifier. Initialize registers it
        ''' and Absorb2ApplySelectAbsorb as Int16, the same as the AbsorbApplySelect pair.
        ''' </summary>
        Friend Shared Sub AddAbsorb2ApplySelectModifier(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAbsorb2ApplySelectAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementAdd(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes NStringX with size 1000 for ItemIds.ResistElementMaxAddition, while
        ''' ResistElementAdd is Int64 with size 0.
        ''' </summary>
        Friend Shared Sub AddResistElementMaxAddition(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddFlagProbability(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddFlagMagicAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddFlagResistElementSummon(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddFlagAddStatusDefenceTypeExtra(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.FlagHitReflections as Boolean, the last of the five
        ''' adjacent Flag ids that start at FlagProbability.
        ''' </summary>
        Friend Shared Sub AddFlagHitReflections(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementAddDestruction(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementAddEtc(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize passes StringX with size 1000 for ItemIds.AdditionalSkill, while
        ''' AdditionalSkillId and AdditionalSkillIdNak are Int16.
        ''' </summary>
        Friend Shared Sub AddAdditionalSkill(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAdditionalSkillId(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddAdditionalSkillIdNak(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.PortectLimitCount as Boolean, although
        ''' AddStatusPortectCount is Int16.
        ''' </summary>
        Friend Shared Sub AddPortectLimitCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementChangeExtra(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ChangeExtraTime as Byte, while ChangeTime is Int16. The
        ''' extra time is stored in a narrower type than the base time.
        ''' </summary>
        Friend Shared Sub AddChangeExtraTime(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddResistElementAddExtra(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.FlagGetOnlyInCreation as Int16, GetOnlyInCreation and
        ''' GetOnlyInCreationRatio as Int32, and GetOnlyInCreationCount as NStringX 260.
        ''' </summary>
        Friend Shared Sub AddFlagGetOnlyInCreation(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddGetOnlyInCreationCount(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonAbsorb(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddSummonIdentity(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Initialize registers ItemIds.ChangeStr as Int64, ChangeCon and ChangeDex as Boolean,
        ''' ChangeWis as Int16 and ChangeInt as NStringX 500. Each Change stat needs its own record.
        ''' </summary>
        Friend Shared Sub AddChangeStr(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeCon(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeDex(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        Friend Shared Sub AddChangeWis(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' This helper is used by the final call in Initialize, for ItemIds.ChangeInt with NStringX
        ''' 500. If it throws, every earlier entry is already in the dictionary.
        ''' </summary>
        Friend Shared Sub AddChangeInt(ByVal id As ItemIds, ByVal dataType As DataTypes, ByVal size As Int32, ByVal scale As Byte, ByVal noCharType As NoCharacterTypes)
            RENVEDORCommon.AddRecord(id, dataType, size, scale, noCharType)
        End Sub

        ''' <summary>
        ''' Builds the whole catalogue from scratch. The dictionary is assigned first because every
        ''' Add call below writes into it through AddRecord; with the assignment moved later, the
        ''' first Add would throw a NullReferenceException. The order of the Add calls has no effect
        ''' on lookups, since entries are found by key. ItemIds.None is never added here, which is
        ''' why GetRecord answers None before it touches the dictionary.
        ''' </summary>
        Friend Shared Sub Initialize()
            ' A fresh dictionary replaces whatever an earlier Load left behind. A second Load
            ' therefore starts empty and does not throw on ids that are already present. If an Add
            ' below throws, this field keeps the partly filled dictionary, and lookups of ids not
            ' yet added throw KeyNotFoundException.
            records = New Dictionary(Of ItemIds, ItemRecord)
            ' All Int16 entries in this table pass size 0. Scale is 0 for every entry in the table.
            AddUnbreakable(ItemIds.Unbreakable, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' Traced: after Load, GetRecord(ItemIds.UseSocket) returns Int16, 0, 0, None, the same
            ' four values as Unbreakable. The value is still a separate record created by its own
            ' New ItemRecord() call in AddRecord.
            AddUseSocket(ItemIds.UseSocket, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddCharacter(ItemIds.Character, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddLocked(ItemIds.Locked, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddReadOnly(ItemIds.ReadOnly, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddEndOfWorld(ItemIds.EndOfWorld, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' Boolean, Int32, Int64, DateTime, TimeSpan, DateSmall and Byte entries also pass size 0
            ' throughout. A non-zero size appears only on NStringX, StringX, StringFix and Bytes
            ' entries, and on every String and NString entry.
            AddFlag(ItemIds.Flag, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' The first entry with a non-zero size; it is stored as NStringX with size 1000.
            AddUsedDurability(ItemIds.UsedDurability, DataTypes.NStringX, 1000, 0, NoCharacterTypes.None)
            AddTotalDurability(ItemIds.TotalDurability, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' The first entry tied to a character kind, here Owner. Most entries use
            ' NoCharacterTypes.None; only Owner, Target and Character appear otherwise.
            AddPrice(ItemIds.Price, DataTypes.String, 20, 0, NoCharacterTypes.Owner)
            AddSocketNaks(ItemIds.SocketNaks, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddModelId(ItemIds.ModelId, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddRentalFlag(ItemIds.RentalFlag, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddMakeType(ItemIds.MakeType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' StringX with size 260. The value 260 recurs on many NStringX and StringX entries
            ' below.
            AddMadeBy(ItemIds.MadeBy, DataTypes.StringX, 260, 0, NoCharacterTypes.None)
            AddStartSocketCount(ItemIds.StartSocketCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddEndSocketCount(ItemIds.EndSocketCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' This call registers SocketNak as Int64, size 0, the first Int64 entry. The entries
            ' before it are Int16, Boolean, NStringX, Int32, String and StringX.
            AddSocketNak(ItemIds.SocketNak, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddStats(ItemIds.Stats, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddChangeableAbilityCount(ItemIds.ChangeableAbilityCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' This starts a run of eight adjacent Boolean entries with size 0 that ends at
            ' ExtraDexForChangeableAbility. ExtraWisForChangeableAbility right after breaks the
            ' run as NStringX 500.
            AddChangeableAbilityNaks(ItemIds.ChangeableAbilityNaks, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddMinusChangeableAbilityNaks(ItemIds.MinusChangeableAbilityNaks, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddDoubleNaksForChangeableAbility(ItemIds.DoubleNaksForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddGradeForChangeableAbility(ItemIds.GradeForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddLevelForChangeableAbility(ItemIds.LevelForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddExtraStrForChangeableAbility(ItemIds.ExtraStrForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddExtraConForChangeableAbility(ItemIds.ExtraConForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddExtraDexForChangeableAbility(ItemIds.ExtraDexForChangeableAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddExtraWisForChangeableAbility(ItemIds.ExtraWisForChangeableAbility, DataTypes.NStringX, 500, 0, NoCharacterTypes.None)
            ' One of the largest StringX sizes in the table, at 3000.
            AddChangeableAbilities(ItemIds.ChangeableAbilities, DataTypes.StringX, 3000, 0, NoCharacterTypes.None)
            AddColor(ItemIds.Color, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddStartStatExpansionSocketCount(ItemIds.StartStatExpansionSocketCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddEndStatExpansionSocketCount(ItemIds.EndStatExpansionSocketCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' NString with size 10. SummonNameMaxSize below uses the same pair.
            AddStatExpansionSocketNaks(ItemIds.StatExpansionSocketNaks, DataTypes.NString, 10, 0, NoCharacterTypes.None)
            ' StartSocketNaks and EndSocketNaks are Int64, like the singular SocketNak above, and
            ' not Int16 like the plural SocketNaks.
            AddStartSocketNaks(ItemIds.StartSocketNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddEndSocketNaks(ItemIds.EndSocketNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddOrganizable(ItemIds.Organizable, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddIsNHITScreenServerControl(ItemIds.IsNHITScreenServerControl, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddUseNaks(ItemIds.UseNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddMaxChangeableAbilityCount(ItemIds.MaxChangeableAbilityCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddStartChangeableAbilityNaks(ItemIds.StartChangeableAbilityNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddEndChangeableAbilityNaks(ItemIds.EndChangeableAbilityNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' Same size as Price, 20, but stored as NString and with no character kind, while
            ' Price is String and tied to Owner.
            AddPriceForUse(ItemIds.PriceForUse, DataTypes.NString, 20, 0, NoCharacterTypes.None)
            ' The first DateTime entry. ElementDefenceType and ApplyPriority are the only other
            ' ones.
            AddPetInfo(ItemIds.PetInfo, DataTypes.DateTime, 0, 0, NoCharacterTypes.None)
            ' PetKind and PetKindModelId are Boolean, size 0. The PetKind registrations that
            ' follow use Int16, Int64, Int32, Boolean and NStringX, so no type follows from the
            ' PetKind prefix.
            AddPetKind(ItemIds.PetKind, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddPetKindModelId(ItemIds.PetKindModelId, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddPetKindNaks(ItemIds.PetKindNaks, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddPetKindFoodNaks(ItemIds.PetKindFoodNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' PetKindArctic, PetKindStr, PetKindCon and PetKindWis are Int32. PetKindDex among
            ' them is Boolean, and PetKindInt is Int16.
            AddPetKindArctic(ItemIds.PetKindArctic, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddPetKindStr(ItemIds.PetKindStr, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddPetKindCon(ItemIds.PetKindCon, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddPetKindDex(ItemIds.PetKindDex, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddPetKindWis(ItemIds.PetKindWis, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddPetKindInt(ItemIds.PetKindInt, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddPetKindStrType(ItemIds.PetKindStrType, DataTypes.NStringX, 500, 0, NoCharacterTypes.None)
            AddPetKindGrade(ItemIds.PetKindGrade, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddPetHungry(ItemIds.PetHungry, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' PetBondLevel and ArriveLimitLevel are Int64. DeprivationBondLevel a few entries
            ' later is DateSmall, so the Level and BondLevel ids differ in type.
            AddPetBondLevel(ItemIds.PetBondLevel, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddArriveLimitLevel(ItemIds.ArriveLimitLevel, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddPetStatusAbilityNaksLogId(ItemIds.PetStatusAbilityNaksLogId, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddPetKindUpgrade(ItemIds.PetKindUpgrade, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddPetKindUpgradeCount(ItemIds.PetKindUpgradeCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddRemainingNaksOfDischarge(ItemIds.RemainingNaksOfDischarge, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddDeprivationHungerLevel(ItemIds.DeprivationHungerLevel, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' This is the first DateSmall entry. ResistMagicalDamageRate,
            ' ApplyAbilityModifierValue, ApplyPercentRatio, LearnSkillId and
            ' ResistElementChangeable use DateSmall too.
            AddDeprivationBondLevel(ItemIds.DeprivationBondLevel, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            AddMountInfo(ItemIds.MountInfo, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddMountKind(ItemIds.MountKind, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' This is one of four NStringX entries with size 500, together with
            ' ExtraWisForChangeableAbility, PetKindStrType and ChangeInt.
            AddMountKindNaks(ItemIds.MountKindNaks, DataTypes.NStringX, 500, 0, NoCharacterTypes.None)
            AddRiderId(ItemIds.RiderId, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' Activate is NStringX with size 16336, which is exactly half of the 32672 used by Special
            ' below (16336 × 2 = 32672).
            AddActivate(ItemIds.Activate, DataTypes.NStringX, 16336, 0, NoCharacterTypes.None)
            ' NString with size 1. SummonSuccessCast uses the same pair but is tied to Target.
            AddApType(ItemIds.ApType, DataTypes.NString, 1, 0, NoCharacterTypes.None)
            ' Str and Con are Int16, Dex is Int32, and Wis and Int are Boolean. The PetKind and
            ' Change groups register the same five stat names with other types again.
            AddStr(ItemIds.Str, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddCon(ItemIds.Con, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddDex(ItemIds.Dex, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddWis(ItemIds.Wis, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddInt(ItemIds.Int, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' The largest size in the table.
            AddSpecial(ItemIds.Special, DataTypes.StringX, 32672, 0, NoCharacterTypes.None)
            ' UpgradeCost is Boolean with size 0. UseCost and UpgradeCostInUpgrade are Int64, so
            ' the cost ids take more than one type.
            AddUpgradeCost(ItemIds.UpgradeCost, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddModifierId(ItemIds.ModifierId, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' The only StringFix entry, with size 32.
            AddModifierName(ItemIds.ModifierName, DataTypes.StringFix, 32, 0, NoCharacterTypes.None)
            ' The only Bytes entry, with size 256.
            AddModifierData(ItemIds.ModifierData, DataTypes.Bytes, 256, 0, NoCharacterTypes.None)
            ' ModifierType, ModifierValue and ModifierDuration are Int32, like ModifierId. In this
            ' Modifier group, only Name, Data and TargetNaks have a non-zero size.
            AddModifierType(ItemIds.ModifierType, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifierValue(ItemIds.ModifierValue, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifierDuration(ItemIds.ModifierDuration, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' The first entry tied to Target. EndOfDefenceTypeElementCount, SummonName and
            ' SummonSuccessCast are the other Target entries.
            AddModifierTargetNaks(ItemIds.ModifierTargetNaks, DataTypes.NStringX, 260, 0, NoCharacterTypes.Target)
            ' SetOption is Int32, while ChangeableAbilitySetOption is Int16. The same suffix leads
            ' to two widths.
            AddSetOption(ItemIds.SetOption, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddEndOfResistElementCount(ItemIds.EndOfResistElementCount, DataTypes.StringX, 260, 0, NoCharacterTypes.None)
            AddResistFire(ItemIds.ResistFire, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' The first Byte entry. SummonAi, SummonAutoControl and ChangeExtraTime are the other
            ' ones.
            AddResistWater(ItemIds.ResistWater, DataTypes.Byte, 0, 0, NoCharacterTypes.None)
            ' ResistWind, ResistEarth, ResistWisdom and ResistCognition are Boolean. ResistFire is
            ' Int64 and ResistWater is Byte, so these six element resist ids use three types.
            AddResistWind(ItemIds.ResistWind, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddResistEarth(ItemIds.ResistEarth, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddResistWisdom(ItemIds.ResistWisdom, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddResistCognition(ItemIds.ResistCognition, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' ResistDamageLinksRatio and SuccessOfResistDamageRatio are Int32, and so are
            ' SuccessOfElementDefenceRatio and AttackedDefenceRatio. These four ratio ids share a
            ' width.
            AddResistDamageLinksRatio(ItemIds.ResistDamageLinksRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddSuccessOfResistDamageRatio(ItemIds.SuccessOfResistDamageRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddEndOfResistDamageElementCount(ItemIds.EndOfResistDamageElementCount, DataTypes.NStringX, 260, 0, NoCharacterTypes.None)
            AddSuccessOfElementDefenceRatio(ItemIds.SuccessOfElementDefenceRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddElementDefenceType(ItemIds.ElementDefenceType, DataTypes.DateTime, 0, 0, NoCharacterTypes.None)
            AddAttackedDefenceRatio(ItemIds.AttackedDefenceRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' NStringX with size 260, tied to Target, unlike the surrounding resist entries, which use
            ' None.
            AddEndOfDefenceTypeElementCount(ItemIds.EndOfDefenceTypeElementCount, DataTypes.NStringX, 260, 0, NoCharacterTypes.Target)
            ' The six DamageRate ids from here on use four types: Boolean for ResistDamageRate and
            ' ResistPhysicalDamageRate, DateSmall for Magical, TimeSpan for Vital, and Int32 for
            ' Mental and Poison.
            AddResistDamageRate(ItemIds.ResistDamageRate, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddResistPhysicalDamageRate(ItemIds.ResistPhysicalDamageRate, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddResistMagicalDamageRate(ItemIds.ResistMagicalDamageRate, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            ' The first TimeSpan entry. ApplyPercentRatioEx, ApplyMagic and RegenerationByHp are
            ' the other ones.
            AddResistVitalDamageRate(ItemIds.ResistVitalDamageRate, DataTypes.TimeSpan, 0, 0, NoCharacterTypes.None)
            AddResistMentalDamageRate(ItemIds.ResistMentalDamageRate, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddResistPoisonDamageRate(ItemIds.ResistPoisonDamageRate, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddRestoreRate(ItemIds.RestoreRate, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddRestoreHPPotionRate(ItemIds.RestoreHPPotionRate, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddRestoreMPPotionRate(ItemIds.RestoreMPPotionRate, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddCastingSpeed(ItemIds.CastingSpeed, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAttackSpeed(ItemIds.AttackSpeed, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddBaseMoveSpeed(ItemIds.BaseMoveSpeed, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' AdditionalMoveSpeed is Int64, while BaseMoveSpeed just before it is Int32. Code that
            ' adds the two together must widen the base value itself.
            AddAdditionalMoveSpeed(ItemIds.AdditionalMoveSpeed, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddModifierResidualTime(ItemIds.ModifierResidualTime, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifierResidualEndour(ItemIds.ModifierResidualEndour, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifierResidualMagic(ItemIds.ModifierResidualMagic, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddModifierResidualUseMana(ItemIds.ModifierResidualUseMana, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifierResidualUseHp(ItemIds.ModifierResidualUseHp, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddModifiedAbility(ItemIds.ModifiedAbility, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' NStringX with size 1950. AbsorbAbilityModifierRatio and AbsorbApplyModifierRatio use the
            ' same pair.
            AddAbilityModifierValue(ItemIds.AbilityModifierValue, DataTypes.NStringX, 1950, 0, NoCharacterTypes.None)
            ' AbilityModifierDuration, AbilityModifierMagic and AbilityModifierUseHp are Int16.
            ' AbilityModifierEndour between them is Int32.
            AddAbilityModifierDuration(ItemIds.AbilityModifierDuration, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbilityModifierMagic(ItemIds.AbilityModifierMagic, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbilityModifierEndour(ItemIds.AbilityModifierEndour, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAbilityModifierUseHp(ItemIds.AbilityModifierUseHp, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddApplyType(ItemIds.ApplyType, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' ApplyRatio is Int64 with size 0, while AbsorbApplyRatio is Int16. The two are
            ' separate keys with separate widths.
            AddApplyRatio(ItemIds.ApplyRatio, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddApplyWep(ItemIds.ApplyWep, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddApplyModifierDuration(ItemIds.ApplyModifierDuration, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddApplyModifiedAbility(ItemIds.ApplyModifiedAbility, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ApplyAbilityModifierValue and ApplyPercentRatio are DateSmall. The Absorb versions
            ' of these ids are registered as Boolean.
            AddApplyAbilityModifierValue(ItemIds.ApplyAbilityModifierValue, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            AddApplyPercentRatio(ItemIds.ApplyPercentRatio, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            ' ApplyPercentRatioEx and ApplyMagic are TimeSpan, while AbsorbApplyPercentRatioEx and
            ' AbsorbApplyMagic are Int16.
            AddApplyPercentRatioEx(ItemIds.ApplyPercentRatioEx, DataTypes.TimeSpan, 0, 0, NoCharacterTypes.None)
            AddApplyMagic(ItemIds.ApplyMagic, DataTypes.TimeSpan, 0, 0, NoCharacterTypes.None)
            AddApplyPriority(ItemIds.ApplyPriority, DataTypes.DateTime, 0, 0, NoCharacterTypes.None)
            ' LearnSkillId is registered as DateSmall with size 0, right after the DateTime entry
            ' ApplyPriority.
            AddLearnSkillId(ItemIds.LearnSkillId, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            AddRegenerationByHp(ItemIds.RegenerationByHp, DataTypes.TimeSpan, 0, 0, NoCharacterTypes.None)
            ' RegenerationByMp is Int16, while RegenerationByHp just before it is TimeSpan. The HP
            ' and MP regeneration ids are read differently.
            AddRegenerationByMp(ItemIds.RegenerationByMp, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbOption(ItemIds.AbsorbOption, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' Starts a run of 260-sized NStringX and StringX entries tied to Character or Owner.
            ' EndOfAbsorbBelongToRatio in the middle of the run uses None.
            AddAbsorbRatio(ItemIds.AbsorbRatio, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            AddEndOfAbsorbOption(ItemIds.EndOfAbsorbOption, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            ' A StringX entry tied to Owner. The neighbouring Character entries are NStringX.
            AddEndOfAbsorbRatio(ItemIds.EndOfAbsorbRatio, DataTypes.StringX, 260, 0, NoCharacterTypes.Owner)
            ' EndOfAbsorbBelongTo shares kind Owner with EndOfAbsorbRatio but is NStringX rather
            ' than StringX. Within this run, the character kind does not settle which string type
            ' is used.
            AddEndOfAbsorbBelongTo(ItemIds.EndOfAbsorbBelongTo, DataTypes.NStringX, 260, 0, NoCharacterTypes.Owner)
            ' StringX 260 with kind None, the same type and size as EndOfAbsorbRatio. These two
            ' records differ only in NoCharacterType, Owner against None.
            AddEndOfAbsorbBelongToRatio(ItemIds.EndOfAbsorbBelongToRatio, DataTypes.StringX, 260, 0, NoCharacterTypes.None)
            AddEndOfAbsorbOptionRatio(ItemIds.EndOfAbsorbOptionRatio, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            AddEndOfAbsorbOptionBelongToRatio(ItemIds.EndOfAbsorbOptionBelongToRatio, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            ' Closes the absorb run with a fixed-width Int64 entry with no character kind.
            AddEndOfAbsorbOptionBelongTo(ItemIds.EndOfAbsorbOptionBelongTo, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' AssistHitType is StringX 260, while AssistHitRate, AssistHitAbnormality and
            ' AssistHitParameter are Int64. Only the type id of the AssistHit group is a string.
            AddAssistHitType(ItemIds.AssistHitType, DataTypes.StringX, 260, 0, NoCharacterTypes.None)
            AddAssistHitRate(ItemIds.AssistHitRate, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddAssistHitAbnormality(ItemIds.AssistHitAbnormality, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' CriticalResist is StringX 260, while CriticalResistElement further down is Int16
            ' with size 0.
            AddCriticalResist(ItemIds.CriticalResist, DataTypes.StringX, 260, 0, NoCharacterTypes.None)
            ' Handle and Invocation are Int32 with size 0. Hate, Empty, EmptyEx and Dungeon a few
            ' entries later use the same type.
            AddHandle(ItemIds.Handle, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddInvocation(ItemIds.Invocation, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' UseCost is Int64, while UseNaks is also Int64 and UseSocket is Int16.
            AddUseCost(ItemIds.UseCost, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddAssistHitParameter(ItemIds.AssistHitParameter, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddHate(ItemIds.Hate, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddEmpty(ItemIds.Empty, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddEmptyEx(ItemIds.EmptyEx, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddDungeon(ItemIds.Dungeon, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' Result, Resurrect and CannotDurabilityCount are Int16 with size 0 and kind None.
            ' Looking them up after Load yields records identical in all four fields.
            AddResult(ItemIds.Result, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResurrect(ItemIds.Resurrect, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddCannotDurabilityCount(ItemIds.CannotDurabilityCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' AddStatusCastingSpeed and AddStatusMoveSpeed are Int32, AddStatusCastingSpeedRatio
            ' is Int64, and AddStatusTargetDie and AddStatusSkillStop are Boolean.
            AddAddStatusCastingSpeed(ItemIds.AddStatusCastingSpeed, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAddStatusCastingSpeedRatio(ItemIds.AddStatusCastingSpeedRatio, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddAddStatusMoveSpeed(ItemIds.AddStatusMoveSpeed, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAddStatusTargetDie(ItemIds.AddStatusTargetDie, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAddStatusSkillStop(ItemIds.AddStatusSkillStop, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddStatusDurationUpdateUseHp(ItemIds.StatusDurationUpdateUseHp, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' SelectAsResist and SelectAsResistRatio are Int32, as are SelectAsElementAttack and
            ' its Ratio below. Each value and its ratio share a type.
            AddSelectAsResist(ItemIds.SelectAsResist, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddSelectAsResistRatio(ItemIds.SelectAsResistRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddChangeId(ItemIds.ChangeId, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' ChangeTime is Int16, ChangeId above is Int32, and ChangeExtraTime near the end is
            ' Byte.
            AddChangeTime(ItemIds.ChangeTime, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSelectAsElementAttack(ItemIds.SelectAsElementAttack, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddSelectAsElementAttackRatio(ItemIds.SelectAsElementAttackRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAddStatusBlockCount(ItemIds.AddStatusBlockCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAddStatusPortectCount(ItemIds.AddStatusPortectCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' PatibulumRatio is Int16 with size 0, unlike the Int32 ratio ids next to it.
            AddPatibulumRatio(ItemIds.PatibulumRatio, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' GetOnlyInCreation and GetOnlyInCreationRatio are Int32, while FlagGetOnlyInCreation
            ' is Int16 and GetOnlyInCreationCount is NStringX 260.
            AddGetOnlyInCreation(ItemIds.GetOnlyInCreation, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddGetOnlyInCreationRatio(ItemIds.GetOnlyInCreationRatio, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddDay(ItemIds.Day, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddSummonDefenceTypeExtra(ItemIds.SummonDefenceTypeExtra, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' Size 261, one more than the 260 used by the other NStringX entries, and tied to Owner.
            AddSummonIdentificationInfo(ItemIds.SummonIdentificationInfo, DataTypes.NStringX, 261, 0, NoCharacterTypes.Owner)
            ' SummonNameChangeableCount is Int32, while SummonNameChangedCount two entries later
            ' is Int64. The limit and the counter are stored at different widths.
            AddSummonNameChangeableCount(ItemIds.SummonNameChangeableCount, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            ' String with size 20 and tied to Target, the same type and size as Price, which
            ' is tied to Owner.
            AddSummonName(ItemIds.SummonName, DataTypes.String, 20, 0, NoCharacterTypes.Target)
            AddSummonNameChangedCount(ItemIds.SummonNameChangedCount, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' SummonNameNaks is NStringX 1000, the same pair as UsedDurability and
            ' ResistElementMaxAddition.
            AddSummonNameNaks(ItemIds.SummonNameNaks, DataTypes.NStringX, 1000, 0, NoCharacterTypes.None)
            AddSummonNameMaxSize(ItemIds.SummonNameMaxSize, DataTypes.NString, 10, 0, NoCharacterTypes.None)
            AddSummonSuccessCast(ItemIds.SummonSuccessCast, DataTypes.NString, 1, 0, NoCharacterTypes.Target)
            ' SummonCastTime is Int64 with size 0, while SummonSuccessCast just before it is
            ' NString 1 tied to Target.
            AddSummonCastTime(ItemIds.SummonCastTime, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' SummonSuccessRate and SummonMonsterId are the two NStringX entries tied to Character in
            ' the summon group.
            AddSummonSuccessRate(ItemIds.SummonSuccessRate, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            AddSummonMonsterId(ItemIds.SummonMonsterId, DataTypes.NStringX, 260, 0, NoCharacterTypes.Character)
            ' SummonAi and SummonAutoControl are Byte with size 0. ResistWater and ChangeExtraTime
            ' are the other entries of this type.
            AddSummonAi(ItemIds.SummonAi, DataTypes.Byte, 0, 0, NoCharacterTypes.None)
            AddSummonAutoControl(ItemIds.SummonAutoControl, DataTypes.Byte, 0, 0, NoCharacterTypes.None)
            ' This starts seven adjacent Int16 summon entries with size 0, from SummonFightSpeed
            ' to SummonWisAttackPower.
            AddSummonFightSpeed(ItemIds.SummonFightSpeed, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonMoveSpeed(ItemIds.SummonMoveSpeed, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonSearchRange(ItemIds.SummonSearchRange, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonFollowDistance(ItemIds.SummonFollowDistance, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonStrAttackPower(ItemIds.SummonStrAttackPower, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonIntAttackPower(ItemIds.SummonIntAttackPower, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonWisAttackPower(ItemIds.SummonWisAttackPower, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' UpgradeCostInUpgrade is Int64 with size 0, while UpgradeCost in the Modifier area is
            ' Boolean.
            AddUpgradeCostInUpgrade(ItemIds.UpgradeCostInUpgrade, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddChangeableAbilityElementType(ItemIds.ChangeableAbilityElementType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddChangeableAbilitySetOption(ItemIds.ChangeableAbilitySetOption, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ResistElementChangeable is DateSmall, and no entry after it uses DateSmall.
            AddResistElementChangeable(ItemIds.ResistElementChangeable, DataTypes.DateSmall, 0, 0, NoCharacterTypes.None)
            AddResistElementChangeableCount(ItemIds.ResistElementChangeableCount, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ResistElementChangeableNaks is Int64, while AbsorbResistElementChangeableNaks
            ' further down is Int32.
            AddResistElementChangeableNaks(ItemIds.ResistElementChangeableNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' ResistElementNakFire, Earth, Wisdom and Cognition are Int16, while Water is Int64
            ' and Wind is Int32.
            AddResistElementNakFire(ItemIds.ResistElementNakFire, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResistElementNakWater(ItemIds.ResistElementNakWater, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddResistElementNakWind(ItemIds.ResistElementNakWind, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddResistElementNakEarth(ItemIds.ResistElementNakEarth, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResistElementNakWisdom(ItemIds.ResistElementNakWisdom, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResistElementNakCognition(ItemIds.ResistElementNakCognition, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ResistElementMinusChangeableAbilityNaks is Int64, while MinusChangeableAbilityNaks
            ' near the top is Boolean.
            AddResistElementMinusChangeableAbilityNaks(ItemIds.ResistElementMinusChangeableAbilityNaks, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddBeadType(ItemIds.BeadType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' BeadNak is Int64 with size 0, between the Int16 BeadType and the String BeadCode.
            AddBeadNak(ItemIds.BeadNak, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' String with size 6, the smallest non-zero size on a String entry apart from
            ' ProbabilityLevel's 1.
            AddBeadCode(ItemIds.BeadCode, DataTypes.String, 6, 0, NoCharacterTypes.None)
            ' NStringX with size 260, tied to Owner. It is the last entry in the table with a
            ' character kind other than None.
            AddBeadModelId(ItemIds.BeadModelId, DataTypes.NStringX, 260, 0, NoCharacterTypes.Owner)
            ' ResistElementDoubleNaksForChangeableAbility is Int16, while
            ' DoubleNaksForChangeableAbility is Boolean. ResistElementMinAbilityNak and
            ' MaxAbilityNak that follow are Int16.
            AddResistElementDoubleNaksForChangeableAbility(ItemIds.ResistElementDoubleNaksForChangeableAbility, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResistElementMinAbilityNak(ItemIds.ResistElementMinAbilityNak, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddResistElementMaxAbilityNak(ItemIds.ResistElementMaxAbilityNak, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ProbabilityCondition and ProbabilityRatio are Int16, while ProbabilityLevel right
            ' after them is String 1.
            AddProbabilityCondition(ItemIds.ProbabilityCondition, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddProbabilityRatio(ItemIds.ProbabilityRatio, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' String with size 1.
            AddProbabilityLevel(ItemIds.ProbabilityLevel, DataTypes.String, 1, 0, NoCharacterTypes.None)
            ' IsNHITProbabilityItemScreenServerControl is Int64 with size 0, while the shorter
            ' IsNHITScreenServerControl is Boolean.
            AddIsNHITProbabilityItemScreenServerControl(ItemIds.IsNHITProbabilityItemScreenServerControl, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' ProbabilityType, ElementType, ProbabilityRequirementType, ElementNak and
            ' DefenceTypeElement are all Int16 with size 0 and kind None.
            AddProbabilityType(ItemIds.ProbabilityType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddElementType(ItemIds.ElementType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddProbabilityRequirementType(ItemIds.ProbabilityRequirementType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddElementNak(ItemIds.ElementNak, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddDefenceTypeElement(ItemIds.DefenceTypeElement, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' DefenceTypes is Int64, while DefenceTypeElement before it and DefenceTypeRate after
            ' it are Int16.
            AddDefenceTypes(ItemIds.DefenceTypes, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddCriticalResistElement(ItemIds.CriticalResistElement, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddDefenceTypeRate(ItemIds.DefenceTypeRate, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' StartProbabilityCount and EndProbabilityCount are Boolean, and so is MadeGrade right
            ' after them.
            AddStartProbabilityCount(ItemIds.StartProbabilityCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddEndProbabilityCount(ItemIds.EndProbabilityCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddMadeGrade(ItemIds.MadeGrade, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' This starts seven adjacent Int16 entries, AbsorbApplyType to
            ' AbsorbAbilityModifierMagic. AbsorbAbilityModifierValue here is Int16, while
            ' AbilityModifierValue is NStringX 1950.
            AddAbsorbApplyType(ItemIds.AbsorbApplyType, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyRatio(ItemIds.AbsorbApplyRatio, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbModifierDuration(ItemIds.AbsorbModifierDuration, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbModifiedAbility(ItemIds.AbsorbModifiedAbility, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbAbilityModifierValue(ItemIds.AbsorbAbilityModifierValue, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbAbilityModifierDuration(ItemIds.AbsorbAbilityModifierDuration, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbAbilityModifierMagic(ItemIds.AbsorbAbilityModifierMagic, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' This starts six adjacent Boolean entries, AbsorbAbilityModifierEndour to
            ' AbsorbApplyPercentRatio. Their non-Absorb counterparts use Int32, Int16 and
            ' DateSmall.
            AddAbsorbAbilityModifierEndour(ItemIds.AbsorbAbilityModifierEndour, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbAbilityModifierUseHp(ItemIds.AbsorbAbilityModifierUseHp, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyModifierDuration(ItemIds.AbsorbApplyModifierDuration, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyModifiedAbility(ItemIds.AbsorbApplyModifiedAbility, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyAbilityModifierValue(ItemIds.AbsorbApplyAbilityModifierValue, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyPercentRatio(ItemIds.AbsorbApplyPercentRatio, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' AbsorbApplyPercentRatioEx, AbsorbApplyMagic and AbsorbApplyPriority are Int16.
            ' ApplyPercentRatioEx and ApplyMagic are TimeSpan, and ApplyPriority is DateTime.
            AddAbsorbApplyPercentRatioEx(ItemIds.AbsorbApplyPercentRatioEx, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyMagic(ItemIds.AbsorbApplyMagic, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyPriority(ItemIds.AbsorbApplyPriority, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' AbsorbApplyAbsorbEffect is Boolean, set between Int16 entries on both sides.
            AddAbsorbApplyAbsorbEffect(ItemIds.AbsorbApplyAbsorbEffect, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyAbsorbIteminfo(ItemIds.AbsorbApplyAbsorbIteminfo, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplySelect(ItemIds.AbsorbApplySelect, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyRandom(ItemIds.AbsorbApplyRandom, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' NStringX with size 1950, as for AbilityModifierValue above.
            AddAbsorbAbilityModifierRatio(ItemIds.AbsorbAbilityModifierRatio, DataTypes.NStringX, 1950, 0, NoCharacterTypes.None)
            AddAbsorbApplyModifierRatio(ItemIds.AbsorbApplyModifierRatio, DataTypes.NStringX, 1950, 0, NoCharacterTypes.None)
            ' AbsorbApplyElementAbsorb, AbsorbApplyDefenceTypeAbsorb, ElementAbsorb,
            ' DefenceTypeAbsorb and AbsorbApplyModifierRatioValue are all Int16 with size 0.
            AddAbsorbApplyElementAbsorb(ItemIds.AbsorbApplyElementAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyDefenceTypeAbsorb(ItemIds.AbsorbApplyDefenceTypeAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddElementAbsorb(ItemIds.ElementAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddDefenceTypeAbsorb(ItemIds.DefenceTypeAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplyModifierRatioValue(ItemIds.AbsorbApplyModifierRatioValue, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' AbsorbResistElementChangeableNaks is Int32, the only Int32 entry among the Int16
            ' Absorb entries around it.
            AddAbsorbResistElementChangeableNaks(ItemIds.AbsorbResistElementChangeableNaks, DataTypes.Int32, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplySelectModifier(ItemIds.AbsorbApplySelectModifier, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorbApplySelectAbsorb(ItemIds.AbsorbApplySelectAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' Absorb2ApplySelectModifier and Absorb2ApplySelectAbsorb are Int16, matching the
            ' AbsorbApplySelectModifier and AbsorbApplySelectAbsorb pair just above.
            AddAbsorb2ApplySelectModifier(ItemIds.Absorb2ApplySelectModifier, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAbsorb2ApplySelectAbsorb(ItemIds.Absorb2ApplySelectAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ResistElementAdd is Int64, while ResistElementAddEtc is Int16 and
            ' ResistElementAddExtra is Boolean.
            AddResistElementAdd(ItemIds.ResistElementAdd, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            ' NStringX with size 1000. UsedDurability and SummonNameNaks use the same pair.
            AddResistElementMaxAddition(ItemIds.ResistElementMaxAddition, DataTypes.NStringX, 1000, 0, NoCharacterTypes.None)
            ' FlagProbability, FlagMagicAbsorb, FlagResistElementSummon,
            ' FlagAddStatusDefenceTypeExtra and FlagHitReflections are Boolean with size 0.
            AddFlagProbability(ItemIds.FlagProbability, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddFlagMagicAbsorb(ItemIds.FlagMagicAbsorb, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddFlagResistElementSummon(ItemIds.FlagResistElementSummon, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddFlagAddStatusDefenceTypeExtra(ItemIds.FlagAddStatusDefenceTypeExtra, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddFlagHitReflections(ItemIds.FlagHitReflections, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' ResistElementAddDestruction is Int64, the same as ResistElementAdd and
            ' ResistElementChangeExtra.
            AddResistElementAddDestruction(ItemIds.ResistElementAddDestruction, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddResistElementAddEtc(ItemIds.ResistElementAddEtc, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' StringX with size 1000. It is the only StringX entry with that size.
            AddAdditionalSkill(ItemIds.AdditionalSkill, DataTypes.StringX, 1000, 0, NoCharacterTypes.None)
            ' AdditionalSkillId and AdditionalSkillIdNak are Int16, while AdditionalSkill just
            ' before them is StringX 1000.
            AddAdditionalSkillId(ItemIds.AdditionalSkillId, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddAdditionalSkillIdNak(ItemIds.AdditionalSkillIdNak, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddPortectLimitCount(ItemIds.PortectLimitCount, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' ResistElementChangeExtra is Int64, while ChangeExtraTime right after it is Byte.
            AddResistElementChangeExtra(ItemIds.ResistElementChangeExtra, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddChangeExtraTime(ItemIds.ChangeExtraTime, DataTypes.Byte, 0, 0, NoCharacterTypes.None)
            ' ResistElementAddExtra is Boolean with size 0, unlike ResistElementAdd, which is
            ' Int64.
            AddResistElementAddExtra(ItemIds.ResistElementAddExtra, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddFlagGetOnlyInCreation(ItemIds.FlagGetOnlyInCreation, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' GetOnlyInCreationCount is NStringX 260, the last entry with size 260. Only the
            ' SummonAbsorb, SummonIdentity and Change entries follow.
            AddGetOnlyInCreationCount(ItemIds.GetOnlyInCreationCount, DataTypes.NStringX, 260, 0, NoCharacterTypes.None)
            AddSummonAbsorb(ItemIds.SummonAbsorb, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            AddSummonIdentity(ItemIds.SummonIdentity, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' ChangeStr is Int64, ChangeCon and ChangeDex are Boolean, and ChangeWis is Int16.
            ' Each Change stat must be read through its own record.
            AddChangeStr(ItemIds.ChangeStr, DataTypes.Int64, 0, 0, NoCharacterTypes.None)
            AddChangeCon(ItemIds.ChangeCon, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            AddChangeDex(ItemIds.ChangeDex, DataTypes.Boolean, 0, 0, NoCharacterTypes.None)
            ' ChangeWis is Int16 with size 0, the last fixed-width entry, since ChangeInt after it
            ' is NStringX 500.
            AddChangeWis(ItemIds.ChangeWis, DataTypes.Int16, 0, 0, NoCharacterTypes.None)
            ' The last entry. Ids added after this line are also removed by Release, because Clear
            ' drops every key.
            AddChangeInt(ItemIds.ChangeInt, DataTypes.NStringX, 500, 0, NoCharacterTypes.None)
        End Sub

        ''' <summary>
        ''' Empties and drops the catalogue. It must follow a successful Initialize. On a table that
        ''' was never loaded, or that was already released, records is Nothing and Clear throws a
        ''' NullReferenceException.
        ''' </summary>
        Friend Shared Sub Release()
            ' Clear runs before the field is set to Nothing. Any other reference to this same
            ' dictionary object therefore also sees it empty afterwards.
            records.Clear()
            ' From here on, every GetRecord call except one for ItemIds.None throws until
            ' Initialize runs again.
            records = Nothing
        End Sub

        ''' <summary>
        ''' Resolves an attribute id to its catalogue entry. The None check runs before the
        ''' dictionary is touched, so None returns Nothing even when the catalogue is not loaded.
        ''' Any other id needs a loaded catalogue.
        ''' </summary>
        Friend Shared Function GetRecord(ByVal id As ItemIds) As ItemRecord
            ' Initialize never registers ItemIds.None. Without this early return, the indexer
            ' below would throw KeyNotFoundException for None instead of returning Nothing.
            If id = ItemIds.None Then Return Nothing
            ' The dictionary indexer throws KeyNotFoundException for an id that Initialize did not
            ' add. After Release it throws a NullReferenceException instead, because records is
            ' Nothing. Callers that cannot guarantee both conditions must handle these exceptions.
            Return records(id)
        End Function

    End Class

End Class
