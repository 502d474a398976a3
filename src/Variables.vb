''' <summary>
''' Holds the program's shared state as Public module fields, so every other part of the program
''' reads and writes the same single instances instead of passing them around. The fields are
''' created once, when the module is first used. Collections start empty, strings start as empty
''' text, and numbers start at zero or at fixed defaults. Nothing here controls who may change a
''' value or in what order. Hashtable and ArrayList are untyped, so their keys and values are Object
''' and must be cast when read.
''' </summary>
Public Module Variables
    
    Public charName As String = ""
    Public charRealm As String = ""
    Public charZone As String = ""
    ''' <summary>
    ''' New creates an empty list rather than Nothing, so callers can Add without a null check, but
    ''' each element comes back as Object.
    ''' </summary>
    Public rawDamage As New ArrayList
    Public rawGear As New ArrayList
    Public rawTalents As String = ""
    Public rawGlyphs As String = ""

    ''' <summary>
    ''' The paired _Name and _Id tables are separate Hashtables that nothing here keeps in step.
    ''' Reading a missing key returns Nothing rather than throwing.
    ''' </summary>
    Public AllItemsArray_Name As New Hashtable
    Public AllItemsArray_Id As New Hashtable
    Public HeadArray As New Hashtable
    Public NeckArray As New Hashtable
    Public ShoulderArray As New Hashtable
    Public ChestArray As New Hashtable
    Public WaistArray As New Hashtable
    Public LegsArray As New Hashtable
    Public FeetArray As New Hashtable
    Public WristArray As New Hashtable
    Public HandsArray As New Hashtable
    Public FingerArray As New Hashtable
    Public TrinketArray As New Hashtable
    Public BackArray As New Hashtable
    Public MainHandArray As New Hashtable
    Public OffHandArray As New Hashtable
    Public RelicArray As New Hashtable

    Public EnchantHash_Id As New Hashtable
    Public EnchantHash_Name As New Hashtable

    Public GemHash_Name As New Hashtable
    Public GemHash_Id As New Hashtable
    Public SocketBonus_Name As New Hashtable
    Public SocketBonus_Id As New Hashtable

    Public CurrentGear As New Hashtable
    Public CurrentGems As New Hashtable
    Public CurrentEnchants As New Hashtable
    Public GearSetHash As New Hashtable

    Public Coefficients As New Hashtable
    Public Spells As New Hashtable
    Public Ratings As New Hashtable
    Public Intellect As New Hashtable
    Public TalentsHash As New Hashtable
    Public TotemHash As New Hashtable
    Public SpellsToCast As New Hashtable

    Public StoredMobLevel As String = ""
    Public StoredRace As String = ""
    ''' <summary>
    ''' Integer fields hold whole numbers only, so a fractional Decimal result must be converted
    ''' before it is stored, and that conversion rounds.
    ''' </summary>
    Public StoredIntellect As Integer = 0
    Public StoredHitRate As Decimal = 0
    Public StoredSpellDmg As Integer = 0
    Public StoredCritPerc As Decimal = 0
    Public StoredHasteRate As Integer = 0
    Public StoredMastRate As Integer = 0

    Public StoredEleOverChance As Decimal = 0
    ''' <summary>
    ''' These start at nonzero defaults (2, 1.5, 1.5, 1.5, 1.5, 18), so they hold usable values
    ''' before any assignment. The D suffix makes 1.5 a Decimal literal.
    ''' </summary>
    Public StoredLBCast As Decimal = 2
    Public StoredCLCast As Decimal = 1.5D
    Public StoredLvBCast As Decimal = 1.5D
    Public StoredFSGCD As Decimal = 1.5D
    Public StoredUEGCD As Decimal = 1.5D
    Public StoredFSDoTTime As Integer = 18
    Public StoredFightLength As Decimal = 0
    Public StoredHeroism As Boolean = False
    Public StoredWoACheck As Integer = 0
    Public StoredGoLBCheck As Decimal = 0
    Public StoredGoLvBCheck As Decimal = 0
    Public StoredGoSCheck As Integer = 0
    Public StoredClearcastUp As Decimal = 1
    Public StoredLSBenefit As Decimal = 0
    Public StoredFulmCharge As Integer = 0
    Public StoredRollingRamp As Decimal = 0
    Public StoredLatency As Decimal = 0
    Public StoredInstantLatency As Decimal = 0
    Public StoredTenHitBox As Integer = 0
    Public StoredTenCritBox As Integer = 0
    Public StoredTenSPBox As Integer = 0
    Public StoredTenHasteBox As Integer = 0
    Public StoredTenMasteryBox As Integer = 0

    Public StoredDefBlueGem As String = ""
    Public StoredDefYellowGem As String = ""
    Public StoredDefRedGem As String = ""
    Public StoredDefMetaGem As String = ""
    Public StoredDefPrisGem As String = ""
    Public StoredMetaCrit As Integer = 0

    Public SpiFromGear As Integer = 0
    Public HitFromGear As Integer = 0
    Public CritFromGear As Integer = 0
    Public HasteFromGear As Integer = 0
    Public IntFromGear As Integer = 0
    Public SPFromGear As Integer = 0
    Public MastFromGear As Integer = 0

    ''' <summary>
    ''' These start at zero, so any comparison made before the first assignment is against zero.
    ''' </summary>
    Public PrevDPS As Integer = 0
    Public PrevCrit As Decimal = 0
    Public PrevHit As Decimal = 0
    Public PrevMast As Decimal = 0

    Public LoadDisable As Boolean = False

End Module
