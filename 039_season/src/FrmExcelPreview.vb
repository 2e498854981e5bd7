' Builds VBReport8 cell reports from SQL Server work tables and either shows them in the form's
' viewer or sends them to a printer picked in a print dialog. On load, ib_preview and ib_hagakiFlg
' choose one of four paths: one page per customer from w_cust_print, or paged order reports from
' w_tyumon, where each row fills a detail block and rows continue a page until a row numbered 1
' appears. Query column aliases are matched against "**" template variables, so a column reaches
' the sheet only if the template names it. Direct order printing builds each page in a
' BackgroundWorker, with form fields carrying the row cursor and page state.
Imports System.ComponentModel
Imports AdvanceSoftware.VBReport8
Public Class FrmExcelPreview
    Public list_name As String
    ''' <summary>
    ''' Used only as the window caption in preview mode.
    ''' </summary>
    Public w_title As String
    ''' <summary>
    ''' Number of detail blocks on a continuation page ("2ページ目以降"). It also divides the overflow in
    ''' PageCalc, and INI key TwoRow is read into it on load.
    ''' </summary>
    Public il_tworow As Long = 11                                     '2行とも印刷
    ''' <summary>
    ''' Number of detail blocks on the first page. It is also the row number at or above which a row
    ''' starts a continuation page, and the first-page capacity in PageCalc.
    ''' </summary>
    Public il_onerow As Long = 7                                      '1行の場合はこっち
    ''' <summary>
    ''' Template row where the first page's detail block starts. The rows above it, 1 to 19 for the
    ''' default 20, form the first-page header.
    ''' </summary>
    Public il_detailSrow As Long = 20                                '2行とも印刷
    ''' <summary>
    ''' Height of one detail block in template rows. Each Page.Repeat of a block copies this many
    ''' rows, and the footer starts this many rows below the detail start.
    ''' </summary>
    Public il_OneRowRow As Long = 2
    ''' <summary>
    ''' Row count of the footer that ue_preview repeats after the last detail block of each page.
    ''' </summary>
    Public il_Footersu As Long = 0
    ''' <summary>
    ''' Detail start row on continuation pages. Rows 1 to il_TwoSRow - 1 are that page's header,
    ''' rows 1 to 3 for the default 4.
    ''' </summary>
    Public il_TwoSRow As Long = 4                                     'つまり印刷の場合
    ''' <summary>
    ''' Template file for the order report in both preview and direct print.
    ''' </summary>
    Public is_filename As String
    ''' <summary>
    ''' Template file for the per-customer (postcard) report, read from INI section TYUMONFreeH.
    ''' </summary>
    Public is_filenamehagaki As String                                '◆20170301 追加
    ''' <summary>
    ''' When True, both preview and print take the per-customer w_cust_print path instead of the
    ''' paged w_tyumon path.
    ''' </summary>
    Public ib_hagakiFlg As Boolean = False                             '◆20170211 葉書の印刷とプレビューか判定
    ''' <summary>
    ''' When True, the postcard paths widen address text and replace full-width digits with kanji
    ''' numerals.
    ''' </summary>
    Public ib_kanjiFlg As Boolean = False
    ''' <summary>
    ''' True shows a maximized preview. False hides the form, asks for a printer, prints and closes.
    ''' </summary>
    Public ib_preview As Boolean = True
    ''' <summary>
    ''' Printer name from the print dialog; every direct-print call passes it.
    ''' </summary>
    Private pintname As String = ""                                   '直接印刷用
    ''' <summary>
    ''' Set by PrintCancelExe; the direct-print loops stop at their next check of it.
    ''' </summary>
    Private ib_cancel As Boolean = False
    ''' <summary>
    ''' Result set for direct order printing. It is a field because the BackgroundWorker's DoWork
    ''' reads rows from it.
    ''' </summary>
    Private dsWork As New DataSet
    ''' <summary>
    ''' Field initializers run in declaration order, so this starts at 20 and pageRow at 7 * 2 = 14
    ''' before any INI value is read. ue_preview_direct resets these before use.
    ''' </summary>
    Private startRow As Long = il_detailSrow
    Private pageRow As Long = il_onerow * il_OneRowRow
    Private Loopcount As Long = il_onerow
    ''' <summary>
    ''' Page number kept across worker runs. A row numbered 1 resets it to 1, and each continuation
    ''' page adds one.
    ''' </summary>
    Private pageno As Long = 1                                   '2011/1/14 Add
    Private rowStart As Long = 0
    ''' <summary>
    ''' Row cursor shared by ue_preview_direct, DoWork and ProgressChanged. DoWork advances it past
    ''' every row placed on its page.
    ''' </summary>
    Private rs As Long = 0                                        '2011/1/14 Add

    ''' <summary>
    ''' Cancelable progress form for direct order printing. Its ie_Cancel event is wired to
    ''' PrintCancelExe, and ProgressChanged updates it.
    ''' </summary>
    Private F As New cmn.progressform_cancel
    ''' <summary>
    ''' Set by RunWorkerCompleted once the page has been printed or discarded. ue_preview_direct
    ''' waits on it before starting the next page.
    ''' </summary>
    Private ib_finish As Boolean = False

    '  ※■年 節句 鯉のぼり
    '--  下記フィールドは使用しません。
    '--  **bangou
    '--  **recordcount
    '--  下記フィールドは作成済み
    '--  **pageno
    '--  **count
    '--  **totalpage
    Private Sub Frm_PreviewLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cellreport印刷処理の時は、サンプルとしてセルレポート設計ソフト(vbreptyu.exe)を使用してください
        'ファイル名は、第１ファイル名称に指定して下さい

        ib_cancel = False

        ' Preview mode needs no printer, so the dialog below runs only for direct printing.
        If ib_preview = True Then
            Me.WindowState = FormWindowState.Maximized
            Me.Text = w_title
        Else
            ' Hidden so only the print dialog, and later the progress form, appear while printing.
            Me.Visible = False
            Dim pd As New System.Drawing.Printing.PrintDocument
            Dim PDialog1 As PrintDialog = New PrintDialog()

            '印刷ダイアログ作成
            PDialog1.UseEXDialog = True

            ' Page ranges, selection, current page and print-to-file are turned off, so the dialog
            ' only chooses a printer and the code always prints range "1-99999".
            PDialog1.PrintToFile = False
            PDialog1.AllowSomePages = False
            PDialog1.AllowSelection = False
            PDialog1.AllowPrintToFile = False
            PDialog1.AllowCurrentPage = False
            PDialog1.Document = pd
            ' Only OK counts as confirmation; closing the dialog any other way cancels the print.
            Dim ii_bl As Boolean = (PDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK)

            If ii_bl = True Then
                ' The chosen name is kept in pintname because the dialog and document are disposed
                ' right after.
                pintname = pd.PrinterSettings.PrinterName
            End If

            pd.Dispose()
            PDialog1.Dispose()
            ' On cancel the form closes before any settings are read or queries run.
            If ii_bl = False Then
                Me.Close()
                Exit Sub
            End If
        End If

        ' Reads layout numbers and template names from the TYUMONFree and TYUMONFreeH sections.
        ' Any exception is swallowed, so the report then runs with whatever the fields hold.
        Try
            cmn.cmnModule.GetIniFile("TYUMONFree", "OneRow", il_onerow)                       '1行の場合の行数が格納されたファイルを読み込む
            cmn.cmnModule.GetIniFile("TYUMONFree", "TwoRow", il_tworow)                       '2行の時の1ページ目の行数
            cmn.cmnModule.GetIniFile("TYUMONFree", "OneSRow", il_detailSrow)                  '2行の時の1ページ目の印刷開始行
            cmn.cmnModule.GetIniFile("TYUMONFree", "TwoSRow", il_TwoSRow)
            cmn.cmnModule.GetIniFile("TYUMONFree", "Rowsu", il_OneRowRow)                     'FormatCellsでコピーした範囲が入った変数が格納されたファイル を読む
            cmn.cmnModule.GetIniFile("TYUMONFree", "FileName", is_filename)                   'フォーマットファイル名が格納されたファイルを読み込む
            cmn.cmnModule.GetIniFile("TYUMONFreeH", "FileName", is_filenamehagaki)            '◆20170301 追加
            cmn.cmnModule.GetIniFile("TYUMONFree", "Footersu", il_Footersu)                   'フッタ行数
        Catch ex As Exception
        End Try
        ' The four outcomes: postcard preview, order preview, postcard direct print, order direct
        ' print.
        If ib_preview = True Then
            If ib_hagakiFlg = True Then                            '◆20170211葉書のプレビュー判定
                ue_previewHagaki()
            Else
                'プレビュー
                ue_preview()
            End If
        Else
            If ib_hagakiFlg = True Then                            '◆20170211葉書の印刷判定
                ue_previewHagaki_direct()
            Else
                '直接印刷
                ue_preview_direct()
            End If
        End If

    End Sub
    'プレビュー1
    Private Sub ue_previewHagaki()
        ' Each customer row listed in w_cust_print becomes one page. 依頼主郵便番号1 to 7 all repeat the
        ' same zip so the template can place one digit per cell.
        Dim ls_sql As String = ""
        ls_sql = " SELECT Customer.Customer_id as 依頼主ID , Customer.Customer_name as 依頼主氏名, Customer.Customer_zip as 依頼主郵便番号 , " & vbNewLine
        ls_sql += "  Customer.Customer_zip as 依頼主郵便番号1 ,  Customer.Customer_zip as 依頼主郵便番号2 ,Customer.Customer_zip as 依頼主郵便番号3 ," & vbNewLine
        ls_sql += "  Customer.Customer_zip as 依頼主郵便番号4 ,  Customer.Customer_zip as 依頼主郵便番号5 ,Customer.Customer_zip as 依頼主郵便番号6 ,Customer.Customer_zip as 依頼主郵便番号7 ," & vbNewLine
        ls_sql += "Customer.Customer_add1 as 依頼主県, Customer.Customer_add2 as 依頼主住所1 , Customer.Customer_add3 as 依頼主住所2 , " & vbNewLine
        ls_sql += "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') as 依頼主県と住所1 , Customer.customer_keitai as 依頼主携帯電話, Customer.customer_tel2 as 依頼主その他番号, " & vbNewLine
        ls_sql += "Customer.Customer_email as 依頼主EMAIL, customer.Customer_fax 依頼主FAX番号, " & vbNewLine
        ls_sql += "Customer.Customer_name2 as 依頼主様方会社, Customer.customer_tel as 依頼主電話番号, Customer.customer_kana as 依頼主カナ , " & vbNewLine
        ls_sql += "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') AS 依頼主県と住所1, customer.cust_memo 依頼主メモ, customer.cust_memo2 依頼主メモ2, " & vbNewLine
        ls_sql += "CASE Customer.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END as 依頼主敬称 " & vbNewLine
        ls_sql += "FROM w_cust_print, Customer " & vbNewLine
        ls_sql += "WHERE ( w_cust_print.company_cd = Customer.company_cd ) AND " & vbNewLine
        ls_sql += "( w_cust_print.Customer_id = Customer.Customer_id ) and " & vbNewLine
        ' Limits rows to the current company, with single quotes doubled for the SQL literal, and
        ' to the SQL Server login that filled the work table.
        ls_sql += "( ( w_cust_print.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and ( w_cust_print.sysuser = SYSTEM_USER ) ) " & vbNewLine
        ls_sql += "ORDER BY autoid, Customer.Customer_id"
        Dim ds As New DataSet
        ' On a failed query the form stays open with an empty viewer.
        If cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
            MessageBox.Show("データ検索に失敗しました。")
            ds.Dispose()
            Exit Sub
        End If

        ' With no rows, nothing is loaded into the viewer and no message is shown.
        If ds.Tables(0).Rows.Count > 0 Then

            Me.ViewerControl1.Clear()

            ' The field is given a fresh report, so the Handles CellReport1.Error handler follows
            ' the new instance.
            CellReport1 = New AdvanceSoftware.VBReport8.CellReport()
            Dim Is_find As String = is_filenamehagaki
            CellReport1.FileName = Is_find
            CellReport1.ApplyFormula = True
            CellReport1.Report.Start()
            CellReport1.Report.File()

            '数字を漢字に変換
            Dim chinesesu() As String = {"１", "２", "３", "４", "５", "６", "７", "８", "９", "０"}
            ' chinesesu and chinesekanji pair by index: full-width "１" at 0 becomes "一", and "０"
            ' at 9 becomes "〇".
            Dim chinesekanji() As String = {"一", "二", "三", "四", "五", "六", "七", "八", "九", "〇"}

            ' Each data row gets its own "レイアウト" page within one report document.
            For Each dr As DataRow In ds.Tables(0).Rows
                CellReport1.Page.Start("レイアウト", "1-99999")

                For Each dc As DataColumn In ds.Tables(0).Columns
                    ' VarCheck skips columns the template does not use, so Cell is only set for
                    ' variables that exist.
                    If CellReport1.VarCheck("**" + dc.ColumnName) = True Then
                        Dim labelText As String = ""
                        Dim labelText2 As String = ""
                        Select Case dc.ColumnName
                            Case "依頼主郵便番号"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                ' Inserts a hyphen after the third character when there are at
                                ' least four, so "1234567" becomes "123-4567". A shorter value
                                ' such as "123" is left as is.
                                If labelText.Length >= 4 Then
                                    labelText = labelText.Insert(3, "-")
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            ' Digit cells 1 to 7 each take the character at position n-1 of the
                            ' stored zip, or blank when it is shorter. For "1234567", 依頼主郵便番号3
                            ' gets "3".
                            Case "依頼主郵便番号1"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 1 Then
                                    labelText = labelText.Substring(0, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号2"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 2 Then
                                    labelText = labelText.Substring(1, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号3"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 3 Then
                                    labelText = labelText.Substring(2, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号4"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 4 Then
                                    labelText = labelText.Substring(3, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号5"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 5 Then
                                    labelText = labelText.Substring(4, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号6"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 6 Then
                                    labelText = labelText.Substring(5, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号7"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 7 Then
                                    labelText = labelText.Substring(6, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主住所1", "依頼主住所2", "依頼主様方会社", "依頼主県と住所1"
                                ' Widening first turns ASCII digits and hyphens into full-width
                                ' ones, so the hyphen and digit tables below match them. For
                                ' example "2-10" becomes "２－１０", then "２‐１０", then "二‐一〇".
                                If ib_kanjiFlg = True Then
                                    'ハイフンは全角に変換
                                    labelText2 = StrConv(cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName)), vbWide)
                                    labelText2 = Replace(labelText2, "－", "‐")
                                    labelText2 = Replace(labelText2, "-", "‐")
                                    '数字を漢数字に置き換える
                                    For i As Integer = 0 To chinesesu.Length - 1
                                        labelText2 = Replace(labelText2, chinesesu(i), chinesekanji(i))
                                    Next
                                Else
                                    ' Without the kanji flag, only ASCII hyphens change; digits
                                    ' stay as stored.
                                    labelText2 = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                    labelText2 = Replace(labelText2, "-", "‐")
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = cmn.cmnModule.BlankCheckValue(labelText2)
                            Case Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                        End Select
                    End If
                Next
                CellReport1.Page.End()
            Next

            ' The report must be ended before its Document is handed to the viewer.
            CellReport1.Report.End()
            ViewerControl1.Document = CellReport1.Document

        End If

    End Sub
    'プレビュー2
    Private Sub ue_preview()
        Dim ls_sql As String = ""
        ls_sql = "SELECT  w_tyumon.irai_cd AS 依頼主ID, irai.Customer_name AS 依頼主氏名, " & vbNewLine
        ls_sql += "irai.Customer_kana AS 依頼主カナ, irai.Customer_zip AS 依頼主郵便番号, " & vbNewLine
        ls_sql += "irai.Customer_add1 AS 依頼主県, irai.Customer_add2 AS 依頼主住所1," & vbNewLine
        ls_sql += "irai.Customer_add1 + irai.Customer_add2 AS 依頼主県と住所1," & vbNewLine
        ls_sql += " irai.Customer_add3 AS 依頼主住所2, irai.Customer_tel AS 依頼主電話番号, " & vbNewLine
        ls_sql += "irai.Customer_fax AS 依頼主FAX番号, CASE irai.keisyo  WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS 依頼主敬称, irai.customer_keitai as 依頼主携帯電話, irai.customer_tel2 as 依頼主その他番号, " & vbNewLine
        ls_sql += "irai.Customer_email as 依頼主EMAIL," & vbNewLine
        ls_sql += "irai.Customer_name2 AS 依頼主様方会社, w_tyumon.row_no as 行番号, " & vbNewLine
        ls_sql += "w_tyumon.todoke_cd AS 届け先ID, " & vbNewLine
        ls_sql += "todoke.Customer_name AS 届け先氏名, " & vbNewLine
        ls_sql += "todoke.Customer_kana AS 届け先カナ, " & vbNewLine
        ls_sql += "todoke.Customer_zip AS 届け先郵便番号, " & vbNewLine
        ls_sql += "todoke.Customer_add1 AS 届け先県, todoke.Customer_add2 AS 届け先住所1, " & vbNewLine
        ls_sql += "todoke.Customer_add1 + todoke.Customer_add2 AS 届け先県と住所1, " & vbNewLine
        ls_sql += "todoke.Customer_add3 AS 届け先住所2, " & vbNewLine
        ls_sql += "todoke.Customer_tel AS 届け先電話番号, todoke.Customer_fax AS 届け先FAX番号," & vbNewLine
        ls_sql += "todoke.Customer_email AS 届け先EMAIL, CASE todoke.keisyo  WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS 届け先敬称, " & vbNewLine
        ls_sql += "todoke.customer_tel2 AS 届け先その他番号, todoke.customer_keitai AS 届け先携帯電話, " & vbNewLine
        ls_sql += "todoke.Customer_name2 AS 届け先会社様方, w_tyumon.syohin_cd as 商品コード1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_su as 商品数量1, w_tyumon.syohin_name as 商品名1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_su2 as 商品数量2, w_tyumon.syohin_name2 as 商品名2 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_su3 as 商品数量3,  w_tyumon.syohin_name3 as 商品名3 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_cd2 as 商品コード2, w_tyumon.syohin_amount as 商品金額1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_cd3 as 商品コード3, w_tyumon.syohin_amount2 as 商品金額2 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_amount3 as 商品金額3 ,  irai.cust_memo 依頼主メモ, irai.cust_memo2 依頼主メモ2, " & vbNewLine
        ' totalpage is the highest row_no for the same company, requester and user. SetFields
        ' turns it into a page count through PageCalc.
        ls_sql += "(select max(h.row_no) From w_tyumon h where h.company_cd = w_tyumon.company_cd and h.irai_cd = w_tyumon.irai_cd and h.sysuser = w_tyumon.sysuser ) totalpage " & vbNewLine
        ls_sql += "FROM  Customer AS irai INNER JOIN" & vbNewLine
        ls_sql += "w_tyumon ON irai.company_cd = w_tyumon.company_cd AND" & vbNewLine
        ls_sql += " irai.Customer_id = w_tyumon.irai_cd INNER JOIN" & vbNewLine
        ls_sql += "Customer AS todoke ON w_tyumon.company_cd = todoke.company_cd AND" & vbNewLine
        ls_sql += " w_tyumon.todoke_cd = todoke.Customer_id " & vbNewLine
        ls_sql += "WHERE             (w_tyumon.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "') AND (w_tyumon.sysuser = SYSTEM_USER) " & vbNewLine
        ' Ordering by autoid keeps each requester's numbered rows together in insertion order, so
        ' a row numbered 1 marks where a new run begins.
        ls_sql += "ORDER BY       w_tyumon.autoid, 届け先カナ, 届け先氏名, 届け先ID"
        Dim ds As New DataSet
        If cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
            MessageBox.Show("データ検索に失敗しました。")
            ds.Dispose()
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then

            Me.ViewerControl1.Clear()

            CellReport1 = New AdvanceSoftware.VBReport8.CellReport()
            Dim Is_find As String = is_filename
            CellReport1.FileName = Is_find
            CellReport1.ApplyFormula = True
            CellReport1.Report.Start()
            CellReport1.Report.File()

            ' These locals shadow the same-named fields, so this preview leaves the direct-print
            ' state untouched.
            Dim detailSRow As Long = il_detailSrow                                '最初の一行目の開始行
            Dim pageRow As Long = il_onerow * il_OneRowRow                        '1ページに入る件数を算出
            Dim Loopcount As Long = il_onerow
            Dim pageno As Long = 1                                     '2011/1/14 Add
            Dim rowStart As Long = 0                                   '2011/1/10 Normalの場合の開始行の判断

            Dim F As cmn.progressform
            F = New cmn.progressform
            ' The progress form here has no cancel event, so the preview always runs to the end.
            F.Pgbar.Maximum = ds.Tables(0).Rows.Count

            F.Pgbar.Minimum = 0

            F.Is_syori = "EXCELデータを作成中..."
            F.Show()
            F.Refresh()
            Application.DoEvents()
            Dim rs As Long = 0
            ' Each iteration builds one page and advances rs past every row placed on it.
            While rs <= ds.Tables(0).Rows.Count - 1
                Dim dr As DataRow = ds.Tables(0).Rows(rs)
                ' A row numbered 1 starts a requester's first page: header rows 1 to il_detailSrow
                ' - 1 and il_onerow detail blocks.
                If dr("行番号") = 1 Then
                    'ファイル名は、第１ファイル名称に指定して下さい
                    pageno = 1                                          '◆20110114 Add
                    CellReport1.Page.Start("1ページ目", "1-99999")
                    ' The header gets the row's fields and page number 1.
                    CellReport1.Page.Repeat(1, il_detailSrow - 1)      '一行目からレポートを表示
                    SetFields(CellReport1, ds, rs, False, 1, pageno)
                    CellReport1.Page.Next()
                    detailSRow = il_detailSrow
                    Loopcount = il_onerow                              '2011/01/13 Add
                    pageRow = il_onerow * il_OneRowRow                   '2011/01/13 Add
                ElseIf dr("行番号") >= il_onerow Then
                    pageno = pageno + 1                                 '◆20110114 Add
                    CellReport1.Page.Start("2ページ目以降", "1-99999")
                    CellReport1.Page.Repeat(1, il_TwoSRow - 1)          'il_onerow行からレポートを表示
                    SetFields(CellReport1, ds, rs, False, 1, pageno)
                    CellReport1.Page.Next()
                    detailSRow = il_TwoSRow
                    Loopcount = il_tworow                               '2011/01/13 Add
                    pageRow = il_tworow * il_OneRowRow                '2011/01/13 Add
                End If

                ' The first detail block always holds the row at rs. It also gets count 1 and the
                ' page number.
                CellReport1.Page.Repeat(detailSRow, il_OneRowRow)       '詳細行のセル範囲(2行)をレポートに出力する
                SetFields(CellReport1, ds, rs, False, 1, pageno)
                ' mRs remembers the page's first row so the footer shows that row's fields after
                ' rs has moved on.
                Dim mRs As Long = rs
                CellReport1.Page.Next()
                rs = rs + 1
                ' Fills blocks 2 to Loopcount. A following row joins the page while its number is
                ' not 1. Otherwise the block is blanked and rs stays put, so the next page starts
                ' with that row.
                For i As Long = 2 To Loopcount
                    CellReport1.Page.Repeat(detailSRow, il_OneRowRow)
                    If rs < ds.Tables(0).Rows.Count Then                '◆20110114 Add
                        Dim dr1 As DataRow = ds.Tables(0).Rows(rs)        '同じクリエＩＤの次のデータを読込み 2011/1/14 ADD
                        ' Example with seven blocks: rows numbered 1, 2, 3 and then another 1 fill
                        ' blocks 1 to 3, and blocks 4 to 7 are blank.
                        If dr1("行番号") <> 1 Then                          '次のデータの行番号が1でない場合
                            SetFields(CellReport1, ds, rs, False, i, -1)
                            rs = rs + 1
                        ElseIf dr1("行番号") = 1 Then                        '2011/01/13 Add
                            SetFields(CellReport1, ds, rs, True, i, -1)
                        Else
                            SetFields(CellReport1, ds, rs, True, i, -1)
                        End If
                    Else
                        ' Past the last row, the remaining blocks are blanked, but count still
                        ' shows the block number.
                        SetFields(CellReport1, ds, rs, True, i, -1)
                    End If
                    CellReport1.Page.Next()
                Next

                ' Footer rows start right below the detail block area of the template, at
                ' detailSRow + il_OneRowRow.
                CellReport1.Page.Repeat(detailSRow + il_OneRowRow, il_Footersu)    'il_ElaveSRow+4行からレポートを表示
                SetFields(CellReport1, ds, mRs, False, -1, -1)
                CellReport1.Page.Next(True)
                CellReport1.Page.End()

                ' The bar moves every page, but the text and DoEvents only run when rs lands
                ' exactly on a multiple of 200. Since rs jumps by several rows per page, some
                ' multiples are passed over.
                F.Pgbar.Value = rs
                If rs Mod 200 = 0 Then
                    F.Is_syori = "EXCELデータを作成中... ( " & rs.ToString("#,##0") & "/" & ds.Tables(0).Rows.Count.ToString("#,##0") & " )"
                    F.Refresh()
                    Application.DoEvents()
                End If
            End While                                               'WHILE LOOP END

            ' Ends the document once all pages are built, then loads it into the viewer for paging
            ' and printing.
            CellReport1.Report.End()
            F.Close()
            F.Dispose()
            ViewerControl1.Document = CellReport1.Document

        Else

            ' Shows the "no data" notice for about a second through cmn.cmnModule.sWaitTime.
            cmn.cmnModule.sWaitTime(1000, "データがありません")            '2013/01/17 Add

        End If                                                      'IF ds.Tables(0).Rows.Count > 0 THEN END

    End Sub
    'プレビュー3
    '直接印刷1
    Private Sub ue_previewHagaki_direct()
        ' Same query as the postcard preview, but each customer gets its own report that is
        ' printed and disposed at once.
        Dim ls_sql As String = ""
        ls_sql = " SELECT Customer.Customer_id as 依頼主ID , Customer.Customer_name as 依頼主氏名, Customer.Customer_zip as 依頼主郵便番号 , " & vbNewLine
        ls_sql += "  Customer.Customer_zip as 依頼主郵便番号1 ,  Customer.Customer_zip as 依頼主郵便番号2 ,Customer.Customer_zip as 依頼主郵便番号3 ," & vbNewLine
        ls_sql += "  Customer.Customer_zip as 依頼主郵便番号4 ,  Customer.Customer_zip as 依頼主郵便番号5 ,Customer.Customer_zip as 依頼主郵便番号6 ,Customer.Customer_zip as 依頼主郵便番号7 ," & vbNewLine
        ls_sql += "Customer.Customer_add1 as 依頼主県, Customer.Customer_add2 as 依頼主住所1 , Customer.Customer_add3 as 依頼主住所2 , " & vbNewLine
        ls_sql += "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') as 依頼主県と住所1 , Customer.customer_keitai as 依頼主携帯電話, Customer.customer_tel2 as 依頼主その他番号, " & vbNewLine
        ls_sql += "Customer.Customer_email as 依頼主EMAIL, customer.Customer_fax 依頼主FAX番号, customer.cust_memo 依頼主メモ, customer.cust_memo2 依頼主メモ2, " & vbNewLine
        ls_sql += "Customer.Customer_name2 as 依頼主様方会社, Customer.customer_tel as 依頼主電話番号, Customer.customer_kana as 依頼主カナ , " & vbNewLine
        ls_sql += "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') AS 依頼主県と住所1," & vbNewLine
        ls_sql += "CASE Customer.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END as 依頼主敬称 " & vbNewLine
        ls_sql += "FROM w_cust_print, Customer " & vbNewLine
        ls_sql += "WHERE ( w_cust_print.company_cd = Customer.company_cd ) AND " & vbNewLine
        ls_sql += "( w_cust_print.Customer_id = Customer.Customer_id ) and " & vbNewLine
        ls_sql += "( ( w_cust_print.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and ( w_cust_print.sysuser = SYSTEM_USER ) ) " & vbNewLine
        ls_sql += "ORDER BY autoid, Customer.Customer_id"
        Dim ds As New DataSet
        If cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
            MessageBox.Show("データ検索に失敗しました。")
            ds.Dispose()
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then

            '数字を漢字に変換
            Dim chinesesu() As String = {"１", "２", "３", "４", "５", "６", "７", "８", "９", "０"}
            Dim chinesekanji() As String = {"一", "二", "三", "四", "五", "六", "七", "八", "九", "〇"}

            Dim F As cmn.progressform
            F = New cmn.progressform
            F.Pgbar.Maximum = ds.Tables(0).Rows.Count
            F.Pgbar.Minimum = 0
            F.Is_syori = "EXCELデータを作成中..."
            F.Show()
            F.Refresh()
            Application.DoEvents()
            Dim rs As Long = 0
            ' rs counts rows already printed, so the progress text shows 0 for the first row.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' This local shadows the form field, so the form's CellReport1 error handler does
                ' not fire here. Errors are checked through ErrorNo after printing.
                Dim CellReport1 As New AdvanceSoftware.VBReport8.CellReport()
                Dim Is_find As String = is_filenamehagaki
                CellReport1.FileName = Is_find
                CellReport1.ApplyFormula = True
                CellReport1.Report.Start()
                CellReport1.Report.File()
                CellReport1.Page.Start("レイアウト", "1-99999")

                For Each dc As DataColumn In ds.Tables(0).Columns
                    If CellReport1.VarCheck("**" + dc.ColumnName) = True Then
                        Dim labelText As String = ""
                        Dim labelText2 As String = ""
                        Select Case dc.ColumnName
                            Case "依頼主郵便番号"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 4 Then
                                    labelText = labelText.Insert(3, "-")
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号1"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 1 Then
                                    labelText = labelText.Substring(0, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号2"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 2 Then
                                    labelText = labelText.Substring(1, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号3"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 3 Then
                                    labelText = labelText.Substring(2, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号4"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 4 Then
                                    labelText = labelText.Substring(3, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号5"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 5 Then
                                    labelText = labelText.Substring(4, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号6"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 6 Then
                                    labelText = labelText.Substring(5, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主郵便番号7"
                                labelText = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                If labelText.Length >= 7 Then
                                    labelText = labelText.Substring(6, 1)
                                Else
                                    labelText = ""
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                            Case "依頼主住所1", "依頼主住所2", "依頼主様方会社", "依頼主県と住所1"
                                If ib_kanjiFlg = True Then
                                    'ハイフンは全角に変換
                                    labelText2 = StrConv(cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName)), vbWide)
                                    labelText2 = Replace(labelText2, "－", "‐")
                                    labelText2 = Replace(labelText2, "-", "‐")
                                    '数字を漢数字に置き換える
                                    For i As Integer = 0 To chinesesu.Length - 1
                                        labelText2 = Replace(labelText2, chinesesu(i), chinesekanji(i))
                                    Next
                                Else
                                    labelText2 = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                                    labelText2 = Replace(labelText2, "-", "‐")
                                End If
                                CellReport1.Cell("**" + dc.ColumnName).Value = cmn.cmnModule.BlankCheckValue(labelText2)
                            Case Else
                                CellReport1.Cell("**" + dc.ColumnName).Value = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                        End Select

                    End If
                Next
                CellReport1.Page.End()
                CellReport1.Report.End()

                ' Prints straight to the dialog's printer without the viewer.
                CellReport1.Report.PrintOut(pintname, "1-99999")
                ' The first print error shows its message and stops the remaining customers.
                If CellReport1.ErrorNo <> ErrorNo.NoError Then
                    MessageBox.Show(CellReport1.ErrorMessage)
                    CellReport1.Dispose()
                    Exit For
                Else
                    CellReport1.Dispose()
                End If
                F.Pgbar.Value = rs
                F.Is_syori = "EXCELデータを作成中... ( " & rs.ToString("#,##0") & "/" & ds.Tables(0).Rows.Count.ToString("#,##0") & " )"
                F.Refresh()
                Application.DoEvents()
                ' The cancel flag is checked once per printed customer.
                If ib_cancel = True Then Exit For
                rs = rs + 1
            Next
            F.Close()
            F.Dispose()

        End If

        ' Direct printing closes the form, whether it finished, failed or found no rows.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs when the progress form raises ie_Cancel. It sets the flag that the UI loop checks and
    ''' requests cancellation that DoWork polls.
    ''' </summary>
    Private Sub PrintCancelExe()
        ib_cancel = True
        BackgroundWorker1.CancelAsync()
    End Sub

    ''' <summary>
    ''' One worker run builds one page and one RunWorkerCompleted prints it. Paging state is
    ''' therefore kept in form fields, not locals, between runs.
    ''' </summary>
    Private Sub ue_preview_direct()

        Dim ls_sql As String = ""
        ls_sql = "SELECT  w_tyumon.irai_cd AS 依頼主ID, irai.Customer_name AS 依頼主氏名, " & vbNewLine
        ls_sql += "irai.Customer_kana AS 依頼主カナ, irai.Customer_zip AS 依頼主郵便番号, " & vbNewLine
        ls_sql += "irai.Customer_add1 AS 依頼主県, irai.Customer_add2 AS 依頼主住所1," & vbNewLine
        ls_sql += "irai.Customer_add1 + irai.Customer_add2 AS 依頼主県と住所1," & vbNewLine
        ls_sql += " irai.Customer_add3 AS 依頼主住所2, irai.Customer_tel AS 依頼主電話番号, " & vbNewLine
        ls_sql += "irai.Customer_fax AS 依頼主FAX番号, CASE irai.keisyo  WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS 依頼主敬称, irai.customer_keitai as 依頼主携帯電話, irai.customer_tel2 as 依頼主その他番号, " & vbNewLine
        ls_sql += "irai.Customer_email as 依頼主EMAIL," & vbNewLine
        ls_sql += "irai.Customer_name2 AS 依頼主様方会社, w_tyumon.row_no as 行番号, " & vbNewLine
        ls_sql += "w_tyumon.todoke_cd AS 届け先ID, " & vbNewLine
        ls_sql += "todoke.Customer_name AS 届け先氏名, " & vbNewLine
        ls_sql += "todoke.Customer_kana AS 届け先カナ, " & vbNewLine
        ls_sql += "todoke.Customer_zip AS 届け先郵便番号, " & vbNewLine
        ls_sql += "todoke.Customer_add1 AS 届け先県, todoke.Customer_add2 AS 届け先住所1, " & vbNewLine
        ls_sql += "todoke.Customer_add1 + todoke.Customer_add2 AS 届け先県と住所1, " & vbNewLine
        ls_sql += "todoke.Customer_add3 AS 届け先住所2, " & vbNewLine
        ls_sql += "todoke.Customer_tel AS 届け先電話番号, todoke.Customer_fax AS 届け先FAX番号," & vbNewLine
        ls_sql += "todoke.Customer_email AS 届け先EMAIL, CASE todoke.keisyo  WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS 届け先敬称, " & vbNewLine
        ls_sql += "todoke.customer_tel2 AS 届け先その他番号, todoke.customer_keitai AS 届け先携帯電話, " & vbNewLine
        ls_sql += "todoke.Customer_name2 AS 届け先会社様方, w_tyumon.syohin_cd as 商品コード1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_su as 商品数量1, w_tyumon.syohin_name as 商品名1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_su2 as 商品数量2, w_tyumon.syohin_name2 as 商品名2 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_su3 as 商品数量3,  w_tyumon.syohin_name3 as 商品名3 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_cd2 as 商品コード2, w_tyumon.syohin_amount as 商品金額1, " & vbNewLine
        ls_sql += "w_tyumon.syohin_cd3 as 商品コード3, w_tyumon.syohin_amount2 as 商品金額2 , " & vbNewLine
        ls_sql += "w_tyumon.syohin_amount3 as 商品金額3,  irai.cust_memo 依頼主メモ, irai.cust_memo2 依頼主メモ2, " & vbNewLine
        ls_sql += "(select max(h.row_no) From w_tyumon h where h.company_cd = w_tyumon.company_cd and h.irai_cd = w_tyumon.irai_cd and h.sysuser = w_tyumon.sysuser ) totalpage " & vbNewLine
        ls_sql += "FROM  Customer AS irai INNER JOIN" & vbNewLine
        ls_sql += "w_tyumon ON irai.company_cd = w_tyumon.company_cd AND" & vbNewLine
        ls_sql += " irai.Customer_id = w_tyumon.irai_cd INNER JOIN" & vbNewLine
        ls_sql += "Customer AS todoke ON w_tyumon.company_cd = todoke.company_cd AND" & vbNewLine
        ls_sql += " w_tyumon.todoke_cd = todoke.Customer_id " & vbNewLine
        ls_sql += "WHERE             (w_tyumon.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "') AND (w_tyumon.sysuser = SYSTEM_USER) " & vbNewLine
        ls_sql += "ORDER BY       w_tyumon.autoid, 届け先カナ, 届け先氏名, 届け先ID"
        ' A new DataSet replaces dsWork each time, so DoWork reads this query's rows.
        dsWork = New DataSet
        If cmn.modMSSSql.MySqlSelect(ls_sql, dsWork, True) = False Then
            MessageBox.Show("データ検索に失敗しました。")
            dsWork.Dispose()
            Exit Sub
        End If

        If dsWork.Tables(0).Rows.Count > 0 Then

            ' Resets the shared fields so paging starts fresh from row 0 for this print.
            startRow = il_detailSrow                                '最初の一行目の開始行
            pageRow = il_onerow * il_OneRowRow                        '1ページに入る件数を算出
            Loopcount = il_onerow
            pageno = 1                                     '2011/1/14 Add
            rowStart = 0                                   '2011/1/10 Normalの場合の開始行の判断
            rs = 0

            F = New cmn.progressform_cancel
            ' Cancel on the progress form reaches PrintCancelExe through this handler.
            AddHandler F.ie_Cancel, AddressOf PrintCancelExe
            F.Pgbar.Maximum = dsWork.Tables(0).Rows.Count

            F.Pgbar.Minimum = 0

            F.Is_syori = "EXCELデータを作成中..."
            F.Show()
            F.Refresh()
            Application.DoEvents()

            ' Both settings must be on before RunWorkerAsync: ReportProgress and CancelAsync need
            ' them.
            BackgroundWorker1.WorkerReportsProgress = True
            BackgroundWorker1.WorkerSupportsCancellation = True

            ' Each pass prints one page. DoWork moves rs on, so the condition ends the loop after
            ' the last row.
            While rs <= dsWork.Tables(0).Rows.Count - 1

                ib_finish = False
                ' The argument is not read; DoWork uses the rs field directly.
                BackgroundWorker1.RunWorkerAsync(rs)
                ' Waiting here keeps rs and the other fields from being read by this loop while
                ' DoWork is still changing them.
                While BackgroundWorker1.IsBusy
                    Application.DoEvents()
                End While
                If ib_cancel = True Then Exit While
                ' IsBusy can clear before RunWorkerCompleted runs, so this second wait holds the
                ' loop until that page is printed or discarded.
                While ib_finish = False
                    Application.DoEvents()
                End While
                ' The flag is checked after both waits, so a cancelled page is discarded before
                ' the loop stops.
                If ib_cancel = True Then Exit While
            End While                                               'WHILE LOOP END
            dsWork.Dispose()
            F.Close()
            F.Dispose()
        Else
            cmn.cmnModule.sWaitTime(1000, "データがありません")            '2013/01/17 Add
        End If                                                      'IF ds.Tables(0).Rows.Count > 0 THEN END
        ' Like the postcard path, the form closes after printing, after cancel or when no rows
        ' matched.
        Me.Close()


    End Sub
    ''' <summary>
    ''' Runs on a worker thread and builds a single page starting at field rs. It follows the same
    ''' paging rules as ue_preview, with the shared fields in place of locals.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'ここに必ず CellReport1 = New VBReport8.CellReport() の命令を記述してください・
        'でないと複数エラーが発生します
        'セルレポート設計ソフト(VBREPtyu.exe)で正常に印刷できているフォーマットを保存した・
        '形式のフォーマットを使用してください・
        CellReport1 = New AdvanceSoftware.VBReport8.CellReport()
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        ' Precondition: rs is within dsWork's rows; the caller's loop condition ensures it.
        Dim dr As DataRow = dsWork.Tables(0).Rows(rs)
        Dim Is_find As String = is_filename
        CellReport1.FileName = Is_find
        CellReport1.ApplyFormula = True
        CellReport1.Report.Start()
        CellReport1.Report.File()
        Dim mRs As Long
        ' pageno is a field, so a continuation page adds one to the number left by the previous
        ' run.
        If dr("行番号") = 1 Then
            'ファイル名は、第１ファイル名称に指定して下さい
            pageno = 1                                          '◆20110114 Add
            CellReport1.Page.Start("1ページ目", "1-99999")
            CellReport1.Page.Repeat(1, il_detailSrow - 1)      '一行目からレポートを表示
            SetFields(CellReport1, dsWork, rs, False, 1, pageno)
            CellReport1.Page.Next()
            startRow = il_detailSrow
            Loopcount = il_onerow                              '2011/01/13 Add
            pageRow = il_onerow * il_OneRowRow                   '2011/01/13 Add
        ElseIf dr("行番号") >= il_onerow Then
            pageno = pageno + 1                                 '◆20110114 Add
            CellReport1.Page.Start("2ページ目以降", "1-99999")
            CellReport1.Page.Repeat(1, il_TwoSRow - 1)          'il_onerow行からレポートを表示
            SetFields(CellReport1, dsWork, rs, False, 1, pageno)
            CellReport1.Page.Next()
            startRow = il_TwoSRow
            Loopcount = il_tworow                               '2011/01/13 Add
            pageRow = il_tworow * il_OneRowRow                '2011/01/13 Add
        End If

        ' The first block always takes the row at rs, and mRs keeps it for the footer.
        CellReport1.Page.Repeat(startRow, il_OneRowRow)       '詳細行のセル範囲(2行)をレポートに出力する
        SetFields(CellReport1, dsWork, rs, False, 1, pageno)
        mRs = rs
        CellReport1.Page.Next()
        ' If cancelled before rs advances, the page is discarded in RunWorkerCompleted and the UI
        ' loop stops on ib_cancel.
        If worker.CancellationPending Then
            e.Cancel = True
        Else
            worker.ReportProgress(rs)
            rs = rs + 1
            ' Same padding rule as ue_preview. Following rows join until one is numbered 1 or the
            ' rows run out, and the remaining blocks are blanked.
            For i As Long = 2 To Loopcount
                CellReport1.Page.Repeat(startRow, il_OneRowRow)
                If rs < dsWork.Tables(0).Rows.Count Then                '◆20110114 Add
                    Dim dr1 As DataRow = dsWork.Tables(0).Rows(rs)        '同じクリエＩＤの次のデータを読込み 2011/1/14 ADD
                    If dr1("行番号") <> 1 Then                          '次のデータの行番号が1でない場合
                        SetFields(CellReport1, dsWork, rs, False, i, -1)
                        rs = rs + 1
                    ElseIf dr1("行番号") = 1 Then                        '2011/01/13 Add
                        SetFields(CellReport1, dsWork, rs, True, i, -1)
                    Else
                        SetFields(CellReport1, dsWork, rs, True, i, -1)
                    End If
                Else
                    SetFields(CellReport1, dsWork, rs, True, i, -1)
                End If
                CellReport1.Page.Next()
                ' Leaving here skips Page.End and Report.End; RunWorkerCompleted then only
                ' disposes the report because e.Cancelled is True.
                If worker.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If
                worker.ReportProgress(rs)
            Next

            ' Footer rows start just below the detail block and show the fields of the page's
            ' first row, mRs.
            CellReport1.Page.Repeat(startRow + il_OneRowRow)    'il_ElaveSRow+4行からレポートを表示
            SetFields(CellReport1, dsWork, mRs, False, -1, -1)
            CellReport1.Page.Next(True)
            CellReport1.Page.End()
            CellReport1.Report.End()
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It uses the shared rs instead of e.ProgressPercentage, so it shows
    ''' how far the worker has moved at that moment.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        F.Pgbar.Value = rs
        F.Is_syori = "EXCELデータを作成中... ( " & rs.ToString("#,##0") & "/" & dsWork.Tables(0).Rows.Count.ToString("#,##0") & " )"
        F.Refresh()
    End Sub

    ''' <summary>
    ''' Prints or discards the page built by DoWork, then sets ib_finish so ue_preview_direct can
    ''' start the next page.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            CellReport1.Dispose()
        ElseIf e.Cancelled Then
            ' Cancelled
            CellReport1.Dispose()
        Else
            'Excelを使うタイプのレポート出力
            Try
                ' When an Excel COM registration exists, the report prints through the report
                ' object. Otherwise it is loaded into the viewer and printed from there.
                If Type.GetTypeFromProgID("Excel.Application") IsNot Nothing Then
                    CellReport1.Report.PrintOut(pintname, "1-99999")
                    If CellReport1.ErrorNo <> ErrorNo.NoError Then
                        MessageBox.Show(CellReport1.ErrorMessage)
                        CellReport1.Dispose()
                    End If
                    CellReport1.Dispose()
                Else
                    '印刷先プリンタの指定
                    'プレビューセット
                    Me.ViewerControl1.Clear()
                    ' The viewer is pointed at the chosen printer before the document is attached
                    ' and printed.
                    ViewerControl1.SetPrinter(False, pintname)

                    Me.ViewerControl1.Document = CellReport1.Document

                    '直接印刷
                    If Me.ViewerControl1.PrintOut("PrintDocument1") = ErrorNo.NoError Then
                        CellReport1.Dispose()
                    Else
                        MessageBox.Show(Me.ViewerControl1.ErrorMessage)
                        CellReport1.Dispose()
                    End If
                End If
            Catch ex As Exception
                ' Any exception in the block above falls back to printing through the viewer in
                ' the same way.
                Me.ViewerControl1.Clear()
                ViewerControl1.SetPrinter(False, pintname)

                Me.ViewerControl1.Document = CellReport1.Document

                '直接印刷
                If Me.ViewerControl1.PrintOut("PrintDocument1") = ErrorNo.NoError Then
                    CellReport1.Dispose()
                Else
                    MessageBox.Show(Me.ViewerControl1.ErrorMessage)
                    CellReport1.Dispose()
                End If
            End Try
        End If
        ' Set after every branch, including errors and cancel, so the waiting loop in
        ' ue_preview_direct can continue.
        ib_finish = True

    End Sub

    ''' <summary>
    ''' Converts a requester's highest row number into a page count from the first-page and
    ''' continuation-page capacities.
    ''' </summary>
    Private Function PageCalc(ByVal maxrowno As Long) As Long
        Dim pageno As Long                                         ' 2011/1/18 Add

        ' Example with 7 and 11: a highest row of 5 gives 1 page, and 15 leaves 8 overflow rows,
        ' which gives 2 pages.
        If maxrowno <= il_onerow Then
            pageno = 1
        Else
            Dim Buffrow As Decimal
            Buffrow = 0
            Buffrow = maxrowno - il_onerow
            ' Overflow that fits on one continuation page adds exactly one page to the first.
            If Buffrow <= il_tworow Then
                pageno = 2
            ElseIf Buffrow > il_tworow Then
                ' For a highest row of 30, the overflow is 23, and 23 / 11 goes to
                ' cmn.calcCommon.f_calchasusyori with arguments 0 and 2. The first page is then
                ' added to that result.
                Buffrow = cmn.calcCommon.f_calchasusyori(Buffrow / il_tworow, 0, 2)
                pageno = Buffrow + 1
            End If
        End If

        Return pageno

    End Function
    '関数名　：SetFields()
    '機能    ：Cellにデータをセットする
    '引数    ：セルレポート
    '        ：データセット
    '        ：行番号
    '        ：空白セットフラグ
    '        ：カウント、ページ数
    '        ：ByEmpCustの場合は届け先カナをセット   '2010/6/30 ADD
    '戻り値  ：なし
    Private Overloads Sub SetFields(ByRef CellReport1 As AdvanceSoftware.VBReport8.CellReport, ByVal ds As DataSet, ByVal rs As Long, ByVal blankFlag As Boolean, Optional ByVal count As Long = -1, Optional ByVal pageno As Long = -1)
        '初期値のセット
        If blankFlag = True Then
            ' The blank path clears every template variable named after a column. It reads no row,
            ' so it is safe to call with rs at or past the last row.
            For Each dc As DataColumn In ds.Tables(0).Columns
                If CellReport1.VarCheck("**" + dc.ColumnName) = True Then
                    CellReport1.Cell("**" + dc.ColumnName).Value = ""
                End If
            Next                                                    'Next dc

            ' count and pageno are written only when not -1, which lets callers leave either cell
            ' unchanged.
            If count <> -1 Then
                If CellReport1.VarCheck("**count") = True Then
                    CellReport1.Cell("**count").Value = count
                End If
            End If
            If pageno <> -1 Then
                If CellReport1.VarCheck("**pageno") = True Then
                    CellReport1.Cell("**pageno").Value = pageno
                End If
            End If
        Else
            '******************************CMS*****************************************
            'ＣＭＳ
            If count <> -1 Then
                If CellReport1.VarCheck("**count") = True Then
                    CellReport1.Cell("**count").Value = count
                End If
            End If
            If pageno <> -1 Then
                If CellReport1.VarCheck("**pageno") = True Then
                    CellReport1.Cell("**pageno").Value = pageno
                End If
            End If

            ' The data path requires rs to be a valid row index in ds.
            Dim dr As DataRow = ds.Tables(0).Rows(rs)
            For Each dc As DataColumn In ds.Tables(0).Columns
                If CellReport1.VarCheck("**" + dc.ColumnName) = True Then
                    Select Case dc.ColumnName
                        ' Both zip columns get a hyphen after the third character when at least
                        ' four characters are present.
                        Case "届け先郵便番号", "依頼主郵便番号"
                            Dim labelText As String = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                            If labelText.Length >= 4 Then
                                labelText = labelText.Insert(3, "-")
                            End If
                            CellReport1.Cell("**" + dc.ColumnName).Value = labelText
                        ' The stored highest row number is replaced by PageCalc's page count
                        ' before display.
                        Case "totalpage"
                            ' Add Start 2011/1/1
                            'ds.TableがByCustomerの場合は最大行番号から現在の行数を出力する。
                            CellReport1.Cell("**totalpage").Value = PageCalc(dr(dc.ColumnName))
                            ' Add End   2011/1/18
                        Case Else
                            CellReport1.Cell("**" + dc.ColumnName).Value = cmn.cmnModule.BlankCheckValue(dr(dc.ColumnName))
                    End Select
                End If
            Next                                                    'Next dc
        End If
    End Sub
    ''' <summary>
    ''' プリンタセットチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Overloads Function ue_print() As Boolean

        'プリンタセットチェック
        ue_print = True

        ' A new PrintDocument starts with the system default printer, whose name is passed to
        ' SetPrinter.
        Dim pd As New System.Drawing.Printing.PrintDocument
        Dim printname As String
        printname = pd.PrinterSettings.PrinterName
        ' When SetPrinter returns False nothing prints, and the function still returns True.
        If Me.ViewerControl1.SetPrinter(True, printname) = True Then
            Me.ViewerControl1.Document = CellReport1.Document
            If Me.ViewerControl1.PrintOut("PrintDocument1") = ErrorNo.NoError Then
                ue_print = True
            Else
                ' False only when the viewer reports a print error.
                ue_print = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Closes the form without further work.
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ' Prints the document already shown in the viewer; the result is ignored.
        ue_print()
    End Sub

    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click
        ' Each page button does nothing when the viewer has no pages, for example after an empty
        ' query.
        If Me.ViewerControl1.PageCount > 0 Then
            Me.ViewerControl1.ViewPage = 1
        End If
    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        If Me.ViewerControl1.PageCount > 0 Then
            Dim vp As Integer = Me.ViewerControl1.ViewPage
            ' Stops at page 1 so the viewer never gets a page below 1.
            If vp > 1 Then
                vp = vp - 1
                Me.ViewerControl1.ViewPage = vp
            End If
        End If
    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        If Me.ViewerControl1.PageCount > 0 Then
            Dim vp As Integer = Me.ViewerControl1.ViewPage
            ' Stops at PageCount so the last page is never passed.
            If vp < Me.ViewerControl1.PageCount Then
                vp = vp + 1
                Me.ViewerControl1.ViewPage = vp
            End If
        End If
    End Sub

    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        If Me.ViewerControl1.PageCount > 0 Then
            ' Jumps to the last page by setting the page count as the current page.
            Me.ViewerControl1.ViewPage = Me.ViewerControl1.PageCount
        End If
    End Sub

    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        ' The zoom dialog's ii_zoom is applied after it closes, then the dialog is disposed.
        Dim F As cmn.Frm_Zoom = New cmn.Frm_Zoom
        F.ShowDialog()
        ViewerControl1.ViewZoom = F.ii_zoom
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Handles errors from whatever report instance the field holds at that moment. Instances
    ''' created as locals do not raise it.
    ''' </summary>
    Private Sub CellReport1_Error(sender As Object, e As ReportErrorEventArgs) Handles CellReport1.Error
        MessageBox.Show(CellReport1.ErrorMessage)
    End Sub

    ''' <summary>
    ''' Shows the viewer's own error text for preview and viewer-print failures.
    ''' </summary>
    Private Sub ViewerControl1_Error(sender As Object, e As ReportErrorEventArgs) Handles ViewerControl1.Error
        MessageBox.Show(ViewerControl1.ErrorMessage)

    End Sub

End Class
