' Loads the data for an A4 laser label print into a DataSet and holds the PrintDocument used to
' print it. ue_query stores the left and top offsets, clears ds, and then builds one of two SQL
' statements: a test query of fixed placeholder values joined to the company master, or the live
' query that reads the current login's KronekoB2 rows together with their order header, order
' detail, product, noshi and company data and derives tax and cash-on-delivery totals. The chosen
' statement is run by cmn.modMSSSql.MySqlSelect into ds. The paging and counter fields are
' instance state, so their values persist between calls on the same component.
#Region "Imports"

Imports System.Drawing.Printing
Imports System
Imports System.Drawing
#End Region

Partial Public Class Cpt_A4_laser_422_betu
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor first, so the PrintDocument
        ' exists before the component is handed to a container.
        MyClass.New()

        ' A null container is allowed; when one is given it owns this component and disposes it
        ' together with its other members.
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'System.ComponentModel.Component をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed members are released only on an explicit Dispose, not when called from a
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base cleanup happens even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナーで必要です。
    'Windows コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    '印刷ドキュメント
    Public WithEvents pd As System.Drawing.Printing.PrintDocument


    ''' <summary>
    ''' Filled by ue_query; each call clears it first.
    ''' </summary>
    Dim ds As New DataSet            '更新用データセット
#Region "変数宣言"
    Public key As Integer          'データセットの行ポインタ
    Public il_page As Integer         '行カウンター
    Public il_totalpage As Integer        '全行数
    Public ag_status As Boolean = True   'ファイルオープンチェック

    Dim pageStartKey As New ArrayList() 'ページごと開始データポインタ

    Public pagePreViewFlg As Boolean = True   'プレビュー画面表示（局指定の折り返し時処理を行う）
    Dim printStart As Boolean = True            'プレビュー起動時表示用
    Dim startno As Integer                    '開始通し№
    Public leftmargin As Decimal = 0   'レイアウト微調整値（ミリ値）
    Public topmargin As Decimal = 0    'レイアウト微調整値（ミリ値）
#End Region

    '【宅急便】送り状データ（標準）印刷設定
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim SQL As String
        'レイアアウトずれ調整値
        leftmargin = leftm
        topmargin = topm

        'SELECT文
        SQL = ""
        'データセットをクリア 
        ds.Clear()

        ' With test_flg set, every label field is a literal and only the company columns come from
        ' m_company, so the result does not depend on any KronekoB2 rows.
        If test_flg = True Then
            'テスト
            SQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQL = SQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            SQL = SQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQL = SQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf

            SQL = SQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn," & vbCrLf
            SQL = SQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQL = SQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQL = SQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax," & vbCrLf

            ' Company columns such as company_tel and company_name are read from the real
            ' m_company row, so a test print still shows the company's own details.
            SQL = SQL & "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name, "
            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn  " & vbCrLf
            SQL = SQL & " From m_company "
            ' Single quotes are doubled so the company code stays inside the SQL string literal.
            SQL = SQL & " Where m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf

        Else

            ' Live branch: one result row per KronekoB2 row of the current login and slip type.
            SQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf

            SQL = SQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            SQL = SQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf


            SQL = SQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            SQL = SQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part keeps one NULL address part from making the whole concatenated
            ' address NULL.
            SQL = SQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            SQL = SQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            SQL = SQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            SQL = SQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Each product column follows the same test: if the three daihiki_Syoname values
            ' together are empty, the order detail's name, quantity and product print_flg are
            ' used; otherwise the KronekoB2 names are used with quantity '0' and print_flg '1'.
            ' For example, daihiki_Syoname1 'A' with the others NULL gives length 1, so
            ' syohin_name1 is 'A'.
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            SQL = SQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            ' tekiyo is filled with the detail's tekiyo_cd and nosi with the noshi master name,
            ' which is NULL when no m_noshi row matches.
            SQL = SQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf

            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbCrLf

            SQL = SQL & "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbCrLf

            ' Tax base is KronekoB2.daihiki_amount when present, otherwise the three detail
            ' amounts plus soryo, NULLs as 0. With tax_kbn '1' the base is treated as
            ' tax-inclusive: 1100 at tax_rates 0.1 gives 1100 - 1100/1.1 = 100. Otherwise tax is
            ' base × rate: 1000 × 0.1 = 100. Both results pass through dbo.hasusyori with
            ' hasusyori_kbn.
            SQL = SQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            SQL = SQL & " ( ( KronekoB2.daihiki_amount ) "
            SQL = SQL & "  / (m_company.tax_rates + 1))) else "
            SQL = SQL & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' The numeric(15,3) casts make the division and multiplication run in decimal with
            ' three places instead of the columns' own types.
            SQL = SQL & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            SQL = SQL & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQL = SQL & "  / (m_company.tax_rates + 1))) else "
            SQL = SQL & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            SQL = SQL & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base; with tax_kbn '1' it is the base as is (1100 stays
            ' 1100), otherwise the base plus its rounded tax (1000 + 100 = 1100).
            SQL = SQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            SQL = SQL & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            SQL = SQL & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            SQL = SQL & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            SQL = SQL & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            SQL = SQL & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQL = SQL & "  * (m_company.tax_rates ))) end end daibiki_amount,"
            ' A NULL cool/refrigeration flag is returned as 0.
            SQL = SQL & "isnull(coolreito_reizokbn,0) coolreito_reizokbn  "

            ' LEFT OUTER JOINs keep every KronekoB2 row even when no Buy or Buy_detail row
            ' matches; the order columns are then NULL.
            SQL = SQL & " FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            SQL = SQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            SQL = SQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' row_no ties each KronekoB2 row to a single detail line of the order.
            SQL = SQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf

            '2016.07.06 商品
            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            ' The product master is joined three times, once per product slot, to fetch each
            ' slot's print_flg.
            SQL = SQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf

            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            SQL = SQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf

            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            SQL = SQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf

            SQL = SQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added with a comma, so it is cross-joined and limited by the WHERE
            ' clause; if no company row matches the code, the query returns no rows at all.
            SQL = SQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf

            ' SYSTEM_USER limits the rows to those written under the current SQL Server login, and
            ' dentype to the current slip type; quotes are doubled as above.
            SQL = SQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(Mod_variable.gs_dentype, "'", "''") & "' AND " & vbCrLf
            SQL = SQL & "m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no gives the order in which rows come back, and so the order of the labels.
            SQL = SQL & "ORDER BY KronekoB2.auto_no"


        End If

        ' Runs the built statement and fills ds; st reports whether the select succeeded.
        Dim st As Boolean = cmn.modMSSSql.MySqlSelect(SQL, ds, True)
        If st = True Then
        Else
        End If
    End Sub


End Class
