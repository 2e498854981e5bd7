''' <summary>呼び出し元の画面</summary>
Public Enum EnumParentFrm
    menu = 0
    hed = 1
    meisai = 2
End Enum

''' <summary>お客様区分</summary>
Public Enum EnumCustomerKbn
    keiju = 0
    oosima = 1
    seikyu = 2
End Enum

''' <summary>行の状態</summary>
Public Enum EnumRowStatus
    new_row = 0
    update_row = 1
End Enum
