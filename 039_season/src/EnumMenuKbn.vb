''' <summary>
''' Five menu choices numbered 0 to 4, so an unassigned variable holds Tyumonsyo.
''' </summary>
Public Enum EnumMenuKbn
    Tyumonsyo
    Hagaki
    Toriatukai
    CustMeibo
    SyohinMeibo
End Enum
