''' <summary>
''' 商品別追跡メール用
''' </summary>
Public Structure str_syohin_print
    ''' <summary>
    ''' The Date fields kibobi, hasoubi, hasoudt and seikyudt are value types, so an unset one holds
    ''' 1 January 0001 rather than Nothing.
    ''' </summary>
    Dim kibobi As Date
    Dim hinmei As String
    Dim juryo As String
    Dim memo As String
    Dim lcd As String
    Dim rcd As String
    Dim kikaku As String
    Dim tanka As String
    Dim suryo As String
    ''' <summary>
    ''' The numbered groups hinmei, tanka, suryo and syocd give room for three product lines, all
    ''' stored as text.
    ''' </summary>
    Dim hinmei2 As String
    Dim tanka2 As String
    Dim suryo2 As String
    Dim soryo As String
    Dim hasoubi As Date
    Dim denban As String
    Dim nosi As String
    Dim kiboyotei_time As String
    Dim tuti As String
    Dim hinmei3 As String
    Dim tanka3 As String
    Dim suryo3 As String
    Dim syocd As String
    Dim syocd2 As String
    Dim syocd3 As String
    Dim hasoudt As Date
    Dim ukeyy As String
    Dim ukemm As String
    Dim ukedd As String
    Dim amount1 As String
    Dim amount2 As String
    Dim amount3 As String
    ''' <summary>
    ''' Amounts are Strings, so any sum or tax calculation must convert them to numbers first.
    ''' </summary>
    Dim totalamount As String
    Dim coolkbn As String        'クール区分　0,NULL: 常温、 1: クール
    Dim seikyudt As Date         '請求日
    Dim taxamount As String      '消費税額
    Dim yprisize As String       'ペット保険申し込み可否
    Dim tusinran_comment As String  '通信欄にセットするコメント
    Dim siharai_kigen As String  'チェックアウト支払期限日
End Structure
