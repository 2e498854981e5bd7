' Loads the rows for one print run into the class-level DataSet ds, and holds a PrintDocument
' together with paging, status and margin fields for printing them. ue_query is the entry point.
' It records the left and top margins and clears ds. It then fills ds either with one row of
' placeholder values for a test print, or with the KronekoB2 rows belonging to the current SQL
' login, joined to order, order-line, product, noshi and company data. ds only holds rows after
' ue_query has run, so it must be called before any code reads them.
Option Strict Off
Option Explicit On

Imports cmn.modMSSSql
Imports System.Drawing.Printing

Partial Public Class Cpt_A4_laser_422_brabevik
    Inherits System.ComponentModel.Component

    'Component は コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor first, so InitializeComponent has already
        ' created pd when the component is added to the container.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナーのサポートに必要です。
        If (container IsNot Nothing) Then
            ' Once registered, the component is disposed together with its container.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、Dispose をオーバーライドしてコンポーネントリストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the child
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this PrintDocument's events. The instance is created
    ''' in InitializeComponent, so it exists once either constructor has run.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ' DataSet
    Dim ds As New DataSet
    Public key As Integer
    Public il_page As Integer '現在ページ
    Public il_totalpage As Integer '全ページ数
    Public ag_status As Boolean = True
    Private pageStartKey As New ArrayList
    Public pagePreViewFlg As Boolean = True
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Both margins start at 0 and are overwritten on every ue_query call, so a value assigned
    ''' directly to them beforehand is replaced by the arguments.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Stores the margins, then builds one of two SELECT statements depending on test_flg and hands
    ''' it to MySqlSelect to fill ds. The method returns no result, so callers can only tell whether
    ''' rows arrived by looking at ds. Both branches filter on the company code from
    ''' Mod_variable.ClsGloval.gs_company, so the result is empty when no m_company row matches.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim ls_sql As String

        leftmargin = leftm
        topmargin = topm

        ls_sql = ""
        ' DataSet.Clear removes the rows but keeps the table definitions, so rows from an earlier
        ' call cannot mix with this run's rows.
        Call ds.Clear()

        'ＳＱＬ文の設定
        If test_flg = True Then  'add 2010/08/06
            'データ作成
            ls_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf _
                   & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf _
                   & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf _
                   & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf _
                   & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf _
                   & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf _
                   & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf _
                   & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf _
                   & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf _
                   & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf _
                   & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf _
                   & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf _
                   & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf _
                   & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn, " & vbCrLf _
                   & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf _
                   & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf _
                   & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ls_sql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax, tax_kbn," & vbCrLf _
                  & "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name,"
            ' The test row mixes literal placeholder columns with real m_company columns
            ' (company_tel through company_name, lcd, tax_kbn, coolreito_reizokbn). As a result, a
            ' test print still carries the company's actual header data, and it produces a row
            ' only if the company exists. coolreito_reizokbn falls back to 0 when it is NULL.
            ls_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, " & vbCrLf _
                   & "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " & vbCrLf _
                   & " From m_company "
            ' Replace doubles each single quote, so a quote inside the company code stays inside
            ' the SQL string literal instead of ending it.
            ls_sql &= " Where m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else

            ' Each product name, quantity and print flag column uses the same test. It
            ' concatenates KronekoB2.daihiki_Syoname1 to 3, with NULLs treated as empty. If the
            ' LEN of that string is 0 (all three NULL or empty; LEN also ignores trailing spaces),
            ' the values come from Buy_detail and the matching m_syohin rows. Otherwise all three
            ' names come from KronekoB2, every quantity becomes '0' and every print flag becomes
            ' '1'. For example, if daihiki_Syoname1 is set and the other two are NULL,
            ' syohin_name2 and syohin_name3 come back NULL.
            ls_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf _
                    & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf _
                    & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf _
                    & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf _
                    & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf _
                    & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf _
                    & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf _
                    & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf _
                    & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf _
                    & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf _
                    & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf _
                    & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf _
                    & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then syohin1.print_flg else '1' end print_flg1, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then syohin2.print_flg else '1' end print_flg2, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf _
                    & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " _
                    & " then syohin3.print_flg else '1' end print_flg3, " & vbCrLf _
                    & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf _
                    & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf _
                    & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbCrLf _
                    & "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbCrLf
            '-----------------2013/02/07 合計金額修正 --------------------------------
            ls_sql &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - " _
                    & " ( ( KronekoB2.daihiki_amount ) " _
                    & "  / (m_company.tax_rates + 1))) else " _
                    & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) " _
                    & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - " _
                    & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " _
                    & "  / (m_company.tax_rates + 1))) else " _
                    & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) " _
                    & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' Both tax and daibiki_amount start from KronekoB2.daihiki_amount when it is not NULL.
            ' Otherwise they start from the sum of syohin_amount1 to 3 plus soryo, with NULLs as
            ' 0. When tax_kbn is '1', tax = hasusyori(hasusyori_kbn, amount - amount / (tax_rates
            ' + 1)) and daibiki_amount is the amount unchanged. Example with rate 0.10 and amount
            ' 1100: 1100 - 1000 = 100 tax, total 1100. For any other tax_kbn, tax =
            ' hasusyori(hasusyori_kbn, amount * tax_rates) and daibiki_amount = amount + that
            ' value. Example: 1000 gives 100 tax and a total of 1100.
            ls_sql &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount " _
                    & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf _
                    & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) " _
                    & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) " _
                    & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf _
                    & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" _
                    & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " _
                    & "  * (m_company.tax_rates ))) end end daibiki_amount,"
            '-----------------2013/02/07 合計金額修正 --------------------------------

            ls_sql &= "isnull(coolreito_reizokbn,0) coolreito_reizokbn,  "
            ' Each weight column is the line's quantity times the product's juryo, with either
            ' side NULL counting as 0. For example, 3 × 1.5 gives 4.5. The left outer joins keep a
            ' KronekoB2 row even when no Buy, Buy_detail, product or noshi row matches; those
            ' columns then come back NULL. Buy_detail is matched per KronekoB2 row through row_no.
            ' m_company is listed with a comma, so it is joined only through the WHERE filter on
            ' company_cd.
            ls_sql &= "ISNULL(Buy_detail.Syohin_su1, 0) * ISNULL(syohin1.juryo, 0) syohin1_juryo, " & vbCrLf _
                    & "ISNULL(Buy_detail.Syohin_su2, 0) * ISNULL(syohin2.juryo, 0) syohin2_juryo, " & vbCrLf _
                    & "ISNULL(Buy_detail.Syohin_su3, 0) * ISNULL(syohin3.juryo, 0) syohin3_juryo " & vbCrLf _
                    & " FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf _
                    & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf _
                    & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf _
                    & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf _
                    & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf _
                    & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf _
                    & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf _
                    & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf _
                    & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf _
                    & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf _
                    & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf _
                    & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf _
                    & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows whose UserName equals SYSTEM_USER, the login of the current connection,
            ' and whose dentype equals Mod_variable.gs_dentype are selected. Quotes in both filter
            ' values are doubled like in the test branch. Sorting by auto_no sets the order in
            ' which the rows land in ds.
            ls_sql &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(Mod_variable.gs_dentype, "'", "''") & "' AND " & vbCrLf _
                    & "m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf _
                    & "ORDER BY KronekoB2.auto_no"

        End If

        'ＳＱＬ分実行
        If MySqlSelect(ls_sql, ds, True) = False Then
            ' When MySqlSelect reports failure, the method returns straight away. Because this is
            ' the last step, both paths end the method the same way, with ds holding whatever
            ' MySqlSelect left in it.
            Exit Sub
        End If

    End Sub
End Class
