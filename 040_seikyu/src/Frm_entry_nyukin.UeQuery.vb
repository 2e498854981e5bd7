Imports FarPoint.Win.Spread

Partial Public Class Frm_entry_nyukin

    ''' <summary>
    ''' Lists the invoices of the period (invoice or order date) for the chosen payment state,
    ''' print kind, customer condition and invoice number, one row per invoice.
    ''' </summary>
    Private Sub ue_query()
        Dim sqlwhr As String = ""
        Dim sqlparams As New List(Of String)

        Try
            If rb_dt1.Checked = True Then
                idt_s = Date.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
                Dim dt_me As Date = Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < idt_s Then dt_me = dt_me.AddYears(1)
                calcCommon.GetMatujitu(dt_me, idt_e)
            Else
                idt_s = CDate(txt_dts.Text)
                idt_e = CDate(txt_dte.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            Exit Sub
        End Try
        If calcCommon.CheckDate(idt_s, "日付") = False OrElse calcCommon.CheckDate(idt_e, "日付") = False Then Exit Sub

        If rb_seikyudt.Checked = True Then
            sqlwhr &= "AND ( t_seikyu.seikyu_dt BETWEEN ? AND ? ) "
        Else
            sqlwhr &= "AND EXISTS ( SELECT * FROM Buy WHERE ( Buy.den_toroku_dt BETWEEN ? AND ? ) AND ( t_seikyu.company_cd = Buy.company_cd ) AND ( t_seikyu.seikyu_no = Buy.seikyu_no ) AND ( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) "
        End If
        Dim dtparams As New List(Of Date) From {idt_s.Date, idt_e.Date.AddDays(1).AddSeconds(-1)}

        If rb_minyukin.Checked = True Then
            sqlwhr &= "AND ( ISNULL( t_seikyu.nyukin_kakutei_flg, '0' ) <> '1' ) "
        ElseIf rb_nyukinzumi.Checked = True Then
            sqlwhr &= "AND ( t_seikyu.nyukin_kakutei_flg = '1' ) "
        End If

        Select Case PrintKbn
            Case EnumPrintKbn.TyumonUketuke
                sqlwhr &= "AND ( t_seikyu.seikyu_print_flg = '1' ) "
            Case EnumPrintKbn.Seikyusyo
                sqlwhr &= "AND ( t_seikyu.seikyu_print_flg = '2' ) "
            Case EnumPrintKbn.Sonota
                sqlwhr &= "AND ( t_seikyu.seikyu_print_flg = '0' ) "
        End Select

        If txt_con.Text <> "" Then
            Select Case SearchKbn
                Case EnumCustSearch.Kana
                    sqlwhr &= "AND ( Customer.Customer_kana LIKE ? ) "
                    sqlparams.Add("%" & txt_con.Text & "%")
                Case EnumCustSearch.Name
                    sqlwhr &= "AND ( ( Customer.Customer_name LIKE ? ) OR ( Customer.Customer_name2 LIKE ? ) ) "
                    sqlparams.Add("%" & txt_con.Text & "%")
                    sqlparams.Add("%" & txt_con.Text & "%")
                Case EnumCustSearch.Tel
                    sqlwhr &= "AND ( REPLACE( Customer.Customer_tel, '-', '' ) LIKE ? ) "
                    sqlparams.Add("%" & txt_con.Text.Replace("-", "") & "%")
            End Select
        End If

        If txt_no.Text <> "" Then
            sqlwhr &= "AND ( t_seikyu.seikyu_no = ? ) "
            sqlparams.Add(txt_no.Text)
        End If

        Dim sqlstr As String = "SELECT t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, t_seikyu.seikyu_dt, t_seikyu.seikyu_print_flg, " & vbCrLf
        sqlstr &= "t_seikyu.nyukin_kakutei_flg, t_seikyu.nyukin_cd, t_seikyu.nyukin_dt, t_seikyu.nyukin_amount, Nyukin.nyukin_name, " & vbCrLf
        sqlstr &= "Customer.Customer_name, Customer.Customer_tel, Customer.Customer_add1, m_company.company_name, " & vbCrLf
        sqlstr &= "( SELECT COUNT(*) FROM t_nyukin WHERE ( t_nyukin.company_cd = t_seikyu.company_cd ) AND ( t_nyukin.seikyu_no = t_seikyu.seikyu_no ) AND ( t_nyukin.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) AS meisai_su, " & vbCrLf
        sqlstr &= "( SELECT MAX( Buy.Denno ) FROM Buy WHERE ( Buy.company_cd = t_seikyu.company_cd ) AND ( Buy.seikyu_no = t_seikyu.seikyu_no ) AND ( Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) AS ukeukeno, " & vbCrLf
        sqlstr &= "ISNULL( ( SELECT SUM( ISNULL( buy_detail.Syohin_amount1, 0 ) + ISNULL( buy_detail.Syohin_amount2, 0 ) + ISNULL( buy_detail.Syohin_amount3, 0 ) + ISNULL( buy_detail.Soryo, 0 ) ) " & vbCrLf
        sqlstr &= "FROM Buy, buy_detail WHERE ( Buy.company_cd = t_seikyu.company_cd ) AND ( Buy.seikyu_no = t_seikyu.seikyu_no ) AND ( Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) " & vbCrLf
        sqlstr &= "AND ( Buy.company_cd = buy_detail.company_cd ) AND ( Buy.Denno = buy_detail.Denno ) AND ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) ), 0 ) AS nebikimae_amount, " & vbCrLf
        sqlstr &= "ISNULL( t_seikyu.nebiki_amount, 0 ) AS nebiki_amount, t_seikyu.tax_kbn, t_seikyu.hasusyori_kbn, ISNULL( t_seikyu.tax_rates, 0 ) AS tax_rates " & vbCrLf
        sqlstr &= "FROM m_company, t_seikyu LEFT OUTER JOIN Customer ON ( t_seikyu.company_cd = Customer.company_cd ) AND ( t_seikyu.seikyu_cd = Customer.Customer_id ) " & vbCrLf
        sqlstr &= "LEFT OUTER JOIN Nyukin ON ( t_seikyu.company_cd = Nyukin.company_cd ) AND ( t_seikyu.nyukin_cd = Nyukin.nyukin_cd ) " & vbCrLf
        sqlstr &= "WHERE ( m_company.company_cd = t_seikyu.company_cd ) AND ( t_seikyu.company_cd = ? ) " & sqlwhr & vbCrLf
        sqlstr &= "ORDER BY Customer.Customer_kana, t_seikyu.seikyu_no"
        sqlparams.Insert(0, gs_company)

        Dim ds As New DataSet
        Dim sql_cn As New OleDb.OleDbConnection
        If MSSSqlConnect(sql_cn, True) = False Then Exit Sub
        Try
            Using sql_com As New OleDb.OleDbCommand(sqlstr, sql_cn)
                sql_com.Parameters.AddWithValue("?", sqlparams(0))
                For Each d As Date In dtparams
                    sql_com.Parameters.AddWithValue("?", d)
                Next
                For Each p As String In sqlparams.Skip(1)
                    sql_com.Parameters.AddWithValue("?", p)
                Next
                Using da As New OleDb.OleDbDataAdapter(sql_com)
                    da.Fill(ds)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("データの取得に失敗しました。" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            sql_cn.Close()
        End Try

        fps_list.RowCount = 0
        il_lastclickedrow = 0
        il_lastclickedrow2 = 0
        Dim X As Integer = 0
        Dim seikyuTotal As Decimal = 0, nyukinTotal As Decimal = 0
        For Each r As DataRow In ds.Tables(0).Rows
            fps_list.RowCount = X + 1
            Dim amount As Decimal = CDec(r("nebikimae_amount")) - CDec(r("nebiki_amount"))
            If r("tax_kbn").ToString = "0" Then amount += calcCommon.f_calchasusyori(amount * CDec(r("tax_rates")), 0, r("hasusyori_kbn").ToString)
            fps_list.Cells(X, EnumList.IntElementNo.select_flg).Value = False
            fps_list.Cells(X, EnumList.IntElementNo.customer_name).Value = BlankCheckValue(r("Customer_name"), TypeS.Str)
            fps_list.Cells(X, EnumList.IntElementNo.view_list).Value = CLng(r("seikyu_no")).ToString("000000")
            If Not IsDBNull(r("seikyu_dt")) Then fps_list.Cells(X, EnumList.IntElementNo.seikyu_dt).Value = r("seikyu_dt")
            fps_list.Cells(X, EnumList.IntElementNo.seikyu_amount).Value = amount
            fps_list.Cells(X, EnumList.IntElementNo.kakutei).Value = (r("nyukin_kakutei_flg").ToString = "1")
            fps_list.Cells(X, EnumList.IntElementNo.nyukin_cd).Value = BlankCheckValue(r("nyukin_cd"), TypeS.Str)
            If Not IsDBNull(r("nyukin_dt")) Then fps_list.Cells(X, EnumList.IntElementNo.nyukin_dt).Value = r("nyukin_dt")
            If Not IsDBNull(r("nyukin_amount")) Then fps_list.Cells(X, EnumList.IntElementNo.nyukin_amount).Value = r("nyukin_amount")
            fps_list.Cells(X, 11).Value = BlankCheckValue(r("Customer_tel"), TypeS.Str)
            fps_list.Cells(X, 12).Value = BlankCheckValue(r("Customer_add1"), TypeS.Str)
            If r("seikyu_print_flg").ToString <> "2" AndAlso Not IsDBNull(r("ukeukeno")) Then
                fps_list.Cells(X, EnumList.IntElementNo.ukeukeno).Value = CLng(r("ukeukeno")).ToString("000000")
            End If
            fps_list.Cells(X, EnumList.IntElementNo.seikyu_no).Value = r("seikyu_no")
            fps_list.Cells(X, EnumList.IntElementNo.seikyu_reg_dt).Value = r("seikyu_reg_dt")
            fps_list.Cells(X, EnumList.IntElementNo.Flg).Value = 0
            fps_list.Cells(X, EnumList.IntElementNo.nyukin_name).Value = BlankCheckValue(r("nyukin_name"), TypeS.Str)
            fps_list.Cells(X, EnumList.IntElementNo.company_name).Value = r("company_name")
            fps_list.Cells(X, 19).Value = r("nebikimae_amount")
            fps_list.Cells(X, EnumList.IntElementNo.seikyu_type).Value = r("meisai_su")
            seikyuTotal += amount
            If Not IsDBNull(r("nyukin_amount")) Then nyukinTotal += CDec(r("nyukin_amount"))
            X += 1
        Next
        ExportSQL = CreateExportSQL()
        If X = 0 Then
            MessageBox.Show("該当するデータはありません。")
        Else
            ' The total row after the last invoice: every loop over the invoices stops at RowCount - 2.
            fps_list.RowCount = X + 1
            Dim celltext As New FarPoint.Win.Spread.CellType.TextCellType()
            fps_list.Cells(X, EnumList.IntElementNo.select_flg).CellType = celltext
            fps_list.Cells(X, EnumList.IntElementNo.kakutei).CellType = celltext
            fps_list.Cells(X, EnumList.IntElementNo.customer_name).Value = "合計"
            fps_list.Cells(X, EnumList.IntElementNo.seikyu_amount).Value = seikyuTotal
            fps_list.Cells(X, EnumList.IntElementNo.nyukin_amount).Value = nyukinTotal
            fps_list.Cells(X, EnumList.IntElementNo.customer_name).Locked = True
            fps_list.Rows(X).BackColor = System.Drawing.Color.SkyBlue
            fps_list.FrozenTrailingRowCount = 1
        End If
    End Sub

    Private Function ue_preupdate() As Boolean
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If
        Return True
    End Function
End Class
