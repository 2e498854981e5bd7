Public Enum EnumSyoKbn
    ''' <summary>
    ''' UnSelect is zero, so an unset value reads as UnSelect.
    ''' </summary>
    UnSelect
    Syohin      '商品（単品）
    SyoBunrui   '商品（分類）
    Kotei       '固定

End Enum
