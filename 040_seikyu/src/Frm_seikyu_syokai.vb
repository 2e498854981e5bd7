' Lists the current company's t_seikyu records in a FarPoint Spread grid. The list is filtered by
' a date range, a customer search and a print-flag choice. From it the user can export to CSV,
' preview a report, or stage checked rows for Frm_seikyu_meisai. On load, InitialSetup fills the
' inputs from ClsGloval and the ini file; ue_query then runs one SQL statement and writes each
' record into visible columns, hidden columns 14 to 19 and a trailing total row. The button,
' print, check and staging code read back from grid cells, and their row loops end at RowCount - 2
' to skip the total row. CreateSeikyu copies checked rows into temp_seikyu in one transaction and
' refuses while that table holds rows; Frm_seikyu_meisai opens only after it succeeds, and the
' grid is queried again when that form closes.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports GrapeCity
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn

''' <summary>
''' Plugin form: the host swaps the shared settings object in through SetValue and reads it back
''' through GetValue, and the queries below take the company code and date defaults from that
''' object.
''' </summary>
Public Class Frm_seikyu_syokai
    Implements cls.If_plugin

    ''' <summary>
    ''' Selection colours for the grid, filled by GetSelectionColor in InitialSetup; they stay
    ''' Color.Empty until then.
    ''' </summary>
    Private gs_selectforecolor As Color = Color.Empty
    Private gs_selectbackcolor As Color = Color.Empty
    ''' <summary>
    ''' Customer search mode read by ue_query to choose which Customer columns the text of txt_con
    ''' is matched against; kept in step with rb_kana, rb_name and rb_tel by their CheckedChanged
    ''' handlers.
    ''' </summary>
    Private SearchKbn As EnumCustSearch = EnumCustSearch.Kana  '検索区分
    ''' <summary>
    ''' Print-flag filter read by ue_query; All adds no condition, each other value restricts
    ''' t_seikyu.seikyu_print_flg to one code.
    ''' </summary>
    Private PrintKbn As EnumPrintKbn = EnumPrintKbn.All  '印刷区分
    ''' <summary>
    ''' Range set by the latest date parse in ue_query and later handed to Frm_seikyu_meisai. If the
    ''' end date fails after the start was parsed, the start is already new while the end keeps the
    ''' earlier value.
    ''' </summary>
    Private idt_s As Date, idt_e As Date
    Private DsSeikyu As New DataSet                             '請求書印刷用
    ''' <summary>
    ''' Anchor row for Shift-click range checking in column 0; reset to 0 on every reload because
    ''' old row indexes no longer match the new rows.
    ''' </summary>
    Private il_lastclickedrow As Long = 0

    '****************************************************************
    '   Ctrl+E --> 照会データをＣＳＶ出力する
    '****************************************************************
    Private Sub FrmLookupUketukeEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.E
                ' Modifiers must equal Control alone, so Ctrl+Shift+E or Ctrl+Alt+E does not
                ' export.
                If e.Modifiers = Keys.Control Then
                    ue_export()
                End If
        End Select
    End Sub

#Region "ユーザーedit"
    '****************************************************************
    '   CSV出力を行う
    '****************************************************************
    Private Sub ue_export()
        '検索結果があるかを調べる
        If fps_list.RowCount <= 0 Then
            ' A RowCount of zero means the last query found nothing or has not run, since an empty
            ' result adds no total row either.
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If
        'ダイアログ表示
        Dim df As New SaveFileDialog
        With df
            .AddExtension = True                                    '拡張子自動付加
            .Filter = "CSVファイル|*.csv"                           'フィルター
            .DefaultExt = "csv"                                     '既定の拡張子はcsv
            ' Cancelling returns before anything is written; the chosen path is only used after
            ' the dialog closes with OK.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                '処理キャンセル時
                Exit Sub
            End If
        End With
        '入力値確認
        Dim sfname As String = ""
        '入力値を取得
        sfname = df.FileName
        'Spreadデータ書き出し
        Try
            ' Writes the whole sheet range, rows 0 to RowCount and every column including the
            ' hidden ones and the total row, as comma-separated text with CRLF line ends and the
            ' custom column header text at the top.
            fps_list.SaveTextFileRange(0, 0, fps_list.RowCount, fps_list.ColumnCount, sfname, FarPoint.Win.Spread.TextFileFlags.ForceCellDelimiter,
                                       FarPoint.Win.Spread.Model.IncludeHeaders.ColumnHeadersCustomOnly, vbCrLf, ",", "")
        Catch ex As Exception
            ' A write failure is reported with the exception text and the completion message is
            ' skipped.
            MessageBox.Show("データ出力に失敗しました。" & vbNewLine & ex.Message)
            Exit Sub
        End Try
        '処理完了
        Call sWaitTime(1000, "完了しました")
    End Sub
#End Region

    Private Sub Frm_seikyu_syokai_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' gs_zoom alone decides whether GcResize1 may resize the form's controls.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        '最大化
        Me.WindowState = FormWindowState.Maximized

        ' InitialSetup has to run before ue_query: it fills the date boxes, the search mode and
        ' the date-basis radio buttons that ue_query reads, and it locks and hides the grid
        ' columns that the query fills.
        fps_list.ColumnHeaderAutoSortIndex = 0

        '初期処理
        Call InitialSetup()
        '照会
        Call ue_query()
    End Sub

#Region "プロパティ"
    ''' <summary>
    ''' Hands the shared settings object back to the host.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' Replaces the shared settings object. Load reads it through InitialSetup and ue_query, so a
    ''' replacement made after the form has loaded only affects later queries and staging.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub
#End Region

#Region "イベントハンドラ"
    '****************************************************
    '   照会
    '****************************************************
    Private Sub ue_query()
        Dim sqlstr As String = ""                                           '照会文
        Dim sqlwhr As String = ""                                           'where文０
        Dim sqlwhr1 As String = ""                                          'where文１
        Dim sqlwhr2 As String = ""                                          'where文２
        Dim sqlwhr3 As String = ""                                          'where文３
        Dim sqlwhr4 As String = ""                                          'where文４
        Dim Searchcon As String = ""
        ' Values for the ? placeholders. OleDb binds them by position, so they are added in the
        ' order their placeholders appear in the final statement: the customer search values
        ' first, then the number in sqlwhr4.
        Dim sqlparams As New List(Of String)                                'パラメータ値
        '日付入力チェック
        If rb_dt1.Checked = True Then
            ' Month mode: the start is the first day of month mtb_ms in year mtb_y. The end comes
            ' from calcCommon.GetMatujitu, given the first day of month mtb_me in the same year
            ' (the following year when mtb_me is before mtb_ms). A
            ' text that cannot be parsed shows the message and puts the focus back on the year
            ' box.
            Try
                ' The start of the month range is built from the year box and the start-month box
                ' with day 01.
                idt_s = DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/" & "01")
                ' CheckDate decides whether a parsed date is acceptable; on False the query stops
                ' with the focus on the year box and the grid keeps its previous rows.
                If calcCommon.CheckDate(idt_s, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" + vbNewLine + "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
            Try
                Dim dt_me As DateTime = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & "01")
                ' Example: start month 10 and end month 03 in year Y give an end month in year Y +
                ' 1, so the range crosses the year end. Equal months stay in year Y and cover that
                ' one month.
                If dt_me < idt_s Then dt_me = dt_me.AddYears(1)
                Call calcCommon.GetMatujitu(dt_me, idt_e)
                If calcCommon.CheckDate(idt_e, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" + vbNewLine + "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else
            Try
                ' Free-date mode parses each box with CDate, which follows the current culture,
                ' and checks each separately so the focus lands on the box that failed. Nothing
                ' requires the start to precede the end; a reversed range makes every BETWEEN
                ' below false.
                idt_s = CDate(txt_dts.Text)
                If calcCommon.CheckDate(idt_s, "日付") = False Then
                    txt_dts.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" + vbNewLine + "確認して入力し直して下さい。")
                txt_dts.Focus()
                Exit Sub
            End Try
            Try
                idt_e = CDate(txt_dte.Text)
                If calcCommon.CheckDate(idt_e, "日付") = False Then
                    txt_dte.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" + vbNewLine + "確認して入力し直して下さい。")
                txt_dte.Focus()
                Exit Sub
            End Try
        End If

        ' With rb_seikyudt a record qualifies when seikyu_dt, or nyukin_dt when seikyu_dt is null,
        ' lies in the range. Records with neither date pass this condition whatever the range.
        If rb_seikyudt.Checked = True Then
            sqlwhr1 = "and ( ( isnull(t_seikyu.seikyu_dt, t_seikyu.nyukin_dt) between '" & idt_s.ToString("yyyy/MM/dd") & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' ) or ( t_seikyu.seikyu_dt is NULL and t_seikyu.nyukin_dt is null ) ) "
        Else
            ' Otherwise a record qualifies when at least one Buy row linked by company_cd,
            ' seikyu_no and seikyu_reg_dt has den_toroku_dt in the range.
            sqlwhr1 = "and exists ( select * from Buy where ( Buy.den_toroku_dt between '" & idt_s.ToString("yyyy/MM/dd") & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' ) "
            sqlwhr1 = sqlwhr1 & "and ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and ( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) "
        End If
        ' rb_nyukin replaces whichever condition was built above rather than adding to it. The
        ' record qualifies when its own nyukin_dt is in range or any t_nyukin row with the same
        ' three-part key has a date in range.
        If rb_nyukin.Checked = True Then
            sqlwhr1 = "and ( ( t_seikyu.nyukin_dt between '" & idt_s.ToString("yyyy/MM/dd") & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' ) " & vbNewLine
            sqlwhr1 = sqlwhr1 & "or exists (SELECT * FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
            sqlwhr1 = sqlwhr1 & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND " & vbNewLine
            sqlwhr1 = sqlwhr1 & "t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "') ) " & vbNewLine
        End If

        ' An empty txt_con adds no customer condition; otherwise the text is wrapped in % so it
        ' matches anywhere inside the column.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                Searchcon = txt_con.Text
                ' Customer is left-joined, so a t_seikyu row without a matching customer is listed
                ' while the search box is empty. It drops out as soon as search text is given,
                ' because LIKE on a null column is never true.
                If Searchcon <> "" Then
                    sqlwhr2 = "AND ( Customer.Customer_kana like ?) "
                    sqlparams.Add("%" & Searchcon & "%")
                End If
            Case EnumCustSearch.Name
                Searchcon = txt_con.Text
                If Searchcon <> "" Then
                    ' Name mode tests Customer_name and Customer_name2 with separate placeholders,
                    ' so the same value is added twice.
                    sqlwhr2 = "AND ( ( Customer.Customer_name like ?) OR ( Customer.Customer_name2 like ?) ) "
                    sqlparams.Add("%" & Searchcon & "%")
                    sqlparams.Add("%" & Searchcon & "%")
                End If
            Case EnumCustSearch.Tel
                Searchcon = txt_con.Text
                If Searchcon <> "" Then
                    ' Phone mode strips hyphens from both the stored numbers and the search value
                    ' before comparing, so a search of 12-34 matches a stored 1234 and the other
                    ' way round. It has three placeholders, so three copies of the value are
                    ' added.
                    sqlwhr2 = "AND ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    sqlwhr2 = sqlwhr2 & "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    sqlwhr2 = sqlwhr2 & "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( ?, '-', '' ) ) ) "
                    sqlparams.Add("%" & Searchcon & "%")
                    sqlparams.Add("%" & Searchcon & "%")
                    sqlparams.Add("%" & Searchcon & "%")
                End If
        End Select

        ' The same flag is used again below: any value other than '0' gives a row the button and
        ' check box, and '1' or '0' fills ukeukeno.
        Select Case PrintKbn
            Case EnumPrintKbn.TyumonUketuke
                sqlwhr3 = sqlwhr3 & "and t_seikyu.seikyu_print_flg = '1' "
            Case EnumPrintKbn.Seikyusyo
                sqlwhr3 = sqlwhr3 & "and t_seikyu.seikyu_print_flg = '2' "
            Case EnumPrintKbn.Sonota
                sqlwhr3 = sqlwhr3 & "and t_seikyu.seikyu_print_flg = '0' "
        End Select

        ' Exact match on seikyu_no, passed as a parameter. It is the last placeholder in the
        ' statement, which is why its value is added after the search values.
        If txt_no.Text <> "" Then
            sqlwhr4 = sqlwhr4 & " and t_seikyu.seikyu_no = ? "
            sqlparams.Add(txt_no.Text)
        End If

        sqlstr = ""
        ' Each of nyukin_amount1 to 4 belongs to one of the codes 001 to 004. It is summed from
        ' t_nyukin when any t_nyukin row shares the record's company_cd, seikyu_no and
        ' seikyu_reg_dt. With no such row it falls back to t_seikyu.nyukin_amount, taken only when
        ' t_seikyu.nyukin_cd equals that code.
        sqlstr = sqlstr & "SELECT t_seikyu.seikyu_dt, Customer.Customer_name, " & vbNewLine
        ' Example: a record with no t_nyukin rows, nyukin_cd '002' and nyukin_amount 5000 gives 0,
        ' 5000, 0, 0, 0 for amounts 1 to 5. With t_nyukin rows of 3000 and 2000 under 001 and 1000
        ' under another code, it gives 5000, 0, 0, 0, 1000, and its own nyukin_amount is ignored.
        sqlstr = sqlstr & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbNewLine
        sqlstr = sqlstr & "WHEN 0 THEN ISNULL(case t_seikyu.nyukin_cd when '001' then t_seikyu.nyukin_amount else 0 end, 0) " & vbNewLine
        sqlstr = sqlstr & "ELSE ISNULL((SELECT SUM(t_nyukin.nyukin_amount) FROM t_nyukin " & vbNewLine
        sqlstr = sqlstr & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND t_nyukin.nyukin_cd = '001'"
        ' Under rb_nyukin only t_nyukin rows dated in the range are summed. The COUNT that chooses
        ' between t_nyukin and t_seikyu is not date-filtered, so a record whose t_nyukin rows all
        ' fall outside the range shows 0 here.
        If rb_nyukin.Checked = True Then
            sqlstr = sqlstr & " AND t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "'" & vbNewLine
        End If
        sqlstr = sqlstr & "), 0) END as nyukin_amount1, " & vbNewLine
        sqlstr = sqlstr & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbNewLine
        sqlstr = sqlstr & "WHEN 0 THEN ISNULL(case t_seikyu.nyukin_cd when '002' then t_seikyu.nyukin_amount else 0 end, 0) " & vbNewLine
        sqlstr = sqlstr & "ELSE ISNULL((SELECT SUM(t_nyukin.nyukin_amount) FROM t_nyukin " & vbNewLine
        sqlstr = sqlstr & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND t_nyukin.nyukin_cd = '002'"
        If rb_nyukin.Checked = True Then
            sqlstr = sqlstr & " AND t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "'" & vbNewLine
        End If
        sqlstr = sqlstr & "), 0) END as nyukin_amount2, " & vbNewLine
        sqlstr = sqlstr & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbNewLine
        sqlstr = sqlstr & "WHEN 0 THEN ISNULL(case t_seikyu.nyukin_cd when '003' then t_seikyu.nyukin_amount else 0 end, 0) " & vbNewLine
        sqlstr = sqlstr & "ELSE ISNULL((SELECT SUM(t_nyukin.nyukin_amount) FROM t_nyukin " & vbNewLine
        sqlstr = sqlstr & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND t_nyukin.nyukin_cd = '003'"
        If rb_nyukin.Checked = True Then
            sqlstr = sqlstr & " AND t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "'" & vbNewLine
        End If
        sqlstr = sqlstr & "), 0) END as nyukin_amount3, " & vbNewLine
        sqlstr = sqlstr & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbNewLine
        sqlstr = sqlstr & "WHEN 0 THEN ISNULL(case t_seikyu.nyukin_cd when '004' then t_seikyu.nyukin_amount else 0 end, 0) " & vbNewLine
        sqlstr = sqlstr & "ELSE ISNULL((SELECT SUM(t_nyukin.nyukin_amount) FROM t_nyukin " & vbNewLine
        sqlstr = sqlstr & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND t_nyukin.nyukin_cd = '004'"
        If rb_nyukin.Checked = True Then
            sqlstr = sqlstr & " AND t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "'" & vbNewLine
        End If
        sqlstr = sqlstr & "), 0) END as nyukin_amount4, " & vbNewLine
        sqlstr = sqlstr & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbNewLine
        ' nyukin_amount5 gathers every code outside 001 to 004. It takes t_seikyu's amount only
        ' when its nyukin_cd is none of them, or the sum of the t_nyukin rows whose code is none
        ' of them.
        sqlstr = sqlstr & "WHEN 0 THEN ISNULL(case t_seikyu.nyukin_cd when '001' then 0 when '002' then 0 when '003' then 0 when '004' then 0 else t_seikyu.nyukin_amount end, 0) " & vbNewLine
        sqlstr = sqlstr & "ELSE ISNULL((SELECT SUM(t_nyukin.nyukin_amount) FROM t_nyukin " & vbNewLine
        sqlstr = sqlstr & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND t_nyukin.nyukin_cd NOT IN ('001', '002', '003', '004')"
        If rb_nyukin.Checked = True Then
            sqlstr = sqlstr & " AND t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "'" & vbNewLine
        End If
        sqlstr = sqlstr & "), 0) END as nyukin_amount5, " & vbNewLine
        sqlstr = sqlstr & "t_seikyu.nyukin_cd, t_seikyu.nyukin_kakutei_flg, t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, t_seikyu.seikyu_print_flg, " & vbNewLine
        ' nyukin1 to nyukin4 look up the names of codes 001 to 004 for the company. They do not
        ' depend on the t_seikyu row, so every record carries the same four names and only the
        ' first record is used to label the header.
        sqlstr = sqlstr & "( select Nyukin.nyukin_name from Nyukin where ( Nyukin.company_cd = '" & ClsGloval.gs_company & "' ) and ( Nyukin.nyukin_cd = '001' ) ) as nyukin1, " & vbNewLine
        sqlstr = sqlstr & "( select Nyukin.nyukin_name from Nyukin where ( Nyukin.company_cd = '" & ClsGloval.gs_company & "' ) and ( Nyukin.nyukin_cd = '002' ) ) as nyukin2, " & vbNewLine
        sqlstr = sqlstr & "( select Nyukin.nyukin_name from Nyukin where ( Nyukin.company_cd = '" & ClsGloval.gs_company & "' ) and ( Nyukin.nyukin_cd = '003' ) ) as nyukin3, " & vbNewLine
        sqlstr = sqlstr & "( select Nyukin.nyukin_name from Nyukin where ( Nyukin.company_cd = '" & ClsGloval.gs_company & "' ) and ( Nyukin.nyukin_cd = '004' ) ) as nyukin4, " & vbNewLine
        ' seikyu_amount is the sum of Syohin_amount1 to 3 over the buy_detail rows of the linked
        ' Buy rows, plus the sum of their Soryo, minus nebiki_amount. Example: 10000 + 500 − 300 =
        ' 10200. With no buy_detail rows the sums are null, the whole expression becomes null, and
        ' the outer isnull returns 0, so the discount is not subtracted then.
        sqlstr = sqlstr & "isnull( ( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = Buy.seikyu_no ) and ( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.company_cd = buy_detail.company_cd ) and ( Buy.Denno = buy_detail.Denno ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and ( s.company_cd = t_seikyu.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = t_seikyu.seikyu_no ) and ( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbNewLine
        sqlstr = sqlstr & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) - " & vbNewLine
        sqlstr = sqlstr & "ISNULL( t_seikyu.nebiki_amount, 0 ) ,0) as seikyu_amount, " & vbNewLine
        ' ukeukeno is the highest Buy.denno linked to the record, filled only when
        ' seikyu_print_flg is '1' or '0'; any other flag gives null and the grid cell stays empty.
        sqlstr = sqlstr & "case seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbNewLine
        sqlstr = sqlstr & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) " & vbNewLine
        sqlstr = sqlstr & "when '0' then (select max(Buy.denno) from Buy " & vbNewLine
        sqlstr = sqlstr & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) else null end ukeukeno, " & vbNewLine
        ' nebikimae_amount is the same goods-plus-Soryo total without nebiki_amount; CreateSeikyu
        ' stages this value as temp_seikyu.seikyu_amount.
        sqlstr = sqlstr & "isnull( ( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = Buy.seikyu_no ) and ( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.company_cd = buy_detail.company_cd ) and ( Buy.Denno = buy_detail.Denno ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and ( s.company_cd = t_seikyu.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = t_seikyu.seikyu_no ) and ( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbNewLine
        sqlstr = sqlstr & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) , 0 ) as nebikimae_amount, " & vbNewLine
        ' tax is worked out only when tax_kbn is '0'. Goods, Soryo and nebiki_amount are each cast
        ' to numeric(15, 3), and (goods + Soryo − nebiki_amount) × tax_rates is passed with
        ' hasusyori_kbn to dbo.hasusyori. In the example above, 10200 × tax_rates is what it
        ' receives; any other tax_kbn gives 0. Unlike seikyu_amount, a missing goods sum counts as
        ' 0 here.
        sqlstr = sqlstr & "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbNewLine
        sqlstr = sqlstr & "(CAST(isnull((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = Buy.seikyu_no ) and ( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.company_cd = buy_detail.company_cd ) and ( Buy.Denno = buy_detail.Denno ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and ( s.company_cd = t_seikyu.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_no = t_seikyu.seikyu_no ) and ( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbNewLine
        sqlstr = sqlstr & "CAST(isnull(( SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbNewLine
        sqlstr = sqlstr & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbNewLine
        sqlstr = sqlstr & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbNewLine
        sqlstr = sqlstr & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbNewLine
        sqlstr = sqlstr & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ),0) AS numeric(15, 3)) - " & vbNewLine
        sqlstr = sqlstr & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3)))*t_seikyu.tax_rates) ELSE 0 END as tax, " & vbNewLine
        sqlstr = sqlstr & "m_company.company_name " & vbNewLine
        ' m_company is cross-joined but limited to the one company row, so it only adds
        ' company_name to each record. The left join keeps records that have no Customer row,
        ' which leaves their name cell blank.
        sqlstr = sqlstr & "FROM m_company, t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbNewLine
        sqlstr = sqlstr & "WHERE m_company.company_cd = '" & ClsGloval.gs_company & "' and t_seikyu.company_cd = '" & ClsGloval.gs_company & "' " & vbNewLine
        ' Each optional clause is either empty or starts with AND, so any combination can follow
        ' the fixed company filter.
        sqlstr = sqlstr & sqlwhr1 & vbNewLine
        sqlstr = sqlstr & sqlwhr2 & vbNewLine
        sqlstr = sqlstr & sqlwhr3 & vbNewLine
        sqlstr = sqlstr & sqlwhr4 & vbNewLine
        sqlstr = sqlstr & "ORDER BY Customer.Customer_kana, t_seikyu.seikyu_no"

        '照会 
        Dim sql_cn As New OleDb.OleDbConnection
        ' When MSSSqlConnect returns False the query stops before the grid is touched.
        If MSSSqlConnect(sql_cn, True) = False Then
            Exit Sub
        End If
        ' The Finally closes and disposes the connection, restores the cursor and resumes layout
        ' on every exit. There is no Catch, so an error from Open or the reader still propagates
        ' after that cleanup.
        Try
        Using sql_com As New OleDb.OleDbCommand()
            sql_com.Connection = sql_cn
            sql_cn.Open()
            sql_com.CommandText = sqlstr
            ' Every parameter is named "?" and bound strictly in list order.
            For Each sqlparam As String In sqlparams
                sql_com.Parameters.AddWithValue("?", sqlparam)
            Next
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Setting RowCount to 0 removes the old data and total rows before reading, so an
            ' empty result leaves the grid empty with no total row.
            fps_list.RowCount = 0
            il_lastclickedrow = 0
            Cursor = Cursors.WaitCursor
            Using objReader As OleDb.OleDbDataReader = sql_com.ExecuteReader()
                Dim X As Integer = 0
                ' With no rows, no total row is added and the payment header labels keep their
                ' previous text.
                If objReader.HasRows Then
                    fp_list.SuspendLayout()

                    '現在の並び順を解除する
                    Dim i As Integer
                    ' Sort arrows are cleared because the new rows arrive in the query's own
                    ' order.
                    For i = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    ' Rows are added through the data model one at a time. X is the running row
                    ' index, and after the loop it equals the number of data rows.
                    Dim datamodel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data

                    'データのあるだけ繰り返し
                    Do While objReader.Read()
                        datamodel.AddRows(X, 1)
                        If X = 0 Then
                            ' Header row 1, columns 7 to 10, are relabelled with the code names
                            ' from the first record.
                            fps_list.ColumnHeader.Cells(1, 7).Text = BlankCheckValue(objReader("nyukin1"), TypeS.Str)
                            fps_list.ColumnHeader.Cells(1, 8).Text = BlankCheckValue(objReader("nyukin2"), TypeS.Str)
                            fps_list.ColumnHeader.Cells(1, 9).Text = BlankCheckValue(objReader("nyukin3"), TypeS.Str)
                            fps_list.ColumnHeader.Cells(1, 10).Text = BlankCheckValue(objReader("nyukin4"), TypeS.Str)
                        End If
                        ' A row whose flag is not '0', including a null flag, gets an unlocked
                        ' button in column 2 and an unlocked check box in column 0. Other rows
                        ' keep the locked defaults from InitialSetup, which is why the code
                        ' elsewhere tests for CheckBoxCellType before touching column 0.
                        If objReader("seikyu_print_flg").ToString() <> "0" Then
                            '行単位でセルタイプを設定できないため作成済み帳票の場合、１～２行目のみの請求書印刷の表示を行うボタン制御とする()
                            Dim buttoncell As New FarPoint.Win.Spread.CellType.ButtonCellType()
                            buttoncell.ShadowSize = 3
                            buttoncell.Text = "請求書"
                            fps_list.Cells(X, 2).CellType = buttoncell
                            fps_list.Cells(X, 2).Locked = False
                            Dim checkboxcell As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
                            fps_list.Cells(X, 0).CellType = checkboxcell
                            fps_list.Cells(X, 0).Locked = False
                        End If

                        ' A blank customer name leaves column 3 empty instead of writing an empty
                        ' string.
                        If BlankCheckValue(objReader("Customer_name"), TypeS.Str) <> "" Then
                            datamodel.SetValue(X, 3, BlankCheckValue(objReader("Customer_name"), TypeS.Str))
                        End If
                        ' Column 4 shows seikyu_no padded to six digits, so 42 becomes 000042;
                        ' hidden column 14 keeps the raw number for the button and staging code.
                        datamodel.SetValue(X, 4, CLng(objReader("seikyu_no")).ToString("000000"))
                        ' A null seikyu_dt turns into an empty string, which VB treats as equal to
                        ' Nothing, so the cell is left blank.
                        If objReader("seikyu_dt").ToString <> Nothing Then
                            datamodel.SetValue(X, 5, objReader("seikyu_dt"))
                        End If
                        ' Column 6 is the tax-inclusive amount, seikyu_amount + tax; hidden
                        ' columns 18 and 19 keep the two parts apart for ue_print.
                        datamodel.SetValue(X, 6, Convert.ToDecimal(BlankCheckValue(objReader("seikyu_amount"), TypeS.Num)) + Convert.ToDecimal(BlankCheckValue(objReader("tax"), TypeS.Num)))
                        datamodel.SetValue(X, 7, BlankCheckValue(objReader("nyukin_amount1"), TypeS.Num))
                        datamodel.SetValue(X, 8, BlankCheckValue(objReader("nyukin_amount2"), TypeS.Num))
                        datamodel.SetValue(X, 9, BlankCheckValue(objReader("nyukin_amount3"), TypeS.Num))
                        datamodel.SetValue(X, 10, BlankCheckValue(objReader("nyukin_amount4"), TypeS.Num))
                        datamodel.SetValue(X, 11, BlankCheckValue(objReader("nyukin_amount5"), TypeS.Num))
                        ' Column 12 holds True only for flag '1'; null or any other value gives
                        ' False.
                        If objReader("nyukin_kakutei_flg").ToString() = "1" Then
                            datamodel.SetValue(X, 12, True)
                        Else
                            datamodel.SetValue(X, 12, False)
                        End If
                        ' A null ukeukeno leaves column 13 empty; otherwise it is padded to six
                        ' digits like seikyu_no.
                        If objReader("ukeukeno").ToString <> Nothing Then
                            datamodel.SetValue(X, 13, CLng(objReader("ukeukeno")).ToString("000000"))
                        End If

                        ' Columns 14 and 15 form the key used by fp_list_ButtonClicked and
                        ' CreateSeikyu, 16 is the pre-discount amount that CreateSeikyu stages,
                        ' and 17 to 19 feed ue_print.
                        datamodel.SetValue(X, 14, objReader("seikyu_no"))
                        datamodel.SetValue(X, 15, objReader("seikyu_reg_dt"))
                        datamodel.SetValue(X, 16, BlankCheckValue(objReader("nebikimae_amount"), TypeS.Num))
                        datamodel.SetValue(X, 17, objReader("company_name"))
                        datamodel.SetValue(X, 18, BlankCheckValue(objReader("tax"), TypeS.Num))
                        datamodel.SetValue(X, 19, BlankCheckValue(objReader("seikyu_amount"), TypeS.Num))
                        X = X + 1
                    Loop

                    Dim celltext As New FarPoint.Win.Spread.CellType.TextCellType()
                    ' The total row goes at index X, straight after the last data row, and its
                    ' label spans columns 0 to 5.
                    fps_list.AddRows(X, 1)
                    fps_list.Cells(X, 0).CellType = celltext
                    fps_list.Cells(X, 0).ColumnSpan = 6
                    fps_list.Cells(X, 0).Value = "合計"
                    fps_list.Cells(X, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    fps_list.Cells(X, 0).Locked = True

                    fps_list.Rows(X).BackColor = System.Drawing.Color.SkyBlue

                    ' Formula references are 1-based, so with X = 3 data rows at indexes 0 to 2
                    ' the formula is sum(G1:G3), covering exactly those rows. Letters G to L are
                    ' column indexes 6 to 11.
                    fps_list.SetFormula(X, 6, "sum(" & "G1:G" & X.ToString & ")")
                    fps_list.SetFormula(X, 7, "sum(" & "H1:H" & X.ToString & ")")
                    fps_list.SetFormula(X, 8, "sum(" & "I1:I" & X.ToString & ")")
                    fps_list.SetFormula(X, 9, "sum(" & "J1:J" & X.ToString & ")")
                    fps_list.SetFormula(X, 10, "sum(" & "K1:K" & X.ToString & ")")
                    fps_list.SetFormula(X, 11, "sum(" & "L1:L" & X.ToString & ")")
                    ' Columns 12 and 13 of the total row become one plain text cell with no value.
                    fps_list.Cells(X, 12).CellType = celltext
                    fps_list.Cells(X, 12).ColumnSpan = 2
                    ' Freezing one trailing row keeps the total in view while the data rows
                    ' scroll.
                    fps_list.FrozenTrailingRowCount = 1
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                End If

            End Using
        End Using
        Finally
        If sql_cn.State = System.Data.ConnectionState.Open Then
            sql_cn.Close()
        End If
        sql_cn.Dispose()
        Cursor = Cursors.Default
        ' Layout is resumed here as well, so it is restored even when the loop threw after
        ' SuspendLayout.
        fp_list.ResumeLayout(True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a plain copy of the grid for the SeikyuItiran report and shows it in Frm_Preview. It
    ''' reads only grid cells, so the report follows the last query and any sort applied since.
    ''' </summary>
    Private Sub ue_print()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dtItiran As New DsSeikyu.SeikyuItiranDataTable
        Dim Frmprev As Frm_Preview

        '列定義をコピー
        For Each col As DataColumn In dtItiran.Columns
            ' Only column names and types are taken from SeikyuItiranDataTable; the rows go into a
            ' plain DataTable inside a fresh DataSet.
            dt.Columns.Add(col.ColumnName, col.DataType)
        Next
        ds.Tables.Add(dt)

        '合計行を除いて一覧の内容を設定
        Dim iRow As Long
        ' The loop stops at RowCount - 2 so the total row is not printed; on an empty grid it does
        ' not run and the preview gets an empty table.
        For iRow = 0 To fps_list.RowCount - 2
            Dim dr As DataRow = dt.NewRow()
            ' If assigning the date cell fails, the error is ignored and the field stays unset, so
            ' one bad cell does not stop the report.
            Try
                dr("seikyu_dt") = fps_list.Cells(iRow, 5).Value
            Catch ex As Exception
            End Try
            dr("Customer_name") = fps_list.Cells(iRow, 3).Value
            dr("nyukin_amount1") = fps_list.Cells(iRow, 7).Value
            dr("nyukin_amount2") = fps_list.Cells(iRow, 8).Value
            dr("nyukin_amount3") = fps_list.Cells(iRow, 9).Value
            dr("nyukin_amount4") = fps_list.Cells(iRow, 10).Value
            dr("nyukin_amount5") = fps_list.Cells(iRow, 11).Value
            ' The boolean in column 12 is turned back into the '1'/'0' flag form.
            If fps_list.Cells(iRow, 12).Value = True Then
                dr("nyukin_kakutei_flg") = "1"
            Else
                dr("nyukin_kakutei_flg") = "0"
            End If
            Try
                dr("seikyu_no") = fps_list.Cells(iRow, 14).Value
            Catch ex As Exception
            End Try
            ' The code names come from the header labels set by ue_query and are repeated on every
            ' row.
            dr("nyukin1") = fps_list.ColumnHeader.Cells(1, 7).Text
            dr("nyukin2") = fps_list.ColumnHeader.Cells(1, 8).Text
            dr("nyukin3") = fps_list.ColumnHeader.Cells(1, 9).Text
            dr("nyukin4") = fps_list.ColumnHeader.Cells(1, 10).Text
            ' seikyu_amount takes the tax-inclusive column 6, tax comes from hidden 18, and
            ' seikyu_outtax takes the pre-tax amount from hidden 19.
            dr("seikyu_amount") = fps_list.Cells(iRow, 6).Value
            dr("company_name") = fps_list.Cells(iRow, 17).Value
            dr("ukeukeno") = fps_list.Cells(iRow, 13).Value
            dr("tax") = fps_list.Cells(iRow, 18).Value
            dr("seikyu_outtax") = fps_list.Cells(iRow, 19).Value
            dt.Rows.Add(dr)
        Next

        Frmprev = New Frm_Preview
        Frmprev.w_title = "請求一覧表"
        Frmprev.list_name = "SeikyuItiran"
        Frmprev.ds = ds
        ' The preview is shown modally and disposed as soon as it closes.
        Frmprev.ShowDialog()
        Frmprev.Dispose()
    End Sub

#End Region

#Region "クリックイベント"

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        'フォームクローズ
        Me.Close()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        '印刷
        ue_print()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        '照会
        Call ue_query()
    End Sub

#End Region

#Region "関数"
    ''' <summary>
    ''' Maps Enter to no action while the focus is inside the grid, so Enter does not move the
    ''' active cell there; called once from InitialSetup.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim inputMap As New FarPoint.Win.Spread.InputMap
        inputMap = Me.fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

#End Region

    ''' <summary>
    ''' Replaces the grid's automatic sort with a two-state toggle on the clicked column. An
    ''' unsorted or descending column becomes ascending, and an ascending one becomes descending.
    ''' The clicked column is the only sort key, and every other column loses its arrow.
    ''' </summary>
    Private Sub fp_list_AutoSortingColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn
        'オートソートをキャンセルし、クリックした１行目の値で昇順・降順・元に戻すを行うようとする
        e.Cancel = True

        'クリックされた列の並び順を取得
        Dim sortIndicatorNow As FarPoint.Win.Spread.Model.SortIndicator = _
            fps_list.Columns(e.Column).SortIndicator

        '現在の並び順を解除する
        Dim i As Integer
        For i = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Next

        ' The sort below starts at row 0 and covers RowCount - 1 rows, which leaves the trailing
        ' total row in place; only the first SortInfo entry is filled.
        Dim sortInfos(1) As FarPoint.Win.Spread.SortInfo

        '次の並び順を求める
        If sortIndicatorNow = FarPoint.Win.Spread.Model.SortIndicator.None Or sortIndicatorNow = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
            'その列を昇順にソート
            fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
            '１番目のソートキーの設定
            sortInfos(0) = New FarPoint.Win.Spread.SortInfo(e.Column, True)
        Else
            'その列を降順にソート
            fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
            '１番目のソートキーの設定
            sortInfos(0) = New FarPoint.Win.Spread.SortInfo(e.Column, False)
        End If

        '実際に並び替える
        fps_list.SortRows(0, fps_list.RowCount - 1, sortInfos)

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked column. Column 0 is the check box, column 1 opens the detail
    ''' preview, and column 2 stages this record alone and opens Frm_seikyu_meisai.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' The clicked record's raw seikyu_no and seikyu_reg_dt come from hidden columns 14 and 15;
        ' they are read for every click, whatever the column.
        Dim idecimal As Long = fps_list.Cells(e.Row, 14).Value
        Dim regdt As Date = fps_list.Cells(e.Row, 15).Value

        Select Case e.Column
            Case 0
                ' Shift-click checks every check-box row from the anchor to the clicked row
                ' inclusive, in either direction, skipping rows without a check box. Example: with
                ' anchor 2, a Shift-click on row 5 checks rows 2, 3, 4 and 5.
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    If (il_lastclickedrow > e.Row) Then
                        For r As Long = il_lastclickedrow To e.Row Step -1
                            If fps_list.GetCellType(r, 0).ToString() = "CheckBoxCellType" Then
                                fps_list.Cells(r, 0).Value = True
                            End If
                        Next
                    Else
                        For r As Long = il_lastclickedrow To e.Row Step 1
                            If fps_list.GetCellType(r, 0).ToString() = "CheckBoxCellType" Then
                                fps_list.Cells(r, 0).Value = True
                            End If
                        Next
                    End If
                End If
                ' The anchor moves only when the clicked row ends up checked, so unchecking a row
                ' keeps the previous anchor.
                If CBool(fps_list.Cells(e.Row, 0).Value) = True Then
                    il_lastclickedrow = e.Row
                End If
            Case 1
                ' Shows the SeikyuMeisaiItiran report for this record's key.
                Dim Frmprev As New Frm_Preview
                Frmprev.w_title = "請求明細一覧表"
                Frmprev.list_name = "SeikyuMeisaiItiran"
                Frmprev.il_seikyuno = idecimal
                Frmprev.idt_regdt = regdt
                Frmprev.ShowDialog()
                Frmprev.Dispose()
            Case 2
                'チェック全解除
                Dim iRow As Integer
                ' Every check box is cleared and only the clicked row is checked, so that
                ' CreateSeikyu, which stages all checked rows, stages this record alone.
                For iRow = 0 To fps_list.RowCount - 2
                    If fps_list.GetCellType(iRow, 0).ToString() = "CheckBoxCellType" Then
                        fps_list.Cells(iRow, 0).Value = False
                    End If
                Next
                'クリックした行をチェック
                fps_list.Cells(e.Row, 0).Value = True
                ' Nothing opens when staging fails or temp_seikyu already holds rows.
                If CreateSeikyu() = False Then
                    Exit Sub
                End If
                Dim frmSmf As New Frm_seikyu_meisai
                frmSmf.w_title = "請求書印刷"
                frmSmf.ParentFrm = EnumParentFrm.SeikyuSyokai
                ' DtKbn passes on the date basis: rb_seikyudt gives Seikyu, and any other choice,
                ' rb_nyukin included, gives Uketuke.
                If rb_seikyudt.Checked = True Then
                    frmSmf.DtKbn = EnumDtKbn.Seikyu
                Else
                    frmSmf.DtKbn = EnumDtKbn.Uketuke
                End If
                frmSmf.idt_s = idt_s
                frmSmf.idt_e = idt_e
                ' Unlike the bulk path, this call also passes the single record's key.
                frmSmf.il_seikyuno = idecimal
                frmSmf.idt_regdt = regdt
                frmSmf.ShowDialog()
                frmSmf.Dispose()
                ' The grid is reloaded after the form closes, which clears all check boxes and
                ' resets the Shift-click anchor.
                Call ue_query()
        End Select
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a click on a data or total row just makes that row active.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        'ヘッダー行もしくは合計行はここで抜ける
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Enter moves from a search-mode button to txt_con, from txt_con to txt_no, and from txt_no to
    ''' the search button.
    ''' </summary>
    Private Sub rb_kana_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_kana.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_name_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_tel_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_tel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub txt_con_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_no.Select()
        End If
    End Sub

    Private Sub txt_no_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_no.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        ' Only the button being checked reacts, so the pair of events raised by one switch calls
        ' RbDtChanged once.
        If DirectCast(sender, RadioButton).Checked Then
            Call RbDtChanged()
        End If
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            Call RbDtChanged()
        End If
    End Sub

    ''' <summary>
    ''' Enables only the inputs of the chosen date mode. ue_query checks rb_dt1 itself, so text left
    ''' in the disabled boxes is ignored.
    ''' </summary>
    Private Sub RbDtChanged()
        If rb_dt1.Checked = True Then
            mtb_y.Enabled = True
            mtb_ms.Enabled = True
            mtb_me.Enabled = True
            txt_dts.Enabled = False
            txt_dte.Enabled = False
        Else
            mtb_y.Enabled = False
            mtb_ms.Enabled = False
            mtb_me.Enabled = False
            txt_dts.Enabled = True
            txt_dte.Enabled = True
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        ' Only the newly checked button updates SearchKbn, and then the text box is reset for that
        ' mode.
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Kana
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Name
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Tel
            Call RbCheckedChanged()
        End If
    End Sub

    ''' <summary>
    ''' Each change of search mode clears the search text and gives txt_con an IME mode for that
    ''' mode: KatakanaHalf for Kana, Hiragana for Name and Disable for Tel.
    ''' </summary>
    Private Sub RbCheckedChanged()
        txt_con.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Disable
                txt_con.Select()
        End Select

    End Sub

    Private Sub rb_print_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_print_all.CheckedChanged
        ' The print-flag buttons only update PrintKbn; the new filter takes effect at the next
        ' search.
        If DirectCast(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.All
        End If
    End Sub

    Private Sub rb_print_tyumon_CheckedChanged(sender As Object, e As EventArgs) Handles rb_print_tyumon.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.TyumonUketuke
        End If
    End Sub

    Private Sub rb_print_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_print_seikyu.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.Seikyusyo
        End If
    End Sub

    Private Sub rb_print_sonota_CheckedChanged(sender As Object, e As EventArgs) Handles rb_print_sonota.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.Sonota
        End If
    End Sub

    ''' <summary>
    ''' Enter moves the focus to the next tab stop, wrapping at the end, and selects the whole text
    ''' of the control reached. Types are matched by exact name, so only controls whose type is
    ''' named ExTextBox or MaskedTextBox get their text selected. The ExTextBox branch casts to
    ''' TextBox.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim concTypeName As String = Me.ActiveControl.[GetType]().Name
            Select Case concTypeName
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Wires Enter navigation, fills the date inputs and radio choices from ClsGloval and the ini
    ''' file, and prepares the grid columns; it runs once from Load before the first query.
    ''' </summary>
    Private Sub InitialSetup()
        Dim cont_ As Object
        Dim cont_Type_ As String
        ' Only direct children of Panel5, gb_hiduke and gb_seikyu are scanned, so controls nested
        ' deeper get no Enter handler. Radio buttons get the handler in all three; text boxes get
        ' it only in gb_hiduke.
        For Each cont_ In Me.Panel5.Controls
            cont_Type_ = cont_.GetType().Name
            Select Case cont_Type_
                Case "RadioButton"
                    AddHandler DirectCast(cont_, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
            End Select
        Next cont_

        For Each cont_ In Me.gb_hiduke.Controls
            cont_Type_ = cont_.GetType().Name
            Select Case cont_Type_
                Case "RadioButton"
                    AddHandler DirectCast(cont_, RadioButton).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler DirectCast(cont_, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler DirectCast(cont_, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case Else
            End Select
        Next cont_

        For Each cont_ In Me.gb_seikyu.Controls
            cont_Type_ = cont_.GetType().Name
            Select Case cont_Type_
                Case "RadioButton"
                    AddHandler DirectCast(cont_, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
            End Select
        Next cont_

        ' An unset gdt_season (Date.MinValue) falls back to fixed defaults; otherwise the
        ' month-mode start and the free start date both come from it. The month-mode end is the
        ' current month in either case, which ue_query moves into the next year when it comes
        ' before the start month.
        If ClsGloval.gdt_season = Date.MinValue Then
            mtb_y.Text = "2005"
            mtb_ms.Text = "04"
            mtb_me.Text = System.DateTime.Today.Month.ToString("00")
            txt_dts.Text = "2005/04/01"
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = System.DateTime.Today.Month.ToString("00")
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")
        End If
        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd")

        Dim searchflg As String = ""
        ' searchflg in section TYUMONSYO maps 1 to Kana, 2 to Name and 3 to Tel; empty, missing or
        ' any other value gives Kana. Setting Checked raises the matching CheckedChanged handler
        ' when the state actually changes, which clears txt_con and sets its IME mode.
        GetIniFile("TYUMONSYO", "searchflg", searchflg)
        If searchflg = "" Or searchflg = Nothing Then
            searchflg = "0"
        End If
        Select Case searchflg
            Case "1"
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
            Case "2"
                SearchKbn = EnumCustSearch.Name
                rb_name.Checked = True
            Case "3"
                SearchKbn = EnumCustSearch.Tel
                rb_tel.Checked = True
            Case Else
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
        End Select

        ' gs_seidt_kbn '1' starts on the rb_ukedt basis and any other value on rb_seikyudt;
        ' rb_nyukin is not preselected here.
        If ClsGloval.gs_seidt_kbn = "1" Then
            rb_ukedt.Checked = True
        Else
            rb_seikyudt.Checked = True
        End If

        ' The grid shows selections in the colours returned by GetSelectionColor.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff()

        ' Columns 0 and 2 to 13 start locked, and ue_query unlocks cells in columns 0 and 2 only
        ' on rows that get a check box and button. Columns 14 to 19 are hidden and carry the key,
        ' amounts, company name and tax for the button, staging and print code.
        For X As Integer = 2 To 13
            fps_list.Columns(X).Locked = True
        Next
        fps_list.Columns(0).Locked = True
        fps_list.Columns(14).Visible = False
        fps_list.Columns(15).Visible = False
        fps_list.Columns(16).Visible = False
        fps_list.Columns(17).Visible = False
        fps_list.Columns(18).Visible = False
        fps_list.Columns(19).Visible = False
    End Sub

    ''' <summary>
    ''' Opens a modeless calendar 20 pixels below the top-left of txt_dts, and a picked day is
    ''' written back through setdate_s. Text that is not a date leaves the calendar at its own
    ''' initial month. Each click opens a new calendar form.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim frmc As New Frm_Calendar

        If txt_dts.Text = "" Then
            '日付の文字列が空っぽの場合、カレンダーは初期表示日の当日の月が表示される
        Else
            Try
                '入力されている時は、その月のカレンダーが表示される
                frmc.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception

            End Try
        End If

        frmc.Location() = txt_dts.PointToScreen(New Point(0, 20))
        AddHandler frmc.Click_day, AddressOf setdate_s
        frmc.Show()
    End Sub

    Private Sub setdate_s(dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as the start-date calendar, but it positions under txt_dte and writes back through
    ''' setdate_e.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim frmc As New Frm_Calendar

        If txt_dte.Text = "" Then
            '日付の文字列が空っぽの場合、カレンダーは初期表示日の当日の月が表示される
        Else
            Try
                '入力されている時は、その月のカレンダーが表示される
                frmc.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception

            End Try
        End If

        frmc.Location() = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler frmc.Click_day, AddressOf setdate_e
        frmc.Show()
    End Sub

    Private Sub setdate_e(dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_ikkatu_print_Click(sender As Object, e As EventArgs) Handles cb_ikkatu_print.Click
        ue_ikkatu_print()
    End Sub

    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        ' Checks every row that has a check box, skipping rows without one and the total row;
        ' layout is suspended so the grid repaints once.
        fp_list.SuspendLayout()
        '一括印刷のチェックボックスをすべてON
        Dim iRow As Integer
        For iRow = 0 To fps_list.RowCount - 2
            If fps_list.GetCellType(iRow, 0).ToString() = "CheckBoxCellType" Then
                fps_list.Cells(iRow, 0).Value = True
            End If
        Next
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        ' Clears every check box the same way, leaving the Shift-click anchor unchanged.
        fp_list.SuspendLayout()
        '一括印刷のチェックボックスをすべてOFF
        Dim iRow As Integer
        For iRow = 0 To fps_list.RowCount - 2
            If fps_list.GetCellType(iRow, 0).ToString() = "CheckBoxCellType" Then
                fps_list.Cells(iRow, 0).Value = False
            End If
        Next
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Bulk path: it needs at least one checked row, stages all checked rows through CreateSeikyu,
    ''' and opens Frm_seikyu_meisai without passing a single record key.
    ''' </summary>
    Private Sub ue_ikkatu_print()
        If fps_list.RowCount <= 0 Then
            Return
        End If
        Dim iCount As Integer = 0
        '対象が１件以上いない場合、請求書印刷へ遷移しない
        Dim iRow As Integer
        For iRow = 0 To fps_list.RowCount - 2
            If fps_list.GetCellType(iRow, 0).ToString() = "CheckBoxCellType" Then
                If CBool(fps_list.Cells(iRow, 0).Value) = True Then
                    iCount = iCount + 1
                End If
            End If
        Next
        ' With nothing checked it returns without a message.
        If iCount = 0 Then
            Return
        End If

        If CreateSeikyu() = False Then
            Exit Sub
        End If
        Dim frmSmf As New Frm_seikyu_meisai
        frmSmf.w_title = "請求書印刷"
        frmSmf.ParentFrm = EnumParentFrm.SeikyuSyokaiIkkau
        If rb_seikyudt.Checked = True Then
            frmSmf.DtKbn = EnumDtKbn.Seikyu
        Else
            frmSmf.DtKbn = EnumDtKbn.Uketuke
        End If
        frmSmf.idt_s = idt_s
        frmSmf.idt_e = idt_e
        frmSmf.ShowDialog()
        frmSmf.Dispose()
        ' Reloads the grid after the form closes, which clears the check boxes.
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Copies the t_seikyu record of every checked row into temp_seikyu in one transaction and
    ''' returns True on success. It refuses while temp_seikyu holds any row. The rows it inserts are
    ''' not removed here, so a successful run makes the next call refuse until temp_seikyu is
    ''' emptied.
    ''' </summary>
    Private Function CreateSeikyu() As Boolean
        Dim w_sqlstr As String = ""          '照会文
        Dim fds_syuukei As New DataSet
        Dim w_kensuu As Integer = 0

        w_sqlstr = "SELECT Count(*) as kensu FRom temp_seikyu"
        ' A failed count query returns False before anything is shown.
        If MySqlSelect(w_sqlstr, fds_syuukei, True) = False Then
            Return False
        End If

        If fds_syuukei.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In fds_syuukei.Tables(0).Rows
                ' A null count leaves w_kensuu at 0.
                If dtrow("kensu").ToString <> Nothing Then
                    w_kensuu = dtrow("kensu")
                End If
            Next
        End If

        If w_kensuu > 0 Then
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" + vbNewLine + "請求書印刷処理を終了してから実行してください。" + vbNewLine + "別な端末で実行をしておらず、請求書印刷ができない場合は、" + vbNewLine + "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" + vbNewLine + "再度、請求書印刷を行ってください。")
            Return False
        End If

        Dim frmb As New progressform
        ' The bar runs over row indexes 0 to RowCount - 2, one step per data row whether checked
        ' or not.
        frmb.Pgbar.Maximum = fps_list.RowCount - 2
        frmb.Pgbar.Minimum = 0
        frmb.Is_syori = "データを作成中..."
        frmb.Show()
        frmb.Refresh()
        ' DoEvents lets the progress form paint before the connection work starts.
        Application.DoEvents()

        Dim sql_cn As New OleDb.OleDbConnection
        If MSSSqlConnect(sql_cn, True) = False Then
            frmb.Close()
            frmb.Dispose()
            Return False
        End If

        Try
            ' A failed Open shows a message, closes the progress form and returns False.
            sql_cn.Open()
        Catch ex As Exception
            If sql_cn.State = System.Data.ConnectionState.Open Then
                sql_cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            frmb.Close()
            frmb.Dispose()
            Return False
        End Try

        ' Every insert shares this transaction, so either every checked row is staged or none is.
        Dim sql_trn As System.Data.OleDb.OleDbTransaction = sql_cn.BeginTransaction
        Try
            Dim iRow As Integer
            Dim il_Seikyuno As Long, idt_seikyureg As Date, ide_Seikyuamount As Decimal

            For iRow = 0 To fps_list.RowCount - 2
                If fps_list.GetCellType(iRow, 0).ToString() = "CheckBoxCellType" Then
                    If CBool(fps_list.Cells(iRow, 0).Value) = True Then
                        ' The key comes from hidden columns 14 and 15, and the staged
                        ' seikyu_amount from hidden column 16, the pre-discount total.
                        il_Seikyuno = fps_list.Cells(iRow, 14).Value
                        idt_seikyureg = fps_list.Cells(iRow, 15).Value
                        ide_Seikyuamount = fps_list.Cells(iRow, 16).Value

                        ' INSERT … SELECT copies the listed columns from the matching t_seikyu
                        ' row, putting the grid amount in place of seikyu_amount; if no t_seikyu
                        ' row matches the key, the statement inserts nothing.
                        w_sqlstr = "INSERT INTO temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbNewLine
                        w_sqlstr = w_sqlstr & "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbNewLine
                        w_sqlstr = w_sqlstr & "SELECT company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, nebiki_amount, " & vbNewLine
                        w_sqlstr = w_sqlstr & "biko1, biko2, biko3, " & ide_Seikyuamount.ToString & ", tax_rates, tax_kbn, hasusyori_kbn, biko4 " & vbNewLine
                        w_sqlstr = w_sqlstr & "From t_seikyu Where company_cd = '" & ClsGloval.gs_company & "' " & vbNewLine
                        ' seikyu_reg_dt is written with milliseconds so the literal matches the
                        ' stored value exactly, not only to the second.
                        w_sqlstr = w_sqlstr & "and seikyu_no = " & il_Seikyuno.ToString & " and seikyu_reg_dt = '" & idt_seikyureg.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"
                        ' The first failed insert rolls back the whole transaction, so temp_seikyu
                        ' gains none of this run's rows; the Finally still closes the connection.
                        If MySqlInsertTransaction(w_sqlstr, sql_cn, sql_trn, True) = False Then
                            sql_trn.Rollback()
                            If sql_cn.State = System.Data.ConnectionState.Open Then
                                sql_cn.Close()
                            End If
                            frmb.Close()
                            frmb.Dispose()
                            Return False
                        End If

                    End If
                End If
                ' The bar advances on every row, but the window repaints only on rows 0, 20, 40
                ' and so on, which keeps the loop fast while the form stays responsive.
                frmb.Pgbar.Value = iRow
                If iRow Mod 20 = 0 Then
                    frmb.Refresh()
                    Application.DoEvents()

                End If
            Next
            ' Committed only after every checked row has been inserted.
            sql_trn.Commit()

        Catch ex As Exception
            ' Any exception rolls back, shows its message and returns False; the Finally closes
            ' the connection.
            sql_trn.Rollback()
            MessageBox.Show(ex.Message)
            frmb.Close()
            frmb.Dispose()
            Return False
        Finally
            If sql_cn.State = System.Data.ConnectionState.Open Then
                sql_cn.Close()
            End If

        End Try

        ' Reached only on success: the connection is disposed and the progress form closed before
        ' returning True.
        sql_cn.Dispose()

        frmb.Close()
        frmb.Dispose()

        Return True
    End Function
End Class
