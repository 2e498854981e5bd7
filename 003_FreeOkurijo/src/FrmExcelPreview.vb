' Builds shipping-label pages from either stored shipment rows or one fixed sample row, fills an
' Excel layout template through the CellReport library, and shows the pages in a viewer with
' paging, zoom and printing. On load, ue_preview runs the query and renders one page per result
' row. For each row it calls SetFields, which copies every column into the template cell whose
' variable is "**" plus the column name. The CellReport1 document built by ue_preview is reused by
' ue_print, so printing depends on a preview having run first. With DirectPrintFlg set, the form
' stays hidden, prints without a dialog when pages exist, and then closes itself.
Imports System.IO
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports AdvanceSoftware.VBReport8

Public Class FrmExcelPreview
    Public list_name As String            '印刷イメージ選択用リストの名前
    Public w_title As String              'プレビュー画面の名前
    ''' <summary>
    ''' Frm_PreviewLoad overwrites this with a fixed template path beside the executable, so any
    ''' value a caller assigns before showing the form is replaced.
    ''' </summary>
    Public is_filename As String          'イメージファイルの名前
    ''' <summary>
    ''' When True, ue_preview builds its single row from literal values plus the company master
    ''' instead of reading stored shipment rows.
    ''' </summary>
    Public test_flg As Boolean = False          '発行済一覧からのプレビューかテストプレビューか
    ''' <summary>
    ''' An empty string makes ue_print fall back to the default printer reported by a new
    ''' PrintDocument; any other value is passed to the viewer as the printer name.
    ''' </summary>
    Public prtname As String = ""
    ''' <summary>
    ''' When True, Load keeps the form invisible, prints straight to the printer without a dialog,
    ''' and closes the form.
    ''' </summary>
    Public DirectPrintFlg As Boolean = False  '直接印刷flg 20211115

    ''' <summary>
    ''' The order matters here: the template path must be set before ue_preview reads it, and the
    ''' page count can only be checked after ue_preview has assigned the document to the viewer.
    ''' </summary>
    Private Sub Frm_PreviewLoad(sender As Object, e As EventArgs) Handles Me.Load
        'ﾌｫｰﾑの表示 
        If CBool(DirectPrintFlg) <> True Then
            '直接印刷flg add 20211115
            Me.WindowState = FormWindowState.Maximized
            Me.Text = w_title
            Me.Visible = True
        Else
            Me.Visible = False
        End If
        ' The template is always this file in the application folder, whatever the caller set.
        is_filename = My.Application.Info.DirectoryPath + "\送り状フリーレイアウト.xls"
        Call ue_preview()
        If CBool(DirectPrintFlg) = True Then
            ' If the query failed or returned no rows, ue_preview leaves the viewer untouched, so
            ' this check is what stops an empty print job before the form closes.
            If ViewerControl1.PageCount > 0 Then
                Call ue_print()
            End If
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds one query, runs it, and streams each result row into its own template page. It then
    ''' hands the finished document to the viewer. Column aliases are the contract with SetFields
    ''' and the template, because each alias becomes a "**" variable name in the template.
    ''' </summary>
    Private Sub ue_preview()

        'ﾚﾎﾟｰﾄの読取

        Dim strSQL As String
        strSQL = ""

        '送り状データ取込み

        If test_flg = True Then
            ' Sample mode returns exactly one row. Dates come from the server clock and the text
            ' and number columns are literals, while the 宅配管理者 columns come from the signed-in
            ' company's m_company row. Every print_kbn is '1' and both IDs are 999999, so
            ' SetFields treats the sender as the recipient and prints the sender's own data.
            strSQL = "SELECT  Year(getdate()) 受付日年, Month(getdate()) 受付日月, Day(getdate()) 受付日日, " + vbCrLf
            strSQL = strSQL + "'999999999999' toiawase, '999-999' 発店コード, 99 小口印刷枚数, 99 印刷枚数, 999999 受付番号, 99 行番号, " + vbCrLf
            strSQL = strSQL + "999999 依頼主ID, 'XXX-XXXX-XXXX' 依頼主電話番号, '9999999' 依頼主郵便番号, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' 依頼主住所1, " + vbCrLf
            strSQL = strSQL + " '9999999' 依頼主郵便番号1, '9999999' 依頼主郵便番号2, '9999999' 依頼主郵便番号3, '9999999' 依頼主郵便番号4, " + vbCrLf
            strSQL = strSQL + " '9999999' 依頼主郵便番号5, '9999999' 依頼主郵便番号6, '9999999' 依頼主郵便番号7, " + vbCrLf
            strSQL = strSQL + "'XXX-XXXX-XXXX' 依頼主電話番号1,'XXX-XXXX-XXXX' 依頼主電話番号2,'XXX-XXXX-XXXX' 依頼主電話番号3," + vbCrLf
            strSQL = strSQL + " 'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' 依頼主住所2, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' 依頼主様方会社, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' 依頼主氏名, '様' 依頼主敬称, 999999 届け先ID, " + vbCrLf
            strSQL = strSQL + "'XXX-XXXX-XXXX' 届け先電話番号, '9999999' 届け先郵便番号, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' 届け先住所1, " + vbCrLf
            strSQL = strSQL + " '9999999' 届け先郵便番号1, '9999999' 届け先郵便番号2, '9999999' 届け先郵便番号3, '9999999' 届け先郵便番号4, " + vbCrLf
            strSQL = strSQL + " '9999999' 届け先郵便番号5, '9999999' 届け先郵便番号6, '9999999' 届け先郵便番号7, " + vbCrLf
            strSQL = strSQL + "'XXX-XXXX-XXXX' 届け先電話番号1, 'XXX-XXXX-XXXX' 届け先電話番号2, 'XXX-XXXX-XXXX' 届け先電話番号3," + vbCrLf
            strSQL = strSQL + "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' 届け先住所2, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' 届け先様方会社, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' 届け先氏名, '様' 届け先敬称, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' 商品名1, 9999 商品数量1, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' 商品名2, 9999 商品数量2, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' 商品名3, 9999 商品数量3, " + vbCrLf
            strSQL = strSQL + " getdate() 配達希望日,  Year(getdate()) 配達希望日年,Month(getdate()) 配達希望日月, Day(getdate()) 配達希望日日, 10 配達希望時間, '0' クール区分, " + vbCrLf
            strSQL = strSQL + "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' 摘要, 'ＸＸＸのしＸＸＸ' のし, " + vbCrLf
            strSQL = strSQL + "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " + vbCrLf
            strSQL = strSQL + "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL + "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 サイズ, 0 haso_print_kbn , " + vbCrLf
            strSQL = strSQL + "company_tel 宅配管理者電話番号, company_zip 宅配管理者郵便番号 , company_add1 宅配管理者住所1, company_add2 宅配管理者住所2, " + vbCrLf
            strSQL = strSQL + "daihyo_name 宅配管理者代表者名, company_name 宅配管理者農園名, 54000 代引金額, 4000 代引金額消費税, 1 tax_kbn , 300 送料  " + vbCrLf
            strSQL = strSQL + " From m_company "
            ' Single quotes in the company code are doubled so that the value stays inside the SQL
            ' string literal.
            strSQL = strSQL + " Where m_company.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' "
        Else
            ' Each postal code and phone number is selected several times under numbered aliases
            ' (1–7 for postal digits, 1–3 for phone parts). SetFields then slices each copy
            ' differently, so the same stored value can fill separate template boxes.
            strSQL = "SELECT KronekoB2.Denno 受付番号, Buy_detail.sort_no 行番号, " + vbCrLf
            strSQL = strSQL + " ukedt_yy 受付日年, ukedt_mm 受付日月, ukedt_dd 受付日日, " + vbCrLf
            strSQL = strSQL + "print_maisu 印刷枚数, print_kogutimaisu 小口印刷枚数, takuhai_print_kbn, " + vbCrLf
            strSQL = strSQL + "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " + vbCrLf
            strSQL = strSQL + "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," + vbCrLf
            strSQL = strSQL + "nosi_print_kbn, Buy.Customer_id 依頼主ID, Buy.Customer_tel 依頼主電話番号, Buy.Customer_zip 依頼主郵便番号, " + vbCrLf
            strSQL = strSQL + " Buy.Customer_zip 依頼主郵便番号1, Buy.Customer_zip 依頼主郵便番号2, Buy.Customer_zip 依頼主郵便番号3, Buy.Customer_zip 依頼主郵便番号4, " + vbCrLf
            strSQL = strSQL + " Buy.Customer_zip 依頼主郵便番号5, Buy.Customer_zip 依頼主郵便番号6, Buy.Customer_zip 依頼主郵便番号7, " + vbCrLf
            ' ISNULL around each half keeps one missing address part from turning the whole
            ' concatenated address into NULL.
            strSQL = strSQL + "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') 依頼主住所1, " + vbCrLf
            strSQL = strSQL + "Buy.Customer_add3 依頼主住所2, Buy.Customer_name2 依頼主様方会社, " + vbCrLf
            strSQL = strSQL + " Buy.Customer_tel 依頼主電話番号1, Buy.Customer_tel 依頼主電話番号2, Buy.Customer_tel 依頼主電話番号3, " + vbCrLf
            strSQL = strSQL + "Buy.Customer_name 依頼主氏名, Buy.keisyo 依頼主敬称, Buy_detail.Customer_id 届け先ID, " + vbCrLf
            strSQL = strSQL + "Buy_detail.Customer_tel 届け先電話番号, Buy_detail.Customer_zip 届け先郵便番号, " + vbCrLf
            strSQL = strSQL + "Buy_detail.Customer_tel 届け先電話番号1, Buy_detail.Customer_tel 届け先電話番号2, Buy_detail.Customer_tel 届け先電話番号3, " + vbCrLf
            strSQL = strSQL + "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') 届け先住所1, " + vbCrLf
            strSQL = strSQL + "Buy_detail.Customer_add3 届け先住所2, Buy_detail.Customer_name2 届け先様方会社, " + vbCrLf
            strSQL = strSQL + "Buy_detail.Customer_name 届け先氏名, Buy_detail.keisyo 届け先敬称, buy_detail.soryo 送料,  " + vbCrLf
            strSQL = strSQL + " Buy_detail.Customer_zip 届け先郵便番号1, Buy_detail.Customer_zip 届け先郵便番号2, Buy_detail.Customer_zip 届け先郵便番号3, Buy_detail.Customer_zip 届け先郵便番号4, " + vbCrLf
            strSQL = strSQL + " Buy_detail.Customer_zip 届け先郵便番号5, Buy_detail.Customer_zip 届け先郵便番号6, Buy_detail.Customer_zip 届け先郵便番号7, " + vbCrLf
            strSQL = strSQL + " Buy_detail.syohin_name1 商品名1, " + vbCrLf
            strSQL = strSQL + " Buy_detail.Syohin_su1  商品数量1 , " + vbCrLf
            ' print_flg and okuri_print come from m_syohin through a left join. When the product
            ' code has no master row, they arrive as NULL, and SetFields then blanks that
            ' product's name and quantity.
            strSQL = strSQL + " syohin1.print_flg  print_flg1, " + vbCrLf
            strSQL = strSQL + " syohin1.okuri_print  商品印字別名1, " + vbCrLf
            strSQL = strSQL + " Buy_detail.syohin_name2  商品名2, " + vbCrLf
            strSQL = strSQL + " Buy_detail.Syohin_su2  商品数量2 , " + vbCrLf
            '印刷フラグ追加 20211115
            strSQL = strSQL + " syohin2.print_flg  print_flg2, " + vbCrLf
            strSQL = strSQL + " syohin2.okuri_print  商品印字別名2, " + vbCrLf
            strSQL = strSQL + " Buy_detail.syohin_name3  商品名3, " + vbCrLf
            strSQL = strSQL + " Buy_detail.Syohin_su3  商品数量3 , " + vbCrLf
            '印刷フラグ追加 20211115
            strSQL = strSQL + " syohin3.print_flg  print_flg3, " + vbCrLf
            strSQL = strSQL + " syohin3.okuri_print  商品印字別名3, " + vbCrLf
            strSQL = strSQL + "Buy_detail.haitatsu_kibo_dt 配達希望日, year(Buy_detail.haitatsu_kibo_dt) 配達希望日年, month( Buy_detail.haitatsu_kibo_dt) 配達希望日月, day( Buy_detail.haitatsu_kibo_dt) 配達希望日日, buy_detail.kibo_jikan 配達希望時間,  " + vbCrLf
            strSQL = strSQL + "Buy_detail.coolsoryo クール区分, Buy_detail.tekiyo_cd 摘要, m_noshi.noshi_name のし, " + vbCrLf
            strSQL = strSQL + "company_tel 宅配管理者電話番号, company_zip 宅配管理者郵便番号, company_add1 宅配管理者住所1, company_add2 宅配管理者住所2, " + vbCrLf
            'ADD START 2020-11-18 送り状部分に代表者名をセット
            strSQL = strSQL + " daihyo_name  宅配管理者代表者名, company_name 宅配管理者農園名, lcd 発店コード, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize サイズ, " + vbCrLf
            strSQL = strSQL + "company_tel 宅配管理者電話番号1,company_tel 宅配管理者電話番号2,company_tel 宅配管理者電話番号3," + vbCrLf
            strSQL = strSQL + "company_zip 宅配管理者郵便番号1,company_zip 宅配管理者郵便番号2,company_zip 宅配管理者郵便番号3," + vbCrLf
            strSQL = strSQL + "company_zip 宅配管理者郵便番号4,company_zip 宅配管理者郵便番号5,company_zip 宅配管理者郵便番号6,company_zip 宅配管理者郵便番号7," + vbCrLf
            strSQL = strSQL + " daihyo_name  宅配管理者氏名, '' 宅配管理者敬称, company_name 宅配管理者様方会社, m_company.company_cd 宅配管理者ID," + vbCrLf
            ' The cash-on-delivery tax is computed here, before the total alias below. If
            ' KronekoB2.daihiki_amount is present, tax_kbn '1' treats it as tax-inclusive: tax =
            ' amount − amount/(rate+1). For example, 1100 at rate 0.1 gives 1100 − 1000 = 100. Any
            ' other tax_kbn treats it as tax-exclusive: tax = amount × rate, so 1000 gives 100.
            ' Both results go through dbo.hasusyori with the company's hasusyori_kbn.
            strSQL = strSQL + "case when KronekoB2.daihiki_amount Is Not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            strSQL = strSQL + " ( ( KronekoB2.daihiki_amount ) "
            strSQL = strSQL + "  / (m_company.tax_rates + 1))) else "
            'ADD START 2020-12-15
            strSQL = strSQL + " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' When no daihiki_amount exists, the same two formulas are applied to the sum of
            ' syohin_amount1–3 plus soryo. NULLs count as 0, and the values are cast to
            ' numeric(15,3) so that the division keeps fractional precision before rounding.
            strSQL = strSQL + "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            strSQL = strSQL + " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL + "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL + " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            'ADD END 2020-12-15
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            strSQL = strSQL + "  * (m_company.tax_rates )) end end 代引金額消費税, m_company.tax_kbn, "
            'ADD END 2020-11-18 送り状部分に代表者名をセット
            strSQL = strSQL + "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            strSQL = strSQL + " else ( KronekoB2.daihiki_amount ) +  " + vbCrLf
            strSQL = strSQL + " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            strSQL = strSQL + "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            strSQL = strSQL + " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " + vbCrLf
            strSQL = strSQL + " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL + " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL + "  * (m_company.tax_rates ))) end end 代引金額  "
            ' KronekoB2 drives the result, and everything else is left-joined. A KronekoB2 row
            ' with no matching Buy or Buy_detail still produces a page, with those columns NULL.
            strSQL = strSQL + "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " + vbCrLf
            strSQL = strSQL + "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " + vbCrLf
            strSQL = strSQL + "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " + vbCrLf
            strSQL = strSQL + "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " + vbCrLf
            strSQL = strSQL + "KronekoB2.row_no = Buy_detail.row_no " + vbCrLf
            strSQL = strSQL + "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " + vbCrLf
            strSQL = strSQL + "Buy_detail.syohin_id1 = syohin1.syohin_cd " + vbCrLf
            strSQL = strSQL + "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " + vbCrLf
            strSQL = strSQL + "Buy_detail.syohin_id2 = syohin2.syohin_cd " + vbCrLf
            strSQL = strSQL + "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " + vbCrLf
            strSQL = strSQL + "Buy_detail.syohin_id3 = syohin3.syohin_cd " + vbCrLf
            strSQL = strSQL + "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " + vbCrLf
            ' m_company is joined with a comma, which is a cross join. The WHERE filter on
            ' company_cd narrows it to one row, so each KronekoB2 row appears once.
            strSQL = strSQL + "Buy_detail.nosi = m_noshi.noshi_cd, m_company " + vbCrLf
            ' Only rows whose UserName equals the current SQL Server login (SYSTEM_USER) and whose
            ' dentype matches the literal are printed. ORDER BY auto_no then fixes the page order.
            strSQL = strSQL + "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '234' AND " + vbCrLf
            strSQL = strSQL + "m_company.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' " + vbCrLf
            strSQL = strSQL + "ORDER BY KronekoB2.auto_no"
        End If

        'データセット
        Dim dsData As New DataSet
        ' On query failure the routine stops before touching the viewer or CellReport1, so any
        ' earlier document stays displayed.
        If MySqlSelect(strSQL, dsData, True) = False Then
            MessageBox.Show("データ検索に失敗しました。")
            dsData.Dispose()
            Exit Sub
        End If

        ' An empty result also leaves the viewer and CellReport1 as they were. sWaitTime is called
        ' with a one-second value and the message text.
        If dsData.Tables(0).Rows.Count <= 0 Then
            sWaitTime(1000, "データがありません")
            Exit Sub
        End If

        ViewerControl1.Clear()
        ' A fresh CellReport is created on each run, so pages from an earlier preview never carry
        ' over. ue_print later reads this same field.
        CellReport1 = New CellReport
        Dim FileName As String = is_filename
        CellReport1.FileName = FileName
        ' ApplyFormula is set so the template's formulas are applied to the rendered pages.
        CellReport1.ApplyFormula = True

        CellReport1.Report.Start()
        CellReport1.Report.File()

        For Each dr As DataRow In dsData.Tables(0).Rows
            ' Each data row opens a new page from the "レイアウト" sheet. A failure inside SetFields is
            ' shown to the user, but Page.End still runs, so the report stays balanced and the
            ' remaining rows are rendered.
            CellReport1.Page.Start("レイアウト", "1-99999")
            Try
                SetFields(CellReport1, dsData, dr)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            CellReport1.Page.End()
        Next dr
        CellReport1.Report.End()

        ' The viewer only shows the pages after Report.End has closed the document.
        ViewerControl1.Document = CellReport1.Document
    End Sub

    ''' <summary>
    ''' Writes one data row into the open page. Each result column is matched to a template variable
    ''' "**"+column name, and columns with no such variable are skipped. Most columns go through
    ''' strData2, which is first chosen by the sender rules and then filtered by the print switches
    ''' in the Select Case. With blankFlag True, every matching variable is set to an empty string
    ''' instead, and the row is ignored.
    ''' </summary>
    Private Sub SetFields(ByRef CellReport1 As CellReport, ByVal ds As DataSet, ByVal dr As DataRow, Optional ByVal blankFlag As Boolean = False)

        If blankFlag Then
            For Each dc As DataColumn In ds.Tables(0).Columns
                If CellReport1.VarCheck("**" + dc.ColumnName) Then
                    CellReport1.Cell("**" + dc.ColumnName).Value = ""
                End If
            Next
            Exit Sub
        End If

        With dr
            'テーブルカラム数分ループ
            For Each dc As DataColumn In ds.Tables(0).Columns

                ' VarCheck guards every Cell write, so a template can omit any field without
                ' causing an error.
                If CellReport1.VarCheck("**" + dc.ColumnName) Then

                    Dim strPost As String
                    Dim sdate() As String = {""}
                    Dim strData As String = ""
                    Dim strData2 As String = ""

                    strData2 = ""

                    ' Sender columns get special handling when the sender ID equals the recipient
                    ' ID. irai_print_kbn "1" prints the sender's own values, and "2" reads the
                    ' matching 宅配管理者 column instead, for example 依頼主住所1 becomes 宅配管理者住所1. Any
                    ' other value blanks the field. When the IDs differ, the sender's own value is
                    ' always used.
                    If dc.ColumnName Like "依頼主*" Then
                        '2018.09.02 ★送り状用に　コード区分の条件追加始まり
                        If dr("依頼主ID").ToString = dr("届け先ID").ToString Then
                            '2018.09.02　　同じ条件を追加
                            'ADD 2020-11-18 送り状部分　依頼主印字判断
                            Dim strwk1 As String = ""
                            strwk1 = dr("irai_print_kbn").ToString
                            Select Case strwk1
                                '印字区分が"1"の時 依頼主情報印字。
                                Case "1"
                                    strData2 = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                                    '印字区分が"2"の時 宅配管理者情報印字。
                                Case "2"
                                    Dim strwk2 As String = ""
                                    strwk2 = dc.ColumnName
                                    ' The rename depends on the query providing a 宅配管理者 alias for
                                    ' every 依頼主 alias that can reach this branch. Otherwise
                                    ' dr(strwk2) has no column to read.
                                    strwk2 = strwk2.Replace("依頼主", "宅配管理者")
                                    strData2 = BlankCheckValue(dr(strwk2), TypeS.Str)
                                Case Else
                                    strData2 = ""
                            End Select
                            'ADD 2020-11-18 送り状部分　依頼主印字判断
                        Else
                            strData2 = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                        End If
                    Else
                        '● 差出人情報をNULL OR 半角スペース→再セットさせる
                        strData2 = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                    End If

                    ' Any company-side column, whether selected directly or not, is printed only
                    ' when haso_print_kbn is "1". Otherwise it is blanked here. This runs after
                    ' the sender block, so it decides the final value for 宅配管理者 columns.
                    If dc.ColumnName Like "宅配管理者*" Then
                        If dr("haso_print_kbn") = "1" Then
                            '● 差出人情報をNULL OR 半角スペース→再セットさせる
                            strData2 = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                        Else
                            strData2 = ""
                        End If
                    End If

                    Select Case dc.ColumnName

                        Case "受付番号", "行番号" '1列でないと駄目なので
                            If dr("ukeno_print_kbn") = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = strData2
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "依頼主ID", "届け先ID"
                            If dr("custno_print_kbn") = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = strData2
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "送料"
                            If dr("soryo_print_kbn") = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = strData2
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If


                        Case "届け先郵便番号", "依頼主郵便番号", "宅配管理者郵便番号"

                            strPost = strData2
                            ' A 7-digit code such as "1234567" becomes "123-4567". Values of three
                            ' characters or fewer are written unchanged.
                            If strPost.Length >= 4 Then
                                strPost = strPost.Insert(3, "-")
                            End If
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost

                        Case "依頼主郵便番号1", "届け先郵便番号1", "宅配管理者郵便番号1"
                            strPost = strData2
                            ' Each numbered postal column takes a single character at its
                            ' position: 1 takes index 0, 2 takes index 1, and so on. If the code
                            ' is too short for that position the box is left empty. For example,
                            ' "1234567" gives "5" for column 5.
                            strPost = If(strPost.Length >= 1, strPost.Substring(0, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "依頼主郵便番号2", "届け先郵便番号2", "宅配管理者郵便番号2"
                            strPost = strData2
                            strPost = If(strPost.Length >= 2, strPost.Substring(1, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "依頼主郵便番号3", "届け先郵便番号3", "宅配管理者郵便番号3"
                            strPost = strData2
                            strPost = If(strPost.Length >= 3, strPost.Substring(2, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost

                        Case "依頼主郵便番号4", "届け先郵便番号4", "宅配管理者郵便番号4"
                            strPost = strData2
                            strPost = If(strPost.Length >= 4, strPost.Substring(3, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "依頼主郵便番号5", "届け先郵便番号5", "宅配管理者郵便番号5"
                            strPost = strData2
                            strPost = If(strPost.Length >= 5, strPost.Substring(4, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "依頼主郵便番号6", "届け先郵便番号6", "宅配管理者郵便番号6"
                            strPost = strData2
                            strPost = If(strPost.Length >= 6, strPost.Substring(5, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "依頼主郵便番号7", "届け先郵便番号7", "宅配管理者郵便番号7"
                            strPost = strData2
                            strPost = If(strPost.Length >= 7, strPost.Substring(6, 1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strPost
                        Case "届け先電話番号1", "依頼主電話番号1", "宅配管理者電話番号1"

                            ' The phone number is split on hyphens. "03-1234-5678" fills parts 1–3
                            ' with "03", "1234" and "5678". A number with no hyphen goes entirely
                            ' into part 1, and parts 2 and 3 stay empty. sdate starts as {""}, so
                            ' an empty value yields "" rather than an index error.
                            If strData2 <> "" Then
                                sdate = (strData2.ToString()).Split(New Char() {"-"c})
                            End If
                            strData = If(sdate.Length >= 1, sdate(0), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strData
                        Case "届け先電話番号2", "依頼主電話番号2", "宅配管理者電話番号2"
                            If strData2 <> "" Then
                                sdate = (strData2.ToString()).Split(New Char() {"-"c})
                            End If
                            strData = If(sdate.Length >= 2, sdate(1), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strData
                        Case "届け先電話番号3", "依頼主電話番号3", "宅配管理者電話番号3"
                            If strData2 <> "" Then
                                sdate = (strData2.ToString()).Split(New Char() {"-"c})
                            End If
                            strData = If(sdate.Length >= 3, sdate(2), "")
                            CellReport1.Cell("**" + dc.ColumnName).Value = strData

                        Case "商品名1", "商品数量1"
                            ' The product print flag comes from m_syohin. Anything other than "1",
                            ' including NULL when there is no product match, blanks both the
                            ' product name and the quantity.
                            If dr("print_flg1").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "商品名2", "商品数量2"
                            If dr("print_flg2").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "商品名3", "商品数量3"
                            If dr("print_flg3").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "摘要"
                            If dr("tekiyo_print_kbn").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "のし"
                            If dr("nosi_print_kbn").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "受付日年", "受付日月", "受付日日"
                            If dr("ukedt_print_kbn").ToString = "1" Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If

                        Case "配達希望日", "配達希望日年", "配達希望日月", "配達希望日日"
                            ' A delivery date field is written only when haitatu_print_kbn is "1"
                            ' and the value is non-empty. Comparing a string with Nothing in VB is
                            ' the same as comparing it with "".
                            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr(dc.ColumnName).ToString <> Nothing Then
                                CellReport1.Cell("**" + dc.ColumnName).Value = BlankCheckValue(dr(dc.ColumnName), TypeS.Str)
                            Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = ""
                            End If


                        Case "配達希望時間"
                            ' The hour is mapped to a time band: 1–11 is 午前中, 12–13 is 12～14時,
                            ' 14–15 is 14～16時, 16–17 is 16～18時, 18–19 is 18～20時 and 20–21 is
                            ' 20～21時. Any other number, such as 0 or 22, gives 指定なし. For example,
                            ' the sample row's 10 prints 午前中. An empty or non-numeric value writes
                            ' nothing, so the cell keeps whatever the template holds.
                            If dr("配達希望時間").ToString <> Nothing Then
                                If IsNumeric(dr("配達希望時間").ToString) Then
                                    Dim data As Object = Int(dr("配達希望時間").ToString)
                                    If (data >= 1 AndAlso data <= 11) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "午前中"
                                    ElseIf (data >= 12 AndAlso data <= 13) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "12～14時"
                                    ElseIf (data >= 14 AndAlso data <= 15) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "14～16時"
                                    ElseIf (data >= 16 AndAlso data <= 17) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "16～18時"
                                    ElseIf (data >= 18 AndAlso data <= 19) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "18～20時"
                                    ElseIf (data >= 20 AndAlso data <= 21) Then
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "20～21時"
                                    Else
                                        CellReport1.Cell("**" + dc.ColumnName).Value = "指定なし"
                                    End If
                                End If
                            End If


                        Case "クール区分"
                            ' "1" prints 冷蔵 and "2" prints 冷凍. Anything else, including the sample
                            ' row's '0', prints an empty string.
                            Select Case dr("クール区分").ToString
                                Case "1"
                                    strData2 = "冷蔵"
                                Case "2"
                                    strData2 = "冷凍"
                                Case Else
                                    strData2 = ""
                            End Select
                            CellReport1.Cell("**" + dc.ColumnName).Value = strData2

                        ' Any column without its own rule prints strData2 unchanged, which is the
                        ' value after the sender and company rules above.
                        Case Else
                            CellReport1.Cell("**" + dc.ColumnName).Value = strData2
                    End Select

                End If
            Next dc
        End With
    End Sub

    ''' <summary>
    ''' Prints the document built by ue_preview. The viewer shows a printer dialog unless
    ''' DirectPrintFlg is set. The result is False only when PrintOut reports an error. If
    ''' SetPrinter returns False nothing is printed and the initial True is returned.
    ''' </summary>
    Private Function ue_print() As Boolean
        ue_print = True

        '印刷
        Dim pDoc As New System.Drawing.Printing.PrintDocument
        Dim printName As String
        Dim isdialog As Boolean

        '直接印刷flg 20211115
        If prtname = "" Then
            '既定のプリンタで印刷する
            printName = pDoc.PrinterSettings.PrinterName
        Else
            printName = prtname
        End If

        '直接印刷flg add 20211115
        isdialog = True
        If CBool(DirectPrintFlg) <> True Then
            isdialog = True
        Else
            isdialog = False
        End If
        ' In direct mode the dialog is suppressed, so printName alone decides the target printer.
        If ViewerControl1.SetPrinter(isdialog, printName) Then

            ' The document is reassigned from CellReport1 right before printing, so the viewer
            ' prints the last report that ue_preview built.
            ViewerControl1.Document = CellReport1.Document


            'ドキュメント名を PrintDocument1 にする
            If ViewerControl1.PrintOut("PrintDocument1") <> ErrorNo.NoError Then
                ue_print = False
            Else
                ue_print = True
            End If
        End If
    End Function

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    ''' <summary>
    ''' Pages are numbered from 1 in the viewer. Every navigation handler first checks PageCount, so
    ''' an empty viewer is left alone.
    ''' </summary>
    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        'ページ最初
        If ViewerControl1.PageCount > 0 Then
            ViewerControl1.ViewPage = 1
        End If
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        'ページ前へ
        Dim ip_page As Integer
        If ViewerControl1.PageCount > 0 Then
            ip_page = ViewerControl1.ViewPage
            ' Stays on page 1 instead of going below it.
            If ip_page > 1 Then
                ip_page = ip_page - 1
                ViewerControl1.ViewPage = ip_page
            End If
        End If
    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        'ページ次へ
        Dim ip_page As Integer
        If ViewerControl1.PageCount > 0 Then
            ip_page = ViewerControl1.ViewPage
            ' Stops at the last page instead of going past it.
            If ip_page < ViewerControl1.PageCount Then
                ip_page = ip_page + 1
                ViewerControl1.ViewPage = ip_page
            End If
        End If
    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        'ページ最後
        If ViewerControl1.PageCount > 0 Then
            ViewerControl1.ViewPage = ViewerControl1.PageCount
        End If
    End Sub

    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        ' The zoom value is read from the dialog after ShowDialog returns and before Dispose,
        ' which is why the form is disposed only at the end.
        Dim frm_Tmp As New cmn.Frm_Zoom
        frm_Tmp.ShowDialog()
        ViewerControl1.ViewZoom = frm_Tmp.ii_zoom
        frm_Tmp.Dispose()
    End Sub
End Class
