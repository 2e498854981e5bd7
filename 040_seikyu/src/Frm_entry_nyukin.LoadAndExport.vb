' Drives the payment-entry form's lifecycle: on load it applies the zoom setting, maximizes, runs
' InitialSetup and ue_query, and picks the starting tab from the INI file while the tab control
' stays hidden. On close it offers to save unsaved changes through ue_update and then clears this
' user's temporary invoice rows. Ctrl+S saves and Ctrl+E exports, and ue_export runs the query
' held in ExportSQL into a DataSet that is handed to the Excel exporter. CreateExportSQL builds a
' per-invoice query of sales, discount, tax, billed and paid amounts, and the host swaps the
' shared ClsGloval state in and out through GetValue and SetValue.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.modExcel
Imports System.Runtime.InteropServices
Imports GrapeCity.Win.MultiRow

Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Chooses the temporary table by gb_svr: without the server flag every row of temp_seikyu is
    ''' removed, while on a shared server only the rows for the current company and the current SQL
    ''' login (SYSTEM_USER) are removed, so other users' rows stay.
    ''' </summary>
    Private Sub DeleteTempSeikyu()
        '一時テーブルの削除
        Dim SQL As String = ""
        If ClsGloval.gb_svr = False Then
            SQL = "DELETE FROM temp_seikyu"
            If MySqlDelete(SQL, True) = False Then
                Return
            End If
        Else
            ' Single quotes in the company code are doubled before it is embedded, so a code such
            ' as A'B is sent as 'A''B' and stays one string literal.
            SQL = "DELETE FROM temp_seikyu_user WHERE company_cd = " & "'" & Replace(ClsGloval.gs_company, "'", "''") & "'" & " And username = SYSTEM_USER"
            If MySqlDelete(SQL, True) = False Then
                Return
            End If
        End If
    End Sub

    Private Sub Frm_entry_nyukin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' mod_flg marks unsaved edits; the dialog defaults to No, and neither answer cancels the
        ' close, since e.Cancel is never set.
        If mod_flg Then
            Dim re As DialogResult
            re = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If re = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If
        ' Runs on every close, after the optional save, whatever the user answered.
        DeleteTempSeikyu()
    End Sub

    Private Sub Frm_entry_nyukin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.S
                ' Ctrlキーも押されている時
                If e.Modifiers = System.Windows.Forms.Keys.Control Then
                    ' Focus moves to the save button first so the control being edited loses focus
                    ' before ue_update reads the data.
                    cb_update.Focus()
                    ue_update()
                End If
            Case Keys.E
                ' Same exact-Control test as Ctrl+S; Ctrl+E runs the export.
                If e.Modifiers = System.Windows.Forms.Keys.Control Then
                    ue_export()
                End If
        End Select
    End Sub

    Private Sub ue_export()
        ' Export is refused when the grid is empty, although the query below reads the database
        ' directly rather than the grid's rows.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If

        Dim tyohyo_name As String = ""
        tyohyo_name = "入金データ"

        Try
            Dim ClsExport As New cmn.ClsExport
            Dim ds As New DataSet

            ' On a failed select the method returns without a message of its own.
            If MySqlSelect(ExportSQL, ds, True) = False Then
                ds.Dispose()
                Exit Sub
            End If
            ' Only the first table of the DataSet (index 0) is written, under the report name set
            ' above.
            If ClsExport.ExportExcel(ds, 0, tyohyo_name, True) = False Then
                MessageBox.Show("データ出力に失敗しました。")
                ds.Dispose()
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception from the query or the Excel export ends up here, showing its message.
            MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub Frm_entry_nyukin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '請求入力ウィンドウを最大化し、非表示にする。
        GcTabControl1.Visible = False

        'ズーム機能追加 2014.05.14
        If ClsGloval.gs_zoom Then
            ' The zoom flag in ClsGloval decides whether the GcResize component may rescale the
            ' form.
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        ' Maximizing happens before InitialSetup and ue_query so the controls are set up at their
        ' final size.
        Me.WindowState = Windows.Forms.FormWindowState.Maximized

        '画面初期設定
        InitialSetup()

        'ウィンドウの初期表示データを取得する。
        ue_query()

        ' INIファイルタイプチェック
        Dim type As String = ""
        ' Reads key nyukin_entry from section SEIKYU; a missing or empty value falls back to "te".
        GetIniFile("SEIKYU", "nyukin_entry", type)
        If (type = "" Or type = Nothing) Then
            type = "te"
        End If
        ' Only "te" opens the first tab; any other value opens the second tab and puts the cursor
        ' in the payment date picker.
        If (type = "te") Then
            GcTabControl1.SelectedIndex = 0
        Else
            GcTabControl1.SelectedIndex = 1
            dtp_nyukin.Select()
        End If

        '請求入力ウィンドウを表示する。
        GcTabControl1.Visible = True

    End Sub

    ''' <summary>
    ''' Load and the SQL builders read ClsGloval, so the host must call SetValue before the form
    ''' loads.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Although val is passed ByRef, it is only read and stored.
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Builds one row per t_seikyu invoice of the current company, with each invoice identified by
    ''' company_cd, seikyu_no and seikyu_reg_dt and every subquery correlated on that triple.
    ''' </summary>
    Private Function CreateExportSQL() As String
        Dim SQL As String = ""

        SQL += "SELECT t_seikyu.seikyu_no 請求書番号, t_seikyu.seikyu_reg_dt 請求書登録日, Customer.Customer_name 請求先名, Customer.Customer_tel 電話番号, " & vbCrLf
        SQL += "Customer.Customer_add1 + customer.customer_add2 住所1,customer.customer_add3 住所2, customer.customer_name2 様方会社名, " & vbCrLf
        ' Flag values '1' and '0' both yield the highest Buy.denno linked to the invoice; any
        ' other flag gives null.
        SQL += "case seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbCrLf
        SQL += "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) when '0' then (select max(Buy.denno) from Buy " & vbCrLf
        SQL += "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt )) else null end 受付番号, " & " " & vbCrLf
        ' Sales amount: the sum of the three product amounts plus the sum of shipping (Soryo) over
        ' every buy_detail line of the invoice's Buy rows, with 0 when it has none; lines of
        ' 1000+200+0 and 500+0+0 with shipping 300 give 1700+300=2000.
        SQL += "isnull(" & vbTab & "( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        SQL += "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) as 売上金額, " _
            & "isnull(t_seikyu.nebiki_amount, 0) as 値引き金額," & vbCrLf
        ' Tax applies only when tax_kbn is '0': (product sum + shipping − discount), cast to
        ' numeric(15,3), times tax_rates, then rounded by dbo.hasusyori per hasusyori_kbn; 2000
        ' sales, 100 discount and rate 0.08 give 1900×0.08=152 before rounding. Any other tax_kbn
        ' gives 0.
        SQL += "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        SQL += "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        SQL += "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        SQL += "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as 消費税, " & vbCrLf
        ' Billed amount = sales − discount + tax, with both expressions written out again because
        ' SQL cannot refer to a column alias from the same SELECT; the example above bills
        ' 2000−100+152=2052.
        SQL += "isnull(" & vbTab & "( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        SQL += "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) - " & vbCrLf
        SQL += "isnull(t_seikyu.nebiki_amount, 0) + " & vbCrLf
        SQL += "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        SQL += "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        SQL += "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        SQL += "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        SQL += "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        SQL += "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        SQL += "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        SQL += "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as 請求金額, " & vbCrLf
        SQL += "t_seikyu.nyukin_amount 入金額, t_seikyu.nyukin_kakutei_flg 確定FLG, " & vbCrLf
        ' The three CASE columns share one rule: with no t_nyukin rows the payment code, method
        ' and date come from t_seikyu and its joined Nyukin row; with one or more rows the code is
        ' null, the method reads 複数回入金 and the date is the latest t_nyukin.nyukin_dt.
        SQL += "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        SQL += "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        SQL += "WHEN 0 THEN t_seikyu.nyukin_cd ELSE NULL END 入金コード, " & vbCrLf
        SQL += "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        SQL += "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        SQL += "WHEN 0 THEN nyukin.nyukin_name ELSE '複数回入金' END 入金方法, " & vbCrLf
        SQL += "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        SQL += "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        ' Style 111 formats dates as yyyy/mm/dd text.
        SQL += "WHEN 0 THEN convert(nvarchar, t_seikyu.nyukin_dt, 111) ELSE " & vbCrLf
        SQL += "convert(nvarchar, (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbCrLf
        SQL += "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        SQL += "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbCrLf
        SQL += "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt), 111) END 入金日, convert(nvarchar, t_seikyu.seikyu_dt, 111) 請求日 " & vbCrLf
        ' Outer joins keep invoices whose customer or payment method has no matching row, with
        ' those columns null.
        SQL += "FROM t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
        SQL += " Left Outer Join Nyukin on nyukin.nyukin_cd = t_seikyu.nyukin_cd and nyukin.company_cd = t_seikyu.company_cd "
        SQL += " Left Outer Join m_company on m_company.company_cd = t_seikyu.company_cd "

        ' The company code is the only filter and there is no ORDER BY, so row order is left to
        ' the server.
        SQL += "WHERE ( t_seikyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf

        Return SQL
    End Function

End Class
