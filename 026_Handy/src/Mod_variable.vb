' Holds program-wide state in one module: the ClsGloval settings object, the destination screen
' state, the row status, customer, purchase and print-condition objects, several Boolean flags and
' a running total. Every field starts at a fixed default (Neutral, None, False, 0 or an empty
' string), and any caller may overwrite it. Code that reads these fields therefore depends on the
' order in which screens set them.
Imports cls

Module Mod_variable

    Public ClsGloval As New Cls_GlovalValiable

    ''' <summary>
    ''' Values run from 0 to 3; Neutral (3) is the starting value of NextWindowState below.
    ''' </summary>
    Public Enum WState
        Irai = 0
        Todoke = 1
        Finish = 2
        Neutral = 3
    End Enum
    Public NextWindowState As WState = WState.Neutral                '遷移先画面 （「依頼」「届け」）
    Public RowStatus As kihon.EnumRowStatus = kihon.EnumRowStatus.None
    Public IraiData As New Cls_customer           '依頼先データ
    Public TodokeData As New Cls_customer           '届け先データ
    Public Buy As New str_buy
    Public BuyDetail As New str_buydetail
    '
    Public PrintJoken As New Cls_PrintJoken

    '---------------------------△新科目体系移行時コメント△-------------------------------------------------
    '変数を追加     20161222
    '-------------------------------------------------------------------------------------------------------
    Public IraiModFlg As Boolean = False        '依頼先用（モードチェンジフラグ）
    Public TodokeModFlg As Boolean = False      '届け先用（モードチェンジフラグ）
    Public BeforeIraiId As String = ""          '処理前の依頼先のお客様ID
    '一覧表用 ----------------------------------------------------------------------
    Public ReTodokeFlg As Boolean = False
    Public ReKiboFlg As Boolean = False
    Public ReSyoFlg As Boolean = False
    Public ReJokenFlg As Boolean = False
    '---------------------------------------------------------------------------------
    Public ReCalcFlg As Boolean = False                             '注文データ再計算抑止
    Public TotalAmount As Decimal = 0                           '総合計金額
    Public IraiDouFlg As Boolean = False          '依頼先同一・区分変更フラグ
    '--------------------------------------------------------------------------------------------------------
End Module
