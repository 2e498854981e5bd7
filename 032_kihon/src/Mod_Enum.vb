''' <summary>
''' The part's enums, as its screens and the parts that open them name them.
''' </summary>
Public Module Mod_Enum

    ''' <summary>検索区分</summary>
    Public Enum EnumCustSearch
        All = 0
        Kana = 1
        Name = 2
        Tel = 3
        Add = 4
        Bunrui = 5
        Bunrui2 = 6
        Memo = 7
        No = 8
        Priority = 9
    End Enum

    ''' <summary>行の状態</summary>
    Public Enum EnumRowStatus
        NewRow = 0
        ModifyRow = 1
        NewRowAfter = 2
        None = -1
    End Enum

    ''' <summary>呼び出し元の画面</summary>
    Public Enum EnumParentFrm
        Customer = 0
        Uketuke = 1
        Tyumonsyo = 2
        PrintTaisyo = 3
        Jutyu = 4
    End Enum

    ''' <summary>お客様区分</summary>
    Public Enum EnumCustomerKbn
        All = 0
        Irai = 1
        Todoke = 2
        Seikyu = 3
        Kazoku = 4
    End Enum

    ''' <summary>登録区分</summary>
    Public Enum EnumEntry
        NewEntry = 0
        ModEntry = 1
        CopyEntry = 2
    End Enum

End Module
