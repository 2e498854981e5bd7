''' <summary>
''' Three parent-form kinds with explicit integer values 0 to 2.
''' </summary>
Public Enum EnumParentFrm
    ''' <summary>得意先</summary>
    Customer = 0
    ''' <summary>受付</summary>
    Uketuke = 1
    ''' <summary>注文書</summary>
    Chumonsyo = 2
End Enum
