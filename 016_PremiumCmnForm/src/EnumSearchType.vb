''' <summary>
''' Eight search kinds with explicit values 0 to 7, so each member's integer stays fixed if members
''' are reordered: two requester searches, three phone-number searches, then customer name, kana and
''' memo.
''' </summary>
Public Enum EnumSearchType
    ''' <summary>依頼者検索</summary>
    IraiDefSearch = 0
    ''' <summary>依頼者（お届け先）検索</summary>
    IraiTodokeSearch = 1
    ''' <summary>お届け先電話番号検索</summary>
    TodokeTelSearch = 2
    ''' <summary>依頼者電話番号検索</summary>
    IraiTelSearch = 3
    ''' <summary>得意先電話番号検索</summary>
    CustTelSearch = 4
    ''' <summary>得意先名検索</summary>
    CustNameSearch = 5
    ''' <summary>得意先名カナ検索</summary>
    CustKanaSearch = 6
    ''' <summary>得意先メモ検索</summary>
    CustMemoSearch = 7
End Enum
