''' <summary>
''' Five search kinds numbered 0 to 4, so each value can be stored or passed as an integer.
''' </summary>
Public Enum EnumKaiinSearchType
    CustAddSearch = 0
    CustTelSearch = 1
    CustNameSearch = 2
    CustKanaSearch = 3
    CustMemoSearch = 4
End Enum
