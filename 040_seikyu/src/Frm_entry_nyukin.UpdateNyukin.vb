' Fills the nyukin columns of t_seikyu from the form, stages selected fps_list rows in temp_seikyu
' for a print preview, and imports nyukin data from a CSV file. ue_update_nyukin takes one row of
' fps_list2 and resolves it to a seikyu_no, either directly or through print_status when rb_toino
' is checked. It then recomputes the billed total in SQL and, if no date, amount or confirmed flag
' is stored yet, writes the date from dtp_nyukin and the code chosen in cbo_nyukin. The print
' buttons tick or untick column 0 of fps_list, and cb_print_ryosyu copies the ticked rows into
' temp_seikyu inside one transaction before opening the preview. The CSV import splits the file
' with regular expressions and issues one UPDATE per record without a transaction.
Imports cmn
Imports cmn.cmnModule
Imports System.Net.Mail
Imports GrapeCity.Win.MultiRow
Imports System.Data.OleDb
Imports Mod_variable.ClsGloval
Imports cmn.Frm_Calendar
Imports season
Imports print
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.Text.RegularExpressions
Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the row is finished with (updated, or nothing matched) and False when an
    ''' input is missing, a lookup or update fails, or a payment is already recorded; after the
    ''' first two checks each outcome is written to column 1 of row r with a system sound.
    ''' </summary>
    Private Function ue_update_nyukin(ByVal r As Integer) As Boolean

        Dim lc_syohinName As String = ""
        Dim ldt_shiwake_dt As Date
        Dim ls_sql As String

        Dim liSeikyu_no As Long

        Dim lds_seikyu_data As DataSet
        Dim ldt_seikyu_reg_dt As DateTime
        Dim ldt_nyukin_dt As DateTime
        Dim ls_nyukin_cd As String
        Dim ls_seikyu_nyukin_cd As String
        Dim ls_nyukinflg As String
        Dim ls_customer_name As String
        Dim ldc_seikyuamount As Decimal
        Dim ldc_nyukinamount As Decimal

        ' Column 0 of row r holds either the seikyu_no itself or, when rb_toino is checked, the
        ' part of den_toiawase that follows the digits typed in txt_toi.
        lc_syohinName = fps_list2.Cells(r, 0).Value.ToString
        If lc_syohinName = Nothing Then
            lc_syohinName = ""
        End If

        Try
            ' The date comes from the box's text, so anything Convert.ToDateTime cannot parse,
            ' including an empty box, stops the row before any query runs.
            ldt_shiwake_dt = Convert.ToDateTime(dtp_nyukin.Text)
        Catch ex As Exception
            MessageBox.Show("入金日が指定されていないか、日付の形式が違っています。")
            Return False
        End Try

        Try
            ' Looks up the code for the selected entry by its index; any exception from the lookup
            ' is reported as no method chosen.
            ls_nyukin_cd = ListNyukinCd2(cbo_nyukin.SelectedIndex)

        Catch ex As Exception
            MessageBox.Show("入金方法が指定されていません。")
            Return False
        End Try

        '問い合わせ番号が選択されていれば、請求№を取得する
        ls_sql = ""
        If rb_toino.Checked = True Then
            If txt_toi.Text = "" Then
                MessageBox.Show("問い合せ番号の上8桁を入力して下さい。")
                Return False
            End If

            ' den_toiawase is matched against txt_toi followed by the column 0 text, for example
            ' '12345678' and '90' give '1234567890'; single quotes are doubled so the values stay
            ' inside the SQL literal.
            ls_sql = "select seikyu_No from  buy inner join print_status on" & vbCrLf
            ls_sql = ls_sql & "buy.company_cd = Print_status.company_cd and" & vbCrLf
            ls_sql = ls_sql & "buy.denno = print_status.denno and" & vbCrLf
            ls_sql = ls_sql & "buy.den_toroku_dt = Print_status.den_toroku_dt" & vbCrLf
            ls_sql = ls_sql & "where Print_status.company_cd = '" & gs_company & "' and" & vbCrLf
            ls_sql = ls_sql & "print_status.den_toiawase = '" & txt_toi.Text.Replace("'", "''") & lc_syohinName.Replace("'", "''") & "'"
            Dim ds As New DataSet
            If Not MySqlSelect(ls_sql, ds, True) Then
                fps_list2.Cells(r, 1).Value = "請求№の確認に失敗しました"
                System.Media.SystemSounds.Exclamation.Play()
                Return False
            End If
            ' No match is not treated as an error: the row is labeled and True is returned.
            If ds.Tables(0).Rows.Count <= 0 Then
                fps_list2.Cells(r, 1).Value = "該当データ無し"
                System.Media.SystemSounds.Question.Play()
                Return True
            End If

            ' Each match overwrites lc_syohinName with its seikyu_no, so with several matches the
            ' last one wins; a NULL seikyu_no fails the conversion and stops this row.
            For Each dsrow As DataRow In ds.Tables(0).Rows
                Try
                    lc_syohinName = Convert.ToInt64(dsrow("seikyu_no"))
                Catch ex As Exception
                    fps_list2.Cells(r, 1).Value = "請求書№が取得されていません。請求書を印刷するか、注文受付修正で請求書印刷しないにしてください。"
                    System.Media.SystemSounds.Exclamation.Play()
                    Return False
                End Try
            Next
            ds.Dispose()
        End If

        ls_seikyu_nyukin_cd = ""
        ls_nyukinflg = "0"
        ls_customer_name = ""

        Dim ll_seikyu_no As Long
        ' From here lc_syohinName holds a seikyu_no on either path; text that is not a whole
        ' number, such as an empty cell, stops the row before the main query.
        If Not Long.TryParse(lc_syohinName, ll_seikyu_no) Then
            fps_list2.Cells(r, 1).Value = "請求№の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If

        ' seikyu_amount is the detail total (Syohin_amount1 to 3 plus Soryo, NULLs as 0) over the
        ' Buy rows linked by company_cd, seikyu_no and seikyu_reg_dt, minus nebiki_amount, plus,
        ' only when tax_kbn is '0', dbo.hasusyori applied with hasusyori_kbn to (goods + Soryo -
        ' nebiki) * tax_rates. For goods 1000, Soryo 500, nebiki 100 and tax_rates 0.1 this is
        ' 1400 plus hasusyori of 140; any other tax_kbn adds 0.
        ls_sql = "SELECT Top 1 t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, t_seikyu.nyukin_cd, " & vbCrLf
        ls_sql = ls_sql & "t_seikyu.nyukin_dt, t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, " & vbCrLf
        ls_sql = ls_sql & "ISNULL( ( SELECT sum(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0) + isnull(buy_detail.Soryo,0)) " & vbCrLf
        ls_sql = ls_sql & "FROM Buy, buy_detail " & vbCrLf
        ls_sql = ls_sql & "WHERE Buy.company_cd = buy_detail.company_cd and " & vbCrLf
        ls_sql = ls_sql & "Buy.Denno = buy_detail.Denno and " & vbCrLf
        ls_sql = ls_sql & "Buy.den_toroku_dt = buy_detail.den_toroku_dt and " & vbCrLf
        ls_sql = ls_sql & "Buy.company_cd = t_seikyu.company_cd and " & vbCrLf
        ls_sql = ls_sql & "Buy.seikyu_no = t_seikyu.seikyu_no and " & vbCrLf
        ls_sql = ls_sql & "Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ), 0 ) - " & vbCrLf
        ls_sql = ls_sql & "ISNULL(t_seikyu.nebiki_amount, 0) + " & vbCrLf
        ls_sql = ls_sql & "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        ls_sql = ls_sql & "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ls_sql = ls_sql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ls_sql = ls_sql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ls_sql = ls_sql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        ls_sql = ls_sql & "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ls_sql = ls_sql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ls_sql = ls_sql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ls_sql = ls_sql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        ls_sql = ls_sql & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as seikyu_amount , customer.customer_name" & vbCrLf
        ' The LEFT JOIN keeps a t_seikyu row that has no Buy rows, and Top 1 with ORDER BY
        ' Buy.den_toroku_dt DESC keeps the row joined to the newest Buy; customer is also
        ' left-joined, so a missing customer does not drop the row.
        ls_sql = ls_sql & "FROM t_seikyu LEFT OUTER JOIN Buy ON t_seikyu.company_cd = Buy.company_cd and " & vbCrLf
        ls_sql = ls_sql & "t_seikyu.seikyu_no = Buy.seikyu_no and t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt " & vbCrLf
        ls_sql = ls_sql & "left outer join customer on t_seikyu.company_cd = customer.company_cd and " & vbCrLf
        ls_sql = ls_sql & "t_seikyu.seikyu_cd = customer.customer_id " & vbCrLf
        ls_sql = ls_sql & "WHERE t_seikyu.company_cd = '" & gs_company & "' and " & vbCrLf
        ls_sql = ls_sql & "t_seikyu.seikyu_no = " & ll_seikyu_no.ToString & " " & vbCrLf
        ls_sql = ls_sql & "ORDER BY Buy.den_toroku_dt DESC"

        lds_seikyu_data = New DataSet
        If Not MySqlSelect(ls_sql, lds_seikyu_data, True) Then
            fps_list2.Cells(r, 1).Value = "請求№の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If
        If lds_seikyu_data.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells(r, 1).Value = "該当データ無し"
            System.Media.SystemSounds.Question.Play()
            Return True
        End If

        ' At most one row comes back, so the loop copies that row's values; ls_nyukinflg keeps its
        ' initial "0" when nyukin_kakutei_flg is NULL.
        For Each dsrow As DataRow In lds_seikyu_data.Tables(0).Rows
            liSeikyu_no = Convert.ToInt64(dsrow("seikyu_no"))
            ldt_seikyu_reg_dt = Convert.ToDateTime(dsrow("seikyu_reg_dt"))
            ls_seikyu_nyukin_cd = BlankCheckValue(dsrow("nyukin_cd"), TypeS.Str)
            ls_customer_name = BlankCheckValue(dsrow("customer_name"), TypeS.Str)
            ' A NULL nyukin_dt gives an empty string, which VB compares as equal to Nothing, so
            ' the date is left as Nothing, that is Date.MinValue.
            If dsrow("nyukin_dt").ToString = Nothing Then
                ldt_nyukin_dt = Nothing
            Else
                ldt_nyukin_dt = Convert.ToDateTime(dsrow("nyukin_dt"))
            End If
            ldc_seikyuamount = Convert.ToDecimal(BlankCheckValue(dsrow("seikyu_amount"), TypeS.Num))
            ldc_nyukinamount = Convert.ToDecimal(BlankCheckValue(dsrow("nyukin_amount"), TypeS.Num))
            If dsrow("nyukin_kakutei_flg").ToString <> Nothing Then
                ls_nyukinflg = dsrow("nyukin_kakutei_flg").ToString
            End If
        Next

        ' A row already flagged "1" is refused, and the customer name is shown in the result cell.
        If ls_nyukinflg = "1" Then
            fps_list2.Cells(r, 1).Value = "入金確定済み    請求先名:" & ls_customer_name
            System.Media.SystemSounds.Question.Play()
            Return False
        End If
        ' For Date and Decimal, comparing with Nothing means comparing with Date.MinValue and 0,
        ' so any stored date or any nonzero stored amount blocks the update; an amount of 0 with
        ' no date does not.
        If ldt_nyukin_dt <> Nothing OrElse ldc_nyukinamount <> Nothing Then
            fps_list2.Cells(r, 1).Value = "入金入力がされています    請求先名:" & ls_customer_name
            System.Media.SystemSounds.Question.Play()
            Return False
        End If

        ' Writes the date from dtp_nyukin, the chosen code, flag '1' and the computed
        ' seikyu_amount as nyukin_amount, stamping koshin_dt with the local time.
        ls_sql = "UPDATE t_seikyu SET nyukin_dt = '" & ldt_shiwake_dt.ToString("yyyy/MM/dd") & "' , " & vbCrLf
        ls_sql = ls_sql & "nyukin_cd = '" & ls_nyukin_cd & "', nyukin_kakutei_flg = '1', " & vbCrLf
        ls_sql = ls_sql & "nyukin_amount = " & ldc_seikyuamount.ToString & ", " & vbCrLf
        ls_sql = ls_sql & "koshin_dt = '" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & "' " & vbCrLf
        ls_sql = ls_sql & " WHERE ( t_seikyu.seikyu_no = " & liSeikyu_no.ToString & " ) AND " & vbCrLf
        ' seikyu_reg_dt is written down to milliseconds so the literal carries the full value read
        ' back from the row; CreateSeikyu formats its key the same way.
        ls_sql = ls_sql & " ( t_seikyu.seikyu_reg_dt = '" & ldt_seikyu_reg_dt.ToString("yyyy/MM/dd HH:mm:ss.fff") & "' ) AND " & vbCrLf
        ls_sql = ls_sql & " ( t_seikyu.company_cd = '" & gs_company & "' )"

        If MySqlUpdate(ls_sql, True) = False Then
            fps_list2.Cells(r, 1).Value = "入金情報の更新に失敗しました。    請求先名:" & ls_customer_name
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If

        fps_list2.Cells(r, 1).Value = "OK    請求先名:" & ls_customer_name
        System.Media.SystemSounds.Asterisk.Play()
        Return True

    End Function



    ''' <summary>
    ''' Enter moves focus from the date box to the code combo, and from there (next handler) into
    ''' fps_list2, so the date and code are set before rows are entered.
    ''' </summary>
    Private Sub dtp_nyukin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_nyukin.KeyDown

        If e.KeyCode = Keys.Enter Then
            cbo_nyukin.Focus()
        End If

    End Sub

    Private Sub cbo_nyukin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbo_nyukin.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Selects cell (0, 0) and row 0 of fps_list2 before focusing fp_list2, so entry starts
            ' in the first row.
            fps_list2.SetActiveCell(0, 0)
            fps_list2.ActiveRowIndex = 0
            fp_list2.Select()
        End If

    End Sub


    Private Sub cb_barcode_calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_barcode_calendar.Click

        '引数に、選択されている日付をセットする。
        Dim cal As New Frm_Calendar

        ' Only a parseable date is passed as the calendar's starting selection; empty or
        ' unparseable text leaves idt_selectDate as Frm_Calendar sets it.
        If dtp_nyukin.Text = "" Then
        Else
            Try
                cal.idt_selectDate = Convert.ToDateTime(dtp_nyukin.Text)
            Catch ex As Exception
                '変換出来なくても無視
            End Try
        End If

        ' The calendar opens 25 pixels below the top-left corner of dtp_nyukin, and each Click_day
        ' event writes the picked day back through setdate; Show is modeless, so this method
        ' returns at once.
        cal.Location = dtp_nyukin.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler cal.Click_day, AddressOf setdate
        cal.Show()

    End Sub

    Private Sub setdate(ByVal dt As Date)

        ' yyyy/MM/dd is the text form that ue_update_nyukin later parses back into a date.
        dtp_nyukin.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    Private Sub cb_print_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print_on.Click
        ' Writes straight to the sheet's data model with layout suspended, setting column 0 of
        ' every row except the last, the same range the print code scans.
        fp_list.SuspendLayout()

        Dim dataModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel

        dataModel = fp_list.ActiveSheet.Models.Data

        For i As Integer = 0 To fps_list.RowCount - 2
            dataModel.SetValue(i, 0, True)
        Next

        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Same as cb_print_on_Click but clears column 0.
    ''' </summary>
    Private Sub cb_print_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print_off.Click
        fp_list.SuspendLayout()

        Dim dataModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel

        dataModel = fp_list.ActiveSheet.Models.Data

        For i As Integer = 0 To fps_list.RowCount - 2
            dataModel.SetValue(i, 0, False)
        Next

        fp_list.ResumeLayout(True)

    End Sub

    Private Sub cb_print_ryosyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print_ryosyu.Click
        ' Counts the ticked rows first so CreateSeikyu runs only when at least one is ticked; like
        ' the other loops, this one skips the last sheet row.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If

        Dim seikyu_cnt As Integer = 0
        Dim ri As Integer = 0
        For ri = 0 To fps_list.RowCount - 2
            If CBool(fps_list.Cells(ri, 0).Value) = True Then
                seikyu_cnt = seikyu_cnt + 1
            End If
        Next

        If seikyu_cnt = 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If

        ' A False here ends the click without opening the preview or calling DeleteTempSeikyu.
        If CreateSeikyu() = False Then
            Exit Sub
        End If

        Dim pb As Frm_Preview
        pb = New Frm_Preview
        pb.list_name = "ryosyusyo"
        pb.w_title = "領収書印刷"
        ' DeleteTempSeikyu runs only after the modal preview closes, so the rows staged in
        ' temp_seikyu are still in place while the preview is open.
        pb.ShowDialog()
        pb.Dispose()
        DeleteTempSeikyu()
    End Sub

    ''' <summary>
    ''' 指定したデータの請求書を印刷する為のデータを作成する。
    ''' 請求書の作成は、一旦、テーブルに請求データ作成し、印刷が終わったら削除する事とする。
    ''' </summary>
    Private Function CreateSeikyu() As Boolean
        Dim ls_sql As String = ""
        Dim ds1 As DataSet
        Dim ri As Integer
        Dim cpsForm As cmn.progressform
        Dim tran As OleDbTransaction
        Dim ls_kensu As Integer = 0

        ' The count has no company filter, so any row already in temp_seikyu, for any company, is
        ' taken as another run in progress and stops the staging.
        ls_sql = "SELECT Count(*) as kensu FRom temp_seikyu"
        ds1 = New DataSet
        If Not MySqlSelect(ls_sql, ds1, True) Then
            Return False
        End If

        If ds1.Tables(0).Rows.Count > 0 Then
            For Each dsrow As DataRow In ds1.Tables(0).Rows
                If dsrow("kensu").ToString <> Nothing Then
                    ls_kensu = dsrow("kensu")
                End If
            Next
        End If

        If ls_kensu > 0 Then
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" & vbCrLf & _
                            "請求書印刷処理を終了してから実行してください。" & vbCrLf & _
                            "別な端末で実行をしておらず、請求書印刷ができない場合は、" & vbCrLf & _
                            "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" & vbCrLf & _
                            "再度、請求書印刷を行ってください。")
            Return False
        End If

        '進捗状況を表示するフォーム
        cpsForm = New progressform

        ' The progress form is shown and pumped with DoEvents so it paints before the loop starts.
        cpsForm.Pgbar.Maximum = fps_list.RowCount - 1
        cpsForm.Pgbar.Minimum = 0
        cpsForm.Is_syori = "データを作成中..."
        cpsForm.Show()
        cpsForm.Refresh()
        Application.DoEvents()

        ' Staging uses its own connection and one transaction, so a failed insert leaves
        ' temp_seikyu without any of this run's rows.
        Dim db_con As New OleDbConnection
        If Not MSSSqlConnect(db_con, True) Then
            cpsForm.Close()
            cpsForm.Dispose()
            db_con.Dispose()
            Return False
        End If
        Try
            db_con.Open()
        Catch ex As Exception
            If db_con.State = ConnectionState.Open Then
                db_con.Close()
            End If
            Me.Cursor = Cursors.Default
            cpsForm.Close()
            cpsForm.Dispose()
            db_con.Dispose()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        tran = db_con.BeginTransaction

        Try
            For ri = 0 To fps_list.RowCount - 2
                'データは必ずあるはずなので、ある前提とする
                If CBool(fps_list.Cells(ri, 0).Value) = True Then
                    Dim liSeikyuNo As Long
                    Dim ldtSeikyuRegDt As DateTime
                    Dim ldcSeikyuAmount As Decimal = 0

                    '金額を一時テーブルに更新する
                    liSeikyuNo = fps_list.Cells(ri, 14).Value
                    ldtSeikyuRegDt = fps_list.Cells(ri, 15).Value
                    ldcSeikyuAmount = fps_list.Cells(ri, 19).Value

                    ' Copies the matching t_seikyu row into temp_seikyu, blanking biko1 to biko3,
                    ' replacing seikyu_amount with the sheet amount and setting autono to the
                    ' sheet row index, so with rows 0, 2 and 5 ticked the autono values are 0, 2
                    ' and 5.
                    ls_sql = "INSERT INTO temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbCrLf
                    ls_sql = ls_sql & "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, autono, "
                    ls_sql = ls_sql & "tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
                    ls_sql = ls_sql & "SELECT company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, nebiki_amount, " & vbCrLf
                    ls_sql = ls_sql & "'', '', ''," & ldcSeikyuAmount.ToString & ", " & ri.ToString & ", tax_rates, tax_kbn, hasusyori_kbn, biko4 " & vbCrLf
                    ls_sql = ls_sql & "From t_seikyu Where company_cd = '" & gs_company & "' " & vbCrLf
                    ls_sql = ls_sql & "and seikyu_no = " & liSeikyuNo.ToString & " and seikyu_reg_dt = '" & ldtSeikyuRegDt.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"

                    If MySqlUpdateTransaction(ls_sql, db_con, tran, True) = False Then
                        ' Returning from here still passes through the Finally below, which closes
                        ' and disposes the connection.
                        tran.Rollback()
                        If db_con.State = ConnectionState.Open Then
                            db_con.Close()
                        End If
                        '開放
                        cpsForm.Close()
                        cpsForm.Dispose()
                        Return False
                    End If

                End If

                cpsForm.Pgbar.Value = ri
                ' Repaints the progress form only on rows 0, 20, 40 and so on, so most rows skip
                ' the redraw.
                If ri Mod 20 = 0 Then
                    cpsForm.Refresh()
                    Application.DoEvents()
                End If
            Next

            tran.Commit()
        Catch ex As Exception
            ' Any exception, including a sheet value that does not convert to Long, DateTime or
            ' Decimal, rolls back every insert made so far and shows the exception text.
            tran.Rollback()
            cpsForm.Close()
            cpsForm.Dispose()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If db_con.State = ConnectionState.Open Then
                db_con.Close()
            End If
            db_con.Dispose()
        End Try

        db_con.Dispose()

        '開放
        cpsForm.Close()
        cpsForm.Dispose()

        Return True
    End Function

    'csvデータ取り込み部分
    'ファイル選択ダイアログ
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog()

        'ダイアログを表示する
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたファイルを取り込む
            CSV(ofd.FileName)
        End If
    End Sub
    '選択されたファイルを取り込む
    Private Function CSV(filepath As String) As Boolean
        Dim SQLInsert As String = ""
        Try
            'ファイルが存在するか確認
            If FileLen(filepath) <= 0 Then
                Return False
            End If
            'バイト配列を取得
            Dim byteInput As Byte() = My.Computer.FileSystem.ReadAllBytes(filepath)
            '読み込むコード文字列取得
            Dim enc As System.Text.Encoding = GetCode(byteInput)
            'データ内容の文字
            Dim strInput As String = enc.GetString(byteInput)

            '解析対象のCSVデータをセットする
            Dim al As ArrayList = CsvToArrayList(strInput)

            Dim kbn As String
            Dim nDate As String
            Dim SeiNo As String
            Dim Nyukin As String
            Dim NyuFlg As String
            Dim Amount As Decimal
            ' Each record uses fixed columns: 23 selects nyukin_cd, 14 gives the date, 17 is
            ' matched against seikyu_cd, 9 against seikyu_no, 13 is the amount and 21 sets the
            ' confirmed flag.
            For Each cs As ArrayList In al
                kbn = ""
                ' Column 23 values 9900 and 9901 store nyukin_cd '010'; any other value stores
                ' '009'.
                If cs.Item(23) = "9900" OrElse cs.Item(23) = "9901" Then
                    kbn = "010"
                Else
                    kbn = "009"
                End If
                '日付部分(8桁)を取得
                nDate = cs.Item(14).Substring(0, 8)
                'スラッシュ区切りにする
                nDate = nDate.Insert(4, "/")
                nDate = nDate.Insert(7, "/")
                '一般
                SeiNo = cs.Item(17)
                Try
                    ' Converting through Int64 drops leading zeros and rejects non-digits, so
                    ' '000123' becomes '123' and the value goes into the SQL unquoted; a failure
                    ' shows the message and stops the import.
                    SeiNo = Convert.ToInt64(SeiNo).ToString
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return False
                End Try
                '請求№
                Nyukin = cs.Item(9)
                Try
                    Nyukin = Convert.ToInt64(Nyukin).ToString
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return False
                End Try
                ' An amount that does not parse as Decimal ends the import with no message.
                If Not Decimal.TryParse(cs.Item(13).ToString, Amount) Then
                    Return False
                End If
                ' Only a column 21 value starting with '02' marks the row confirmed ('1'); a value
                ' shorter than two characters throws and is caught by the outer handler.
                NyuFlg = cs.Item(21).ToString.Substring(0, 2)
                If NyuFlg = "02" Then
                    NyuFlg = "1"
                Else
                    NyuFlg = "0"
                End If
                SQLInsert = ""
                ' Unlike ue_update_nyukin, this writes the nyukin columns without checking what is
                ' stored, and matches rows by seikyu_no and seikyu_cd instead of seikyu_reg_dt.
                SQLInsert = "UPDATE t_seikyu SET nyukin_dt = '" & nDate.Replace("'", "''") & "' , " & vbCrLf
                SQLInsert &= "nyukin_cd = '" & kbn & "', nyukin_kakutei_flg = '" & NyuFlg & "', " & vbCrLf
                SQLInsert &= "nyukin_amount = " & Amount.ToString & ", " & vbCrLf
                SQLInsert &= "koshin_dt = '" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & "' " & vbCrLf
                SQLInsert &= " WHERE ( t_seikyu.seikyu_no = " & Nyukin & " ) AND " & vbCrLf
                SQLInsert &= " ( t_seikyu.seikyu_cd = " & SeiNo & " ) AND " & vbCrLf
                SQLInsert &= " ( t_seikyu.company_cd = '" & gs_company & "' )"

                ' Updates run one at a time without a transaction, so when a later record fails
                ' the earlier records stay updated.
                If MySqlUpdate(SQLInsert, True) = False Then
                    Return False
                End If
            Next

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
            Return False
        End Try

        ' ue_query and the message run only after every record has been applied.
        ue_query()
        sWaitTime(1000, "保存しました")

    End Function

    ''' <summary>
    ''' Returns one ArrayList of field strings per record; quoted fields may contain commas, doubled
    ''' quotes and line breaks.
    ''' </summary>
    Private Function CsvToArrayList(ByVal csvText As String) As ArrayList
        Dim recordList As New ArrayList()

        ' Trimming CR and LF from both ends keeps a trailing newline from producing an empty last
        ' record.
        csvText = csvText.Trim(New Char() {vbCr, vbLf})

        ' The record pattern takes one physical line with its newline; the field pattern takes
        ' either a quoted field or text up to the next comma, and requires a comma after it.
        Dim recordAnchorRegex As New Regex( _
            "^.*(?:\n|$)", RegexOptions.Multiline)
        Dim fieldAnchorRegex As New Regex( _
            "\s*(""(?:[^""]|"""")*""|[^,]*)\s*,", _
            RegexOptions.None)

        Dim recordMatch As Match = recordAnchorRegex.Match(csvText)
        While recordMatch.Success
            Dim record As String = recordMatch.Value
            ' An odd count of quote characters means a quoted field is still open, so following
            ' lines are appended until the count is even; escaped quotes come in pairs and do not
            ' change the parity, and input that ends with a field still open throws
            ' ApplicationException.
            While CountString(record, """") Mod 2 = 1
                recordMatch = recordMatch.NextMatch()
                If Not recordMatch.Success Then
                    Throw New ApplicationException("不正なCSV")
                End If
                record &= recordMatch.Value
            End While

            record = record.TrimEnd(New Char() {vbCr, vbLf})
            ' Every field match needs a trailing comma, so one is appended to capture the last
            ' field; a blank line in the middle therefore becomes a record with one empty field.
            record &= ","

            Dim fieldList As New ArrayList()

            Dim fieldMatch As Match = fieldAnchorRegex.Match(record)
            While fieldMatch.Success
                Dim field As String = fieldMatch.Groups(1).Value
                field = field.Trim()
                ' Strips the outer quotes and turns each doubled quote back into one, so the
                ' record a,"b,""c""" yields the fields a and b,"c".
                If field.StartsWith("""") And field.EndsWith("""") Then
                    field = field.Substring(1, field.Length - 2)
                    field = field.Replace("""""", """")
                End If
                fieldList.Add(field)
                fieldMatch = fieldMatch.NextMatch()
            End While
            fieldList.TrimToSize()
            recordList.Add(fieldList)

            recordMatch = recordMatch.NextMatch()
        End While
        recordList.TrimToSize()

        Return recordList
    End Function

    ''' <summary>
    ''' Counts occurrences by searching again from one past each hit; with the one-character quote
    ''' used by CsvToArrayList, this is the plain count of that character.
    ''' </summary>
    Private Function CountString(ByVal strInput As String, ByVal strFind As String) As Integer
        Dim found As Integer = 0
        Dim index As Integer = strInput.IndexOf(strFind)
        While index > -1
            found += 1
            index = strInput.IndexOf(strFind, index + 1)
        End While
        Return found
    End Function 'CountString

End Class
