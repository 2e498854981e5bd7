Imports System

''' <summary>
''' 読込パターンを表す列挙型
''' </summary>
Public Enum EnumDtKbn
    Uketuke = 0 '受付
    Hassou = 1  '発送
    Seikyu = 2  '請求
    yotei = 3   '・・・ここから未定(9/17)請求日付内訳
End Enum

''' <summary>
''' 顧客検索の条件
''' </summary>
Public Enum EnumCustSearch
    ''' <summary>
    ''' Numbering starts at 1, so an unset EnumCustSearch value (0) matches no member.
    ''' </summary>
    All = 1 '全レコードを対象とする
    Kana = 2 'フリガナで検索
    Name = 3 '名前で検索
    Tel = 4 '電話番号で検索
    Bunrui = 5 '分類で検索
    Add = 6 '住所で検索
    Bunrui2 = 7 '第2分類で検索
End Enum

''' <summary>
''' 親フォームの種類
''' </summary>
Public Enum EnumParentFrm
    SeikyuKobetu = 0
    SeikyuIkkatu = 1
    TyumonUketuke = 2
    SeikyuSyokai = 3
    SeikyuSyokaiIkkau = 4
End Enum

''' <summary>
''' 印刷区分
''' </summary>
Public Enum EnumPrintKbn
    ''' <summary>
    ''' All is 0, so an unset EnumPrintKbn value equals All.
    ''' </summary>
    All = 0
    TyumonUketuke = 1
    Seikyusyo = 2
    Sonota = 3
End Enum
