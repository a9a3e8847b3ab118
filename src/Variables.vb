''' <summary>
''' Holds the program's shared state as public module fields: character identity, raw imported data,
''' item, enchant and gem lookup tables, the currently equipped gear, and stored settings with their
''' starting values. Every field is initialized where it is declared, so the tables exist as empty
''' Hashtables and the strings start empty rather than Nothing. Because the module is shared and
''' every member is public and writable, all code in the program reads and changes the same single
''' copy.
''' </summary>
Public Module Variables
    Public charName As String = ""
    Public charRealm As String = ""
    Public charZone As String = ""
    ''' <summary>
    ''' ArrayList stores untyped Object elements, so code that reads these lists must cast each item
    ''' itself.
    ''' </summary>
    Public rawDamage As New ArrayList
    Public rawGear As New ArrayList
    Public rawTalents As String = ""
    Public rawGlyphs As String = ""

#Region "Equipment Dictionaries"

    'Equipment Dictionaries
    Public AllItemsArray_Name As New Hashtable
    ''' <summary>
    ''' Items are kept in two tables, one keyed by name and one by id, and whoever fills them has to
    ''' keep both in step.
    ''' </summary>
    Public AllItemsArray_Id As New Hashtable
    ''' <summary>
    ''' There is one table per equipment slot, and finger and trinket each get a single table even
    ''' though a character can equip two of them.
    ''' </summary>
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

    'Enchant Arrays
    Public EnchantHash_Id As New Hashtable
    ''' <summary>
    ''' Enchants, gems and socket bonuses follow the same pattern, with one table by name and one by
    ''' id.
    ''' </summary>
    Public EnchantHash_Name As New Hashtable

    'Gem Arrays
    Public GemHash_Name As New Hashtable
    Public GemHash_Id As New Hashtable
    Public SocketBonus_Name As New Hashtable
    Public SocketBonus_Id As New Hashtable

    'Current Gear Arrays
    Public CurrentGear As New Hashtable
    Public CurrentGems As New Hashtable
    Public CurrentEnchants As New Hashtable
    Public GearSetHash As New Hashtable

    'Save Dictionaries
    Public Coefficients As New Hashtable
    Public Spells As New Hashtable
    Public Ratings As New Hashtable
    Public Intellect As New Hashtable
    Public TalentsHash As New Hashtable
    Public TotemHash As New Hashtable

    'Saved Var
    Public StoredMobLevel As String = ""
    Public StoredShamanLevel As Integer = 0
    Public StoredRace As String = ""

    ''' <summary>
    ''' Hit and crit can hold fractional values, while spell damage and haste rate are whole
    ''' numbers.
    ''' </summary>
    Public StoredHitRate As Decimal = 0.00
    Public StoredSpellDmg As Integer = 0
    Public StoredCritPerc As Decimal = 0.00
    Public StoredHasteRate As Integer = 0

    ''' <summary>
    ''' These start at nonzero defaults, unlike most stored values, which start at zero or empty.
    ''' </summary>
    Public StoredLBCast As Decimal = 2.0
    Public StoredCLCast As Decimal = 1.5
    Public StoredLvBCast As Decimal = 1.5
    Public StoredFSGCD As Decimal = 1.5
    Public StoredFightLength As Decimal = 0.00
    Public StoredHeroism As Boolean = False

    Public StoredWoACheck As Integer = 0
    Public StoredImpMoon As Integer = 0
    Public StoredGoLBCheck As Decimal = 0.0
    Public StoredGoLvBCheck As Decimal = 0.0
    Public StoredClearcastUp As Decimal = 1.0

    Public StoredLatency As Decimal = 0.0
    Public StoredInstantLatency As Decimal = 0.0

    'Spell Power Stack
    Public StoredTenHitBox As Integer = 0
    Public StoredTenCritBox As Integer = 0
    Public StoredTenSPBox As Integer = 0
    Public StoredTenHasteBox As Integer = 0

    'Gem Checkor for auto-opti
    Public StoredDefBlueGem As String = ""
    Public StoredDefYellowGem As String = ""
    Public StoredDefRedGem As String = ""
    Public StoredDefMetaGem As String = ""
    Public StoredMetaCrit As Integer = 0

    'Points from gear
    Public SPFromGear As Integer = 0
    Public HitFromGear As Integer = 0
    Public CritFromGear As Integer = 0
    Public HasteFromGear As Integer = 0
    Public IntFromGear As Integer = 0

    'Previous DPS
    Public PrevDPS As Integer = 0
    ''' <summary>
    ''' The previous DPS is stored as a whole number, while the previous crit and hit keep their
    ''' fractions.
    ''' </summary>
    Public PrevCrit As Decimal = 0
    Public PrevHit As Decimal = 0

    'Load Disable
    Public LoadDisable As Boolean = False

    Public CYCLE As String = "LB Spam"

#End Region


End Module
