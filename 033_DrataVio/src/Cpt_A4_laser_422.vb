' Loads the rows that the PrintDocument `pd` prints, keeping them in the shared DataSet `ds`
' together with the left and top margins. `ue_query` is the only data step. It stores the margins,
' empties `ds`, and fills it through `MySqlSelect`. With `test_flg` True it reads fixed literal
' values alongside the current company's `m_company` row. Otherwise it reads the current SQL
' login's `KronekoB2` rows joined to order, detail, product, noshi and company data. Anything that
' reads `ds` or the margins sees the values from the latest `ue_query` call.
Option Strict On

Imports System.Drawing.Printing
Imports cmn.modMSSSql
Imports cls.ModFTP
Imports ExTextBox
Imports System.Linq
Imports System.Collections

Partial Public Class Cpt_A4_laser_422
    Inherits System.ComponentModel.Component

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that `Handles` clauses in this class can receive the PrintDocument's
    ''' events; the instance itself is created in `InitializeComponent`.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the query result of `ue_query`; the same instance is reused and emptied at the start
    ''' of every query.
    ''' </summary>
    Private ds As New DataSet

    Public key As Integer 'レコードキー
    Public il_page As Integer '現在のページ
    Public il_totalpage As Integer '総ページ数
    Public ag_status As Boolean = True '印刷するかしないかのフラグ

    ''' <summary>
    ''' Created empty with each instance as an untyped list.
    ''' </summary>
    Private pageStartKey As New ArrayList
    Public pagePreViewFlg As Boolean = True
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Both margins start at 0 and are overwritten by each `ue_query` call with its `leftm` and
    ''' `topm` arguments.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so `InitializeComponent` runs before the
        ' component registers with the container; once added, disposing the container also
        ' disposes this component.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()
    End Sub

    'Component は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the designer's components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャはコンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Stores the margins, then loads print rows into `ds`. `test_flg` True builds one row per
    ''' `m_company` match from literal values; False builds rows from `KronekoB2` for the current
    ''' session user and the document type in `gs_dentype`.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        Dim sql As String = ""
        ' DataSet.Clear removes the rows of every table in `ds`, so rows from an earlier call are
        ' not mixed into this result.
        ds.Clear()

        If test_flg = True Then
            '会社情報を取得
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine
            ' In this branch nearly all columns are constants. Only `tax_kbn`, the company columns
            ' and `coolreito_reizokbn` come from the `m_company` row.
            sql += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbNewLine
            sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine
            sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine
            sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine
            sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine
            sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            ' `kibo_dt` uses the server's current date/time, like the `ukedt` columns at the start
            ' of the select list.
            sql += "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn, " & vbNewLine
            sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax, tax_kbn," & vbNewLine
            sql += "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name,"
            ' ISNULL turns a missing `coolreito_reizokbn` into 0, so that column is never NULL in
            ' either branch.
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn  " & vbNewLine
            sql += " From m_company "

            ' Doubling each single quote keeps the company code inside the string literal of the
            ' SQL text; the same escaping is applied in the other branch.
            sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
        Else
            '会社情報を取得
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbNewLine
            ' `Den_toiawase` and the print counts are renamed to the same aliases the other branch
            ' produces, so both branches yield matching column names.
            sql += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbNewLine
            sql += "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbNewLine
            sql += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbNewLine
            sql += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbNewLine
            sql += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbNewLine
            ' ISNULL makes each address part default to an empty string before concatenation; a
            ' single NULL part would otherwise make the whole joined address NULL.
            sql += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbNewLine
            sql += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbNewLine
            sql += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbNewLine
            sql += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbNewLine
            sql += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbNewLine
            sql += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbNewLine
            sql += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbNewLine
            ' All nine CASE columns use the same test: LEN of the three `daihiki_Syoname` values
            ' joined together. When that is 0, because all three are NULL or empty (LEN also
            ' ignores trailing spaces), names, quantities and print flags come from `Buy_detail`
            ' and the matching `m_syohin`. Otherwise the `KronekoB2` names are used with quantity
            ' '0' and print flag '1'.
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbNewLine
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbNewLine
            sql += "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbNewLine
            sql += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbNewLine
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbNewLine
            sql += "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbNewLine
            ' `tax` is computed from `KronekoB2.daihiki_amount` when it is present, else from the
            ' three `syohin_amount` values plus `soryo`. With `tax_kbn` '1' it is amount −
            ' amount/(`tax_rates`+1); otherwise it is amount × `tax_rates`. Either result passes
            ' through `dbo.hasusyori` with `hasusyori_kbn`. With `tax_rates` 0.1, an amount of
            ' 1100 under '1' gives 1100 − 1000 = 100; an amount of 1000 otherwise gives 100.
            sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql += " ( ( KronekoB2.daihiki_amount ) "
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' NULL amounts count as 0 and are cast to numeric(15,3) before summing, so one missing
            ' amount does not make the whole total NULL.
            sql += "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql += " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql += "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' `daibiki_amount` uses the same choice of source. With `tax_kbn` '1' it is the amount
            ' as is; otherwise it is the amount plus `dbo.hasusyori` of amount × `tax_rates`. For
            ' example, 1000 at rate 0.1 gives 1000 + 100 = 1100.
            sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            sql += " else ( KronekoB2.daihiki_amount ) +  " & vbNewLine
            sql += " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            ' Here the plain sum is returned without the numeric(15,3) casts that the tax branches
            ' apply.
            sql += "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql += " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbNewLine
            sql += " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql += "  * (m_company.tax_rates ))) end end daibiki_amount, "
            sql += "isnull(coolreito_reizokbn,0) coolreito_reizokbn  "
            ' The LEFT OUTER JOINs keep every matching `KronekoB2` row even when no order, detail,
            ' product or noshi row matches; the columns from the missing side then come back NULL.
            sql += " FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbNewLine
            sql += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbNewLine
            ' The detail join also matches `row_no`, pairing each `KronekoB2` row with the
            ' `Buy_detail` line of the same row number.
            sql += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbNewLine
            sql += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbNewLine
            sql += "KronekoB2.row_no = Buy_detail.row_no " & vbNewLine
            sql += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbNewLine
            sql += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbNewLine
            sql += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbNewLine
            sql += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbNewLine
            sql += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbNewLine
            sql += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbNewLine
            sql += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbNewLine
            ' `m_company` is joined with a comma, which is a cross join. The WHERE clause limits
            ' it to the current company code, so each `KronekoB2` row appears once per matching
            ' company row.
            sql += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbNewLine
            ' SYSTEM_USER is the login name of the current SQL Server session, so only `KronekoB2`
            ' rows recorded under that login are read.
            sql += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbNewLine
            sql += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
            ' Sorting by `auto_no` fixes the order in which rows sit in `ds`.
            sql += "ORDER BY KronekoB2.auto_no"
        End If



        ' Nothing is done with a False result here, so `ue_query` ends the same way whether or not
        ' the select succeeded.
        If MySqlSelect(sql, ds, True) = False Then

        End If

    End Sub

End Class
