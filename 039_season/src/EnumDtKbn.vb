''' <summary>
''' Three-way choice in which UnSelect is 0 and the default, then Uke 1 and Hassou 2.
''' </summary>
Public Enum EnumDtKbn
    UnSelect
    Uke
    Hassou
End Enum
