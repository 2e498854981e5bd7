' Reloads the print-status list grid with rows that join print status to order headers, order
' details, billing customers, send types and product classes, after an optional save of unsaved
' edits. ue_query builds one SQL string in stages: fixed joins, the printed or unprinted filter
' from is_querykbn, a date range on den_toroku_dt, one condition picked by is_custkbn and
' is_conkbn, then product and product-class filters and the sort order. It then opens an OleDb
' connection, reads every row and writes it into the sheet data model column by column. A bad date
' or an excluded combination ends the method before the grid is cleared. The two radio handlers
' switch which date inputs are enabled, and ue_query reads rb_dt1.Checked to choose the same
' inputs.
Imports cmn.cmnModule

Partial Public Class frm_toiawase_set
    Inherits Form

    '再検索処理
    Private Sub ue_query()
        ' sqlstring collects the base query, sub_string the extra conditions added after the date
        ' range, and order_str the sort clause appended last.
        Dim sqlstring, order_str, sub_string As String
        ' dt_from and dt_to bound den_toroku_dt; dttemp and dt_work hold the second date range
        ' used only by condition types 7 and 10.
        Dim dttemp, dt_from, dt_to, dt_work As DateTime
        Dim datasetSystem As New DataSet
        Dim sitei_para As String

        sub_string = ""

        ' cmnf turns the masked text of the date boxes back into yyyy/MM/dd text before it is
        ' converted to a date.
        Dim cmnf As New ExTextBoxs.Cls_Cmn

        '印刷済みデータ編集確認
        If mod_flg = True Then      '変更してないか確認
            Dim result As DialogResult
            result = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                "保存の確認",
                                MessageBoxButtons.YesNo,
                                MessageBoxIcon.None,
                                MessageBoxDefaultButton.Button2)
            If result = System.Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If

        sqlstring = " SELECT Print_status.Kanri_no,   "
        sqlstring = sqlstring & " Print_status.Denno,   "
        sqlstring = sqlstring & " Print_status.Den_toiawase,   "
        sqlstring = sqlstring & " Print_status.Status_cd,   "
        sqlstring = sqlstring & " Print_status.den_toroku_dt,   "
        sqlstring = sqlstring & " Print_status.row_no,   "
        sqlstring = sqlstring & " Print_status.toroku_dt,   "
        sqlstring = sqlstring & " Print_status.koshin_dt,   "
        sqlstring = sqlstring & " Print_status.print_dt,   "
        sqlstring = sqlstring & " Print_status.company_cd,   "
        sqlstring = sqlstring & " Buy.Denno, Buy.den_toroku_dt, Buy.company_cd, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, " & vbCrLf
        sqlstring = sqlstring & " Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.hasou_dt, Buy_detail.syohin_name1, Buy_detail.row_no, " & vbCrLf
        sqlstring = sqlstring & " Buy_detail.syohin_id2, Buy_detail.Syohin_su2, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, " & vbCrLf
        sqlstring = sqlstring & " Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy.Customer_kana as irai_kana, " & vbCrLf
        sqlstring = sqlstring & " Buy_detail.Customer_kana as todoke_kana, buy_detail.haitatsu_kibo_dt, Buy.biko, " & vbCrLf
        sqlstring = sqlstring & " buy_detail.sort_no, buy.seikyu_no, buy.seikyu_reg_dt, "
        sqlstring = sqlstring & " buy.customer_tel irai_tel, buy_detail.customer_tel todoke_tel, "
        sqlstring = sqlstring & " buy_detail.print_flg, buy.seikyu_print_flg, buy_detail.print_su, " & vbCrLf
        sqlstring = sqlstring & " Customer.Customer_name as seikyu_name, " & vbCrLf
        sqlstring = sqlstring & " denname den_name, buy_detail.tekiyo_cd, Buy.seikyu_cd , "
        sqlstring = sqlstring & " gyosya_cd  gyosya,  "

        ' Each of ms1, ms2 and ms3 is a join to m_Syohin for one of the three product slots on a
        ' detail row, so the row's product class codes come back as syobun1 to syobun3.
        sqlstring = sqlstring & "  ms1.hinsyu_cd  syobun1,"
        sqlstring = sqlstring & "  ms2.hinsyu_cd  syobun2,"
        sqlstring = sqlstring & "  ms3.hinsyu_cd  syobun3 "

        ' Buy, Buy_detail and Print_status are listed with commas and tied together in the WHERE
        ' clause on Denno, den_toroku_dt, row_no and company_cd; the left outer joins keep a row
        ' even when no customer, product or send type matches, with those columns returned as
        ' null.
        sqlstring = sqlstring & " FROM Buy "
        sqlstring = sqlstring & " left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd "
        sqlstring = sqlstring & " ,Buy_detail    "

        sqlstring = sqlstring & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and ms1.company_cd = buy_detail.company_cd "
        sqlstring = sqlstring & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and ms2.company_cd = buy_detail.company_cd "
        sqlstring = sqlstring & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and ms3.company_cd = buy_detail.company_cd "

        sqlstring = sqlstring & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype "
        sqlstring = sqlstring & " , Print_status "
        sqlstring = sqlstring & "  WHERE ( Buy_detail.Denno = Buy.Denno ) and  "
        sqlstring = sqlstring & " ( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and  "
        sqlstring = sqlstring & " ( Buy_detail.company_cd = Buy.company_cd ) and  "
        sqlstring = sqlstring & " ( Print_status.Denno = Buy_detail.Denno ) and  "
        sqlstring = sqlstring & " ( Print_status.den_toroku_dt = Buy_detail.den_toroku_dt ) and  "
        sqlstring = sqlstring & " ( Print_status.row_no = Buy_detail.row_no ) and  "
        sqlstring = sqlstring & " ( Print_status.company_cd = Buy_detail.company_cd )  "
        ' "1" keeps rows with an empty or null inquiry number and "2" keeps rows that have one;
        ' both limit rows to ClsGloval.gs_company and drop send type 999, and any other value adds
        ' none of these conditions.
        Select Case is_querykbn
            Case "1"    '未印刷
                sqlstring = sqlstring & " and (Print_status.Den_toiawase = '' or Print_status.Den_toiawase is null ) and buy.company_cd = '" & ClsGloval.gs_company & "' and Buy_detail.dentype <> 999 "
            Case "2"    '印刷済
                sqlstring = sqlstring & " and (Print_status.Den_toiawase <> '' and Print_status.Den_toiawase is not null ) and buy.company_cd = '" & ClsGloval.gs_company & "' and Buy_detail.dentype <> 999 "
        End Select

        '並び順
        order_str = "ORDER BY buy_detail.dentype,Print_status.print_dt, Print_status.kanri_no,  Buy.Denno, buy.den_toroku_dt, Buy_detail.sort_no "

        ' The checked radio button picks the date source: year plus start and end month boxes, or
        ' the two date boxes.
        If rb_dt1.Checked = True Then

            Try
                ' The start is always the 1st of the start month; a year or month the parse cannot
                ' read shows the message and ends the search.
                dt_from = DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            '月末取得
            Try
                ' Only the Day of the value returned into dt_to is used, rebuilt onto the end
                ' month. Months 4 to 6 of one year give the 1st of month 4 through the 30th of
                ' month 6. An end month before the start month is taken from the following year.
                Dim dt_me As DateTime = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < dt_from Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, dt_to)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            Try
                ' dt_to is rebuilt from the year box, the end-month box and the day found above;
                ' for example year 2024, months 3 to 5 gives 2024/03/01 to 2024/05/31.
                dt_to = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & dt_to.Day.ToString)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

        Else
            Try
                ' A conversion failure shows the message, puts focus on the box at fault and
                ' leaves the method before the grid is touched.
                dt_from = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_s.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Exit Sub
            End Try
            Try
                dt_to = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_e.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Exit Sub
            End Try

        End If

        ' Both bounds are written with DateTime.ToString in the current culture's format, and
        ' between includes both ends.
        sqlstring = sqlstring & "and ( Buy.den_toroku_dt between '" & dt_from.ToString & "' and '" & dt_to.ToString & "' ) "

        '種別設定確認
        If is_custkbn <> "1" Then

            ' is_conkbn selects which field the search term is matched against.
            Select Case is_conkbn
                '名前
                Case "1"
                    ' Single quotes are doubled so the term stays inside the SQL literal; an empty
                    ' term adds no condition, and the term is matched anywhere in either name
                    ' column.
                    sitei_para = txt_sitei.Text.Replace("'", "''")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then        '依頼主
                            sub_string = "and ( ( Buy.Customer_name like '%" & sitei_para & "%') OR ( Buy.Customer_name2 like '%" & sitei_para & "%') ) "
                        ElseIf is_custkbn = "3" Then    '届け先
                            sub_string = "and ( ( Buy_detail.Customer_name like '%" & sitei_para & "%') OR ( Buy_detail.Customer_name2 like '%" & sitei_para & "%') ) "
                        Else
                            ' The billing subquery finds customer ids of the current company whose
                            ' names contain the term, then keeps orders billed to one of them.
                            sub_string = "and Buy.seikyu_cd in (SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( Customer.Customer_name like '%" & sitei_para & "%' OR Customer.Customer_name2 like '%" & sitei_para & "%' ) ) "
                        End If
                    End If

                    '住所
                Case "2"
                    sitei_para = txt_sitei.Text.Replace("'", "''")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then        '依頼主
                            ' The three address parts are joined before matching, so a term that
                            ' runs across two parts, such as the end of add1 and the start of
                            ' add2, still matches.
                            sub_string = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3 like '%" & sitei_para & "%') "
                        ElseIf is_custkbn = "3" Then    '届け先
                            sub_string = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3 like '%" & sitei_para & "%') "
                        Else
                            sub_string = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_add1 + Customer_add2 + Customer_add3 like '%" & sitei_para & "%') "
                        End If

                    End If

                    '送り状種別
                Case "3"
                    ' DentypeList is read by the combo's selected index, so its entries must stay
                    ' in the same order as the combo items.
                    sitei_para = DentypeList(cbo_dentype.SelectedIndex)
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then
                            ' Exit Sub here ends ue_query without running any query, so the grid
                            ' keeps its previous rows; the same happens for every combination
                            ' below marked as doing nothing.
                            Exit Sub    '依頼主ならなにもなし
                        ElseIf is_custkbn = "3" Then    '届け先

                            sub_string = "and ( Buy_detail.dentype = '" & sitei_para & "' ) "
                        Else
                            Exit Sub    '請求先ならなにもなし
                        End If

                    End If

                    '適用CD
                Case "4"
                    ' The applied code comes from the combo text, not its index, and is matched as
                    ' a partial string.
                    sitei_para = cbo_tekiyo.Text.Replace("'", "''")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then
                            Exit Sub    '依頼主ならなにもなし
                        ElseIf is_custkbn = "3" Then    '届け先
                            sub_string = "and ( Buy_detail.tekiyo_cd like '%" & sitei_para & "%') "
                        Else
                            Exit Sub    '請求先ならなにもなし
                        End If

                    End If

                    'カナ
                Case "5"
                    sitei_para = txt_sitei.Text.Replace("'", "''")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then            '依頼主
                            sub_string = "and ( buy.Customer_kana like '%" & sitei_para & "%') "
                        ElseIf is_custkbn = "3" Then        '届け先
                            sub_string = "and ( Buy_detail.Customer_kana like '%" & sitei_para & "%') "
                        Else
                            sub_string = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_kana like '%" & sitei_para & "%') "
                        End If

                    End If

                    'TEL
                Case "6"
                    sitei_para = txt_sitei.Text.Replace("'", "''")
                    ' Hyphens are removed from the term and, through replace, from each stored
                    ' number, so "03-1234" and "031234" find the same rows across the phone,
                    ' mobile and second phone columns.
                    sitei_para = sitei_para.Replace("-", "")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then
                            sub_string = "and ( (replace( Buy.Customer_tel, '-','' ) like '%" & sitei_para & "%') or ( replace(Buy.Customer_keitai, '-','' ) like '%" & sitei_para & "%') or "
                            sub_string = sub_string & "( replace(Buy.Customer_tel2, '-','' ) like '%" & sitei_para & "%') ) "
                        ElseIf is_custkbn = "3" Then
                            sub_string = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%" & sitei_para & "%') or ( replace( Buy_detail.Customer_keitai, '-','' ) like '%" & sitei_para & "%') or "
                            sub_string = sub_string & "( replace(Buy_detail.Customer_tel2, '-','' ) like '%" & sitei_para & "%') ) "
                        Else
                            sub_string = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( replace(Customer_tel,'-','') like '%" & sitei_para & "%' or replace( Customer_keitai,'-','' ) like '%" & sitei_para & "%' or "
                            sub_string = sub_string & "replace( Customer_tel2,'-','' ) like '%" & sitei_para & "%' ) ) "
                        End If

                    End If

                    '発送予定
                Case "7"
                    '発送予定日
                    Try
                        ' Both dates are parsed before the customer type is checked, so a bad date
                        ' is reported even for types that then add no condition; only type "3"
                        ' filters haitatsu_kibo_dt.
                        dttemp = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Exit Sub
                    End Try
                    Try
                        dt_work = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukee.Focus()
                        Exit Sub
                    End Try

                    If is_custkbn = "2" Then
                        Exit Sub    '依頼主ならなにもなし
                    ElseIf is_custkbn = "3" Then

                        sub_string = "and ( Buy_detail.haitatsu_kibo_dt between '" & dttemp.ToString("yyyy/MM/dd") & "' and  '" & dt_work.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Sub    '請求先ならなにもなし
                    End If

                    '内容
                Case "8"
                    ' Only the requester type searches the order remarks in buy.biko; the other
                    ' types end the search.
                    sitei_para = txt_sitei.Text.Replace("'", "''")
                    If sitei_para = "" = False Then
                        If is_custkbn = "2" Then

                            sub_string = "and ( buy.biko like '%" & sitei_para & "%') "

                        ElseIf is_custkbn = "3" Then
                            Exit Sub
                        Else
                            Exit Sub    '請求先ならなにもなし
                        End If
                    End If
                    '伝票№
                Case "9"
                    ' The slip-number range defaults to 0 through 9999999; for example, "120" in
                    ' the first box and an empty second box give between 120 and 9999999, because
                    ' an unreadable second box leaves noEd at its initial value.
                    Dim noSt As Long = 0        '伝票№～伝票№
                    Dim noEd As Long = 9999999
                    Try
                        noSt = Convert.ToInt64(txt_no1.Text)
                    Catch ex As Exception
                        noSt = 0
                    End Try
                    Try
                        noEd = Convert.ToInt64(txt_no2.Text)
                    Catch ex As Exception
                        If noEd = Nothing Then
                            noEd = 9999999
                        End If
                    End Try

                    ' Types "2" and "4" compare the header Denno and others the detail Denno; the
                    ' join makes these equal, and the numbers are written without quotes.
                    If is_custkbn = "2" Or is_custkbn = "4" Then
                        sub_string = " and ( buy.Denno between " & noSt.ToString & " and  " & noEd.ToString & " )"
                    Else
                        sub_string = " and ( Buy_detail.Denno between " & noSt.ToString & " and  " & noEd.ToString & " )"
                    End If

                    'お届け希望日
                Case "10"
                    Try
                        dttemp = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Exit Sub
                    End Try
                    Try
                        dt_work = Convert.ToDateTime(cmnf.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukee.Focus()
                        Exit Sub
                    End Try

                    If is_custkbn = "2" Then
                        Exit Sub    '依頼主ならなにもなし
                    ElseIf is_custkbn = "3" Then

                        ' Type 10 filters Buy_detail.yotei_dt with the same two dates, formatted
                        ' yyyy/MM/dd; other customer types end the search.
                        sub_string = "and ( Buy_detail.yotei_dt between '" & dttemp.ToString("yyyy/MM/dd") & "' and  '" & dt_work.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Sub    '請求先ならなにもなし
                    End If

            End Select
        End If

        '品種検索がチェックされていた場合
        If rb_syohin.Checked = True Then

            ' The product filter is added to whatever condition was built above, so both apply; a
            ' row matches if the product is in any of its three slots.
            Dim spara As String = ""

            If cmb_syohin.SelectedIndex >= 0 Then
                ' SyohinList is read by the combo's selected index, and no selection (-1) adds no
                ' filter.
                spara = SyohinList.Item(cmb_syohin.SelectedIndex)

                If spara <> "" Then
                    sub_string = sub_string & " AND ( buy_detail.syohin_id1 = '" + spara + "' or buy_detail.syohin_id2 = '" + spara + "' or buy_detail.syohin_id3 = '" + spara + "')"
                End If
            End If
        End If

        '品分検索がチェックされていた場合
        If rb_syobun.Checked = True Then

            Dim spara As String = ""

            If cmb_syobun.SelectedIndex >= 0 Then
                ' The product-class filter uses the ms1 to ms3 joins, so a row matches when any of
                ' its three products belongs to the class at this index of SyobunList.
                spara = SyobunList.Item(cmb_syobun.SelectedIndex)

                If spara <> "" Then
                    sub_string = sub_string & " AND ( ms1.hinsyu_cd = '" + spara + "' or ms2.hinsyu_cd = '" + spara + "' or ms3.hinsyu_cd = '" + spara + "')"
                End If
            End If
        End If

        ' Final order of pieces: joins and print-state filter, date range, sub_string conditions,
        ' then ORDER BY.
        sqlstring = sqlstring & sub_string & order_str

        '''''''''''''''''''''''''''
        'データ取得
        '''''''''''''''''''''''''''
        Dim cnOpen As New OleDb.OleDbConnection     'コネクション定義

        ' A False return ends the search before the grid is cleared.
        If cmn.modMSSSql.MSSSqlConnect(cnOpen, True) = False Then
            Exit Sub
        End If

        Using cm As New OleDb.OleDbCommand()
            'OleDb,CommandオブジェクトにOleDb,Connectionオブジェクトを設定します
            cm.Connection = cnOpen

            'データベース接続オープン
            cnOpen.Open()

            'SQL文
            cm.CommandText = sqlstring

            '表示クリア
            fps_list.ActiveRowIndex = 0
            ' RowCount is set to 0 so results replace the old rows; the grid stays empty when the
            ' query returns nothing.
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            '処理中マウスカーソル
            Me.Cursor = Cursors.WaitCursor

            ' lrow is the index of the next grid row; one row is inserted there for each record
            ' read.
            Dim lrow As Integer = 0
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader()
                ' Layout is suspended while rows are added and resumed once the reader and command
                ' are done.
                fp_list.SuspendLayout()
                '取得したデータをスプレッドへ反映
                If dr.HasRows Then
                    ' Values are written straight into the sheet's data model instead of through
                    ' cell objects.
                    Dim rs As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    'レコード分スプレッドへデータセット

                    '１レコード
                    Do While dr.Read
                        rs.AddRows(lrow, 1)

                        ' Ids are zero-padded for display, e.g. kanri_no 42 becomes "000042", and
                        ' Denno 1234 with sort_no 5 becomes "001234-005" in column 1.
                        rs.SetValue(lrow, 0, dr("kanri_no").ToString.PadLeft(6, "0"))           '管理№0
                        rs.SetValue(lrow, 1, dr("Denno").ToString.PadLeft(6, "0") & "-" & dr("sort_no").ToString.PadLeft(3, "0"))       '伝票№－内行№1
                        rs.SetValue(lrow, 2, BlankCheckValue(dr("todoke_name"), TypeS.Str))               '届先名2
                        rs.SetValue(lrow, 3, BlankCheckValue(dr("todoke_tel"), TypeS.Str))                '届先電話3
                        ' An empty inquiry number is stored as Nothing so the cell is blank rather
                        ' than an empty string; this is column 4, the one made active after
                        ' loading.
                        If dr("den_toiawase").ToString = Nothing OrElse dr("den_toiawase").ToString = "" Then
                            rs.SetValue(lrow, 4, Nothing)   '伝票問合せ4
                        Else
                            rs.SetValue(lrow, 4, BlankCheckValue(dr("den_toiawase"), TypeS.Str))        '伝票問合せ4
                        End If
                        rs.SetValue(lrow, 5, BlankCheckValue(dr("print_dt"), TypeS.Str))                '印刷日5
                        rs.SetValue(lrow, 6, BlankCheckValue(dr("den_name"), TypeS.Str))                '送り状種類6
                        rs.SetValue(lrow, 7, BlankCheckValue(dr("irai_name"), TypeS.Str))               '依頼主7
                        rs.SetValue(lrow, 8, BlankCheckValue(dr("syohin_name1"), TypeS.Str))               '品名8
                        rs.SetValue(lrow, 9, BlankCheckValue(dr("Syohin_su1"), TypeS.Num))              '個数9
                        rs.SetValue(lrow, 10, BlankCheckValue(dr("print_su"), TypeS.Num))              'ラベル枚数10
                        ' A null date converts to "", which VB treats as equal to Nothing, so the
                        ' cell is left unset instead of receiving DBNull.
                        If dr("haitatsu_kibo_dt").ToString <> Nothing Then
                            rs.SetValue(lrow, 11, dr("haitatsu_kibo_dt"))   'お届け希望日11
                        End If
                        rs.SetValue(lrow, 12, BlankCheckValue(dr("tekiyo_cd"), TypeS.Str))               '適用12
                        ' The billing number is padded to six digits like the other ids.
                        rs.SetValue(lrow, 13, BlankCheckValue(dr("seikyu_cd"), TypeS.Str).ToString.PadLeft(6, "0"))               '請求先№13
                        rs.SetValue(lrow, 14, BlankCheckValue(dr("seikyu_name"), TypeS.Str))            '請求先名14(administrator要)
                        rs.SetValue(lrow, 15, BlankCheckValue(dr("syohin_name2"), TypeS.Str))           '品名２
                        rs.SetValue(lrow, 16, BlankCheckValue(dr("syohin_su2"), TypeS.Num))              '個数
                        rs.SetValue(lrow, 17, BlankCheckValue(dr("syohin_name3"), TypeS.Str))           '品名3
                        rs.SetValue(lrow, 18, BlankCheckValue(dr("syohin_su3"), TypeS.Num))              '個数

                        ' Columns 19 to 23 keep the raw key values (registration date, Denno,
                        ' sort_no, row_no) that tie the grid row back to its Print_status row, and
                        ' column 22 starts at "0".
                        rs.SetValue(lrow, 19, dr("den_toroku_dt"))           '伝票登録日19
                        rs.SetValue(lrow, 20, dr("Denno"))           '伝票№20
                        rs.SetValue(lrow, 21, dr("sort_no"))           'インクリメント用付加内行№21
                        rs.SetValue(lrow, 22, "0")           '押しているボタンのタグ情報22
                        rs.SetValue(lrow, 23, dr("row_no"))           '登録テーブル内行番号
                        rs.SetValue(lrow, 24, dr("syobun1"))           '品種コード
                        rs.SetValue(lrow, 25, dr("syobun2"))           '品種コード
                        rs.SetValue(lrow, 26, dr("syobun3"))           '品種コード
                        rs.SetValue(lrow, 27, dr("gyosya"))

                        lrow = lrow + 1
                    Loop

                    ' The cursor moves to the inquiry number of the first row only when at least
                    ' one record was read.
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 4)

                End If
            End Using

        End Using

        ' The connection is closed once the reader and command Using blocks have ended.
        If cnOpen.State = ConnectionState.Open Then
            cnOpen.Close()
        End If

        ' ResumeLayout(True) lays out all rows added while layout was suspended.
        fp_list.ResumeLayout(True)

        ''フォーカス
        fp_list.Select()
        fp_list.Focus()

        ''処理中マウスカーソル終了
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Checking the month-range option enables the year and month boxes and disables the date boxes
    ''' and their calendar buttons.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged

        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True
        dtp_s.Enabled = False
        dtp_e.Enabled = False
        cb_uke_calendars.Enabled = False
        cb_uke_calendare.Enabled = False

    End Sub

    ''' <summary>
    ''' Checking the date-box option reverses the enabled state set by rb_dt1_CheckedChanged.
    ''' </summary>
    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged

        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True
        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True

    End Sub

End Class
