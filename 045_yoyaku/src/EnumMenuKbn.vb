''' <summary>
''' Seven menu kinds numbered 0 to 6; DEFAULT is bracketed because Default is a reserved keyword in
''' Visual Basic.
''' </summary>
Public Enum EnumMenuKbn
    Tyumonsyo = 0
    Hagaki = 1
    Toriatukai = 2
    CustMeibo = 3
    SyohinMeibo = 4
    [DEFAULT] = 5
    others = 6
End Enum
