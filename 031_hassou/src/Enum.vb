''' <summary>
''' 外部検索画面 検索対象区分
''' </summary>
Public Enum EnumCustSearch
    All = 1
    Kana = 2
    Name = 3
    Tel = 4
    Tekiyo = 5
    Add = 6
    ''' <summary>
    ''' No is 8 and Memo is 7, so declaration order differs from numeric order.
    ''' </summary>
    No = 8
    Memo = 7
    Dentype = 9
    Kibobi = 10
    Yoteidt = 11
End Enum

''' <summary>
''' 得意先区分
''' </summary>
Public Enum EnumCustomerKbn
    All = 1
    Irai = 2
    Todoke = 3
    Seikyu = 4
End Enum

''' <summary>
''' Members start at 1, so an unset value of 0 matches none of them.
''' </summary>
Public Enum EnumSyukeiKijun
    Syohin = 1
    Irainusi = 2
End Enum
