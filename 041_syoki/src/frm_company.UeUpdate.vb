' Saves, loads and deletes company rows in m_company, moving values between the form's text boxes,
' combo boxes and radio buttons and the table's columns. ue_update reads the controls, then
' inserts a new row when is_dbcd is empty or updates the row keyed by is_dbcd, and afterwards runs
' several follow-up routines and re-records the change-check baseline. ue_query fills the controls
' from the matching row and sets is_dbcd plus the bank and postal flag fields. ue_delete refuses
' code "001", removes a saved row only after two confirmations and then reloads a company.
' DoubleChack reports whether a typed code is still free, and is_dbcd is the shared state that
' decides insert versus update and which row is deleted.
Imports cmn

Partial Public Class Frm_company

    Inherits Form
    Implements cls.If_plugin

#Region "Updateメソッド"
    ''' <summary>
    ''' Collects every input, writes it to m_company and then runs the shared follow-up steps. An
    ''' early Exit Sub (failed pre-check, bad month, failed SQL) skips those steps and the success
    ''' message, so the change-check baseline is not re-recorded either.
    ''' </summary>
    Private Sub ue_update()

        Dim i As Integer
        Dim company_cd As String
        Dim company_name As String
        Dim daihyo_name As String
        Dim company_zip As String
        Dim company_add1 As String
        Dim company_add2 As String
        Dim company_tel As String
        Dim company_fax As String
        Dim company_email As String
        Dim company_bank As String
        Dim company_bank_branch As String
        Dim company_bankaccount_name As String
        Dim company_bankaccount_no As String
        Dim company_yubinaccount_name As String
        Dim company_yubinaccount_no As String
        Dim customer_nyukin As String
        Dim hasusyori_kbn As String
        Dim tax_kbn As String
        Dim lcd As String
        Dim rcd As String
        Dim sql As String
        Dim season_dt As String
        ' Stays at the Decimal default of 0 when the entered rate is zero, because it is assigned
        ' only inside the non-zero branch below.
        Dim tax_rates As Decimal
        Dim lc_tax_rates As String
        Dim company_bank2 As String
        Dim company_bank_branch2 As String
        Dim company_bankaccount_name2 As String
        Dim company_bankaccount_no2 As String
        Dim company_yubinaccount_name2 As String
        Dim company_yubinaccount_no2 As String

        ' 更新前の処理
        If ue_preupdate() = False Then
            ' A False from ue_preupdate abandons the save before any control is read.
            Exit Sub
        End If

        ' 会社コード
        company_cd = txt_compny_cd.Text
        ' 会社名
        company_name = txt_company_name.Text
        '代表者名
        daihyo_name = txt_daihyo_name.Text
        company_zip = txt_company_zip.Text
        ' The stored zip holds digits only, so "123-4567" is written as "1234567".
        company_zip = company_zip.Replace("-", "")
        ' 住所_1
        company_add1 = txt_company_add1.Text
        ' 住所_2
        company_add2 = txt_company_add2.Text
        '電話番号
        company_tel = txt_company_tel.Text
        'FAX番号
        company_fax = txt_company_fax.Text
        'E-mail
        company_email = txt_company_email.Text
        ' The box holds year and month only, and appending "/01" turns "YYYY/MM" into the first
        ' day of that month. A blank box leaves season_dt as Nothing, and it is passed on that
        ' way.
        If txt_season_dt.Text = "" Then
            season_dt = Nothing
        Else
            season_dt = txt_season_dt.Text & "/01"
        End If


        Try
            ' This is only a parse check, and the converted value is discarded. Convert.ToDateTime
            ' returns DateTime.MinValue for a Nothing string, so a blank month passes. Text that
            ' is not a valid year and month shows the message and ends the save with nothing
            ' written.
            Dim dt As Date = Convert.ToDateTime(season_dt)
        Catch ex As Exception

            MessageBox.Show("日付の指定が無効です")
            Exit Sub
        End Try
        '消費税率
        If Not CDec(cmnModule.BlankCheckValue(txt_tax_rates.Text, cmnModule.TypeS.Num)) = 0 Then
            ' The rate is entered as a percentage and stored as a fraction, so "8" becomes 0.08.
            ' ue_query multiplies it back by 100 for display.
            tax_rates = CDec(cmnModule.BlankCheckValue(txt_tax_rates.Text, cmnModule.TypeS.Num)) / 100
        End If

        ' A checked rb_outtax is stored as "0" and every other state as "1". ue_query reverses
        ' this by checking only for "0".
        If rb_outtax.Checked = True Then
            tax_kbn = "0"
        Else
            tax_kbn = "1"
        End If
        '消費税処理区分
        hasusyori_kbn = cbo_hasusyori_kbn.SelectedValue.ToString

        'lcd
        lcd = txt_lcd.Text
        'rcd
        rcd = txt_rcd.Text
        '銀行１
        bank_flg1 = CInt(cbx_company_bank_flg.SelectedIndex.ToString)
        '銀行名
        company_bank = txt_company_bank.Text
        '支店名
        company_bank_branch = txt_company_bank_branch.Text
        '口座名義_1
        company_bankaccount_name = txt_company_bankaccount_name.Text
        '口座番号_1
        company_bankaccount_no = txt_company_bankaccount_no.Text

        '銀行2
        bank_flg2 = CInt(cbx_company_bank_flg2.SelectedIndex.ToString)
        '銀行2銀行名
        company_bank2 = txt_company_bank2.Text
        '銀行2支店名
        company_bank_branch2 = txt_company_bank_branch2.Text
        '銀行2口座名義
        company_bankaccount_name2 = txt_company_bankaccount_name2.Text
        '銀行2口座番号
        company_bankaccount_no2 = txt_company_bankaccount_no2.Text

        '郵便1
        yubin_flg1 = CInt(cbx_company_yubinaccount_flg.SelectedIndex.ToString)
        '郵便口座名義_1
        company_yubinaccount_name = txt_company_yubinaccount_name.Text
        '郵便口座番号_1
        company_yubinaccount_no = txt_company_yubinaccount_no.Text

        '郵便2
        yubin_flg2 = CInt(cbx_company_yubinaccount_flg2.SelectedIndex.ToString)
        '郵便口座名義_2
        company_yubinaccount_name2 = txt_company_yubinaccount_name2.Text
        '郵便口座番号_2
        company_yubinaccount_no2 = txt_company_yubinaccount_no2.Text

        ' 入金
        customer_nyukin = ListNyukin(Math.Max(cbo_ini_nyukin.SelectedIndex, 0))

        ' Thirty-five slots (indices 0 to 34) fit the insert's 35 placeholders, while the update
        ' fills only indices 0 to 31. The loop below leaves any unused slot as an empty string
        ' rather than Nothing.
        Dim paramname(34) As String
        Dim paramval(34) As String
        For i = 0 To paramname.GetUpperBound(0)
            paramname(i) = ""
            paramval(i) = ""
        Next

        ' String comparison with Nothing is also True for "", so an empty is_dbcd means the shown
        ' company has not been saved yet and a row is inserted. Otherwise the existing row is
        ' updated.
        If is_dbcd = Nothing Then

            ' The ? placeholders carry no names, so paramval entries 0 to 34 below must follow
            ' exactly this column order. Adding a column means adding a ?, enlarging both arrays
            ' and shifting the indices.
            sql = " Insert Into m_company ( company_cd, company_name, daihyo_name, company_zip, company_add1, " & vbCrLf
            sql = sql & "company_add2, company_tel, company_fax, company_email, company_bank, company_bank_branch, " & vbCrLf
            sql = sql & "company_bankaccount_name, company_bankaccount_no, company_yubinaccount_name, " & vbCrLf
            sql = sql & "company_yubinaccount_no, hasusyori_kbn, tax_rates, season_dt, lcd, rcd, colorcd, " & vbCrLf
            sql = sql & "Customer_nyukin, toroku_dt, koshin_dt, tax_kbn, company_bank_flg, company_bank_flg2, company_bank2, " & vbCrLf
            sql = sql & "company_bank_branch2, company_bankaccount_name2, company_bankaccount_no2, company_yubinaccount_flg, " & vbCrLf
            sql = sql & "company_yubinaccount_flg2, company_yubinaccount_name2, company_yubinaccount_no2 ) " & vbCrLf
            sql = sql & "Values ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
            sql = sql & "?, ?, ?, ?, ?, ?, ?, ? )"

            ' 会社コード
            paramname(0) = "@company_cd"
            ' The company code is written as a column only on insert; the update branch uses it
            ' solely as the WHERE key.
            paramval(0) = company_cd
            ' 会社名
            paramname(1) = "@company_name"
            paramval(1) = company_name
            '代表者名
            paramname(2) = "@daihyo_name"
            paramval(2) = daihyo_name
            ' 郵便番号
            paramname(3) = "@company_zip"
            paramval(3) = company_zip
            ' 住所_1
            paramname(4) = "@company_add1"
            paramval(4) = company_add1
            ' 住所_2
            paramname(5) = "@company_add2"
            paramval(5) = company_add2
            '電話番号
            paramname(6) = "@company_tel"
            paramval(6) = company_tel
            'FAX番号
            paramname(7) = "@company_fax"
            paramval(7) = company_fax
            'E-mail
            paramname(8) = "@company_email"
            paramval(8) = company_email
            '銀行名
            paramname(9) = "@company_bank"
            paramval(9) = company_bank
            '支店名
            paramname(10) = "@company_bank_branch"
            paramval(10) = company_bank_branch
            '口座名義_1
            paramname(11) = "@company_bankaccount_name"
            paramval(11) = company_bankaccount_name
            '口座番号_1
            paramname(12) = "@company_bankaccount_no"
            paramval(12) = company_bankaccount_no
            '郵便口座名義_1
            paramname(13) = "@company_yubinaccount_name"
            paramval(13) = company_yubinaccount_name
            '郵便口座番号_1
            paramname(14) = "@company_yubinaccount_no"
            paramval(14) = company_yubinaccount_no
            '消費税処理区分
            paramname(15) = "@hasusyori_kbn"
            paramval(15) = hasusyori_kbn
            '消費税率
            paramname(16) = "@tax_rates"
            ' A zero or blank rate reaches here as Decimal 0 and is sent as "0".
            paramval(16) = tax_rates.ToString


            paramname(17) = "@season_dt"
            ' This is Nothing when the month box was blank, otherwise a "YYYY/MM/01" string.
            paramval(17) = season_dt
            'lcd
            paramname(18) = "@lcd"
            paramval(18) = lcd
            'rcd
            paramname(19) = "@rcd"
            paramval(19) = rcd
            '基本色コード
            paramname(20) = "@colorcd"
            ' A fixed colour code is set only at insert, and the update statement never touches
            ' colorcd.
            paramval(20) = "67108864"
            ' 入金
            paramname(21) = "@Customer_nyukin"
            ' customer_nyukin is taken from ListNyukin at the combo's index, and Math.Max turns
            ' "no selection" (-1) into the first entry. The update statement has no
            ' Customer_nyukin column, so this value goes through this SQL only on insert.
            paramval(21) = customer_nyukin
            '登録日
            paramname(22) = "@toroku_dt"
            ' Registration and update stamps use the same local-time format but come from two
            ' separate Now calls, so they can differ by the time elapsed between them.
            paramval(22) = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
            '更新日
            paramname(23) = "@koshin_dt"
            paramval(23) = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' 消費税区分
            paramname(24) = "@tax_kbn"
            paramval(24) = tax_kbn
            '銀行1
            paramname(25) = "@company_bank_flg"
            ' bank_flg1 is a form-level field holding the combo's selected index, and it is also
            ' set by ue_query. Storing it in the String array turns it into its digits, so index 1
            ' becomes "1"; the other three flag slots work the same way.
            paramval(25) = bank_flg1
            '銀行2
            paramname(26) = "@company_bank_flg2"
            paramval(26) = bank_flg2
            '銀行2銀行名
            paramname(27) = "@company_bank2"
            paramval(27) = company_bank2
            '銀行2支店名
            paramname(28) = "@company_bank_branch2"
            paramval(28) = company_bank_branch2
            '銀行2口座名義
            paramname(29) = "@company_bankaccount_name2"
            paramval(29) = company_bankaccount_name2
            '銀行2口座番号
            paramname(30) = "@company_bankaccount_no2"
            paramval(30) = company_bankaccount_no2

            '郵便1
            paramname(31) = "@company_yubinaccount_flg"
            paramval(31) = yubin_flg1
            '郵便2
            paramname(32) = "@company_yubinaccount_flg2"
            paramval(32) = yubin_flg2
            '郵便口座名義_2
            paramname(33) = "@company_yubinaccount_name2"
            paramval(33) = company_yubinaccount_name2
            '郵便口座番号_2
            paramname(34) = "@company_yubinaccount_no2"
            ' After this last slot the insert runs, and on failure the sub exits. On success
            ' is_dbcd takes the new code and the code box is disabled, so the next save takes the
            ' update path for the same key.
            paramval(34) = company_yubinaccount_no2

            '実行
            If modMSSSql.ParmExecute(sql, paramname, paramval, True) = False Then Exit Sub

            'キーコード項目に設定
            is_dbcd = company_cd
            'キーコード操作不可
            txt_compny_cd.Enabled = False
        Else
            ' 変更があった場合のみ
            If CheckEdit(pnl_main) = False Or CheckEdit(GroupBox1) = False Or CheckEdit(GroupBox2) = False Or CheckEdit(GroupBox3) = False Then

                ' Runs only when at least one of the four containers gets False from CheckEdit.
                ' With no such result no SQL runs, yet the follow-up steps after this block still
                ' execute. toroku_dt, colorcd and Customer_nyukin are not part of this statement.
                sql = " Update m_company set company_name = ?, daihyo_name = ?, company_zip = ?, " & vbCrLf
                sql = sql & "company_add1 = ?, company_add2 = ?, company_tel = ?, company_fax = ?, " & vbCrLf
                sql = sql & "company_email = ?, company_bank = ?, company_bank_branch = ?, " & vbCrLf
                sql = sql & "company_bankaccount_name = ?, company_bankaccount_no = ?, " & vbCrLf
                sql = sql & "company_yubinaccount_name = ?, company_yubinaccount_no = ?, " & vbCrLf
                sql = sql & "hasusyori_kbn = ?, tax_rates = ?, season_dt = ?, lcd = ?, rcd = ?, "
                sql = sql & "koshin_dt = ?, tax_kbn = ?, company_bank_flg = ?, company_bank_flg2 = ?, " & vbCrLf
                sql = sql & "company_bank2 = ?, company_bank_branch2 = ?, company_bankaccount_name2 = ?, " & vbCrLf
                sql = sql & "company_bankaccount_no2 = ?, company_yubinaccount_flg = ?, company_yubinaccount_flg2 = ?, " & vbCrLf
                sql = sql & "company_yubinaccount_name2 = ?, company_yubinaccount_no2 = ? " & vbCrLf

                ' The final ? is the key, so it takes index 31 after the thirty-one SET values. It
                ' is bound to is_dbcd, the code captured at load or insert, not to the code text
                ' box.
                sql = sql & "Where company_cd = ?"

                ' 会社名
                paramname(0) = "@company_name"
                paramval(0) = company_name
                '代表者名
                paramname(1) = "@daihyo_name"
                paramval(1) = daihyo_name
                ' 郵便番号
                paramname(2) = "@company_zip"
                paramval(2) = company_zip
                ' 住所_1
                paramname(3) = "@company_add1"
                paramval(3) = company_add1
                ' 住所_2
                paramname(4) = "@company_add2"
                paramval(4) = company_add2
                '電話番号
                paramname(5) = "@company_tel"
                paramval(5) = company_tel
                'FAX番号
                paramname(6) = "@company_fax"
                paramval(6) = company_fax
                'E-mail
                paramname(7) = "@company_email"
                paramval(7) = company_email
                '銀行名
                paramname(8) = "@company_bank"
                paramval(8) = company_bank
                '支店名
                paramname(9) = "@company_bank_branch"
                paramval(9) = company_bank_branch
                '口座名義_1
                paramname(10) = "@company_bankaccount_name"
                paramval(10) = company_bankaccount_name
                '口座番号_1
                paramname(11) = "@company_bankaccount_no"
                paramval(11) = company_bankaccount_no
                '郵便口座名義_1
                paramname(12) = "@company_yubinaccount_name"
                paramval(12) = company_yubinaccount_name
                '郵便口座番号_1
                paramname(13) = "@company_yubinaccount_no"
                paramval(13) = company_yubinaccount_no
                '消費税処理区分
                paramname(14) = "@hasusyori_kbn"
                paramval(14) = hasusyori_kbn
                '消費税率
                paramname(15) = "@tax_rates"
                paramval(15) = tax_rates.ToString
                paramname(16) = "@season_dt"
                paramval(16) = season_dt
                'lcd
                paramname(17) = "@lcd"
                paramval(17) = lcd
                'rcd
                paramname(18) = "@rcd"
                paramval(18) = rcd
                '更新日
                paramname(19) = "@koshin_dt"
                ' Only koshin_dt is refreshed here; toroku_dt keeps the value written at insert.
                paramval(19) = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                ' 消費税区分
                paramname(20) = "@tax_kbn"
                paramval(20) = tax_kbn
                '銀行1
                paramname(21) = "@company_bank_flg"
                paramval(21) = bank_flg1
                '銀行2
                paramname(22) = "@company_bank_flg2"
                paramval(22) = bank_flg2
                '銀行2銀行名
                paramname(23) = "@company_bank2"
                paramval(23) = company_bank2
                '銀行2支店名
                paramname(24) = "@company_bank_branch2"
                paramval(24) = company_bank_branch2
                '銀行2口座名義
                paramname(25) = "@company_bankaccount_name2"
                paramval(25) = company_bankaccount_name2
                '銀行2口座番号
                paramname(26) = "@company_bankaccount_no2"
                paramval(26) = company_bankaccount_no2
                '郵便1
                paramname(27) = "@company_yubinaccount_flg"
                paramval(27) = yubin_flg1
                '郵便2
                paramname(28) = "@company_yubinaccount_flg2"
                paramval(28) = yubin_flg2
                '郵便口座名義_2
                paramname(29) = "@company_yubinaccount_name2"
                paramval(29) = company_yubinaccount_name2
                '郵便口座番号_2
                paramname(30) = "@company_yubinaccount_no2"
                paramval(30) = company_yubinaccount_no2
                ' キー
                paramname(31) = "@company_cd"
                ' Slots 32 to 34 keep the empty strings from the initial loop and have no matching
                ' placeholder in this statement.
                paramval(31) = is_dbcd

                '実行
                If modMSSSql.ParmExecute(sql, paramname, paramval, True) = False Then Exit Sub
            End If
        End If

        '2014/04/28修正
        SetGlovalValiable()

        ' These follow-ups, together with SetGlovalValiable just above, run after every save that
        ' got this far. That includes saves where no change was found and no SQL ran.
        InsertCustZero()

        UpdNyukin()

        InsertCtrlToiawase()

        ' Re-records the four containers after the write, so the next CheckEdit compares against
        ' what was just saved. Without it, the next save would still compare against the values
        ' loaded earlier.
        CheckOrginal(pnl_main)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)

        Call cmnModule.sWaitTime(1000, "保存しました")

    End Sub
#End Region

#Region "Queryメソッド"
    ''' <summary>
    ''' Loads the m_company row whose code is cd into the controls and records is_dbcd and the four
    ''' flag fields from it. It then calls SetAccountNo/SetAccountNo2 for non-blank postal account
    ''' numbers and resets the change-check baseline. A failed SELECT leaves everything unchanged.
    ''' When no row matches, the controls keep their previous content but the baseline is still
    ''' re-recorded.
    ''' </summary>
    Private Sub ue_query(ByVal cd As String)

        Dim ds As New DataSet
        Dim i As Integer
        Dim strSQL As String
        Dim dr As DataRow

        strSQL = "SELECT company_cd, company_name, daihyo_name, company_zip, company_add1, company_add2, " & vbCrLf
        strSQL = strSQL & "company_tel, company_fax, company_email, company_bank, company_bank_branch, company_bankaccount_name, " & vbCrLf
        strSQL = strSQL & "company_bankaccount_no, company_yubinaccount_name, company_yubinaccount_no, hasusyori_kbn, tax_rates, " & vbCrLf
        strSQL = strSQL & "season_dt, ini_dentype, Customer_nyukin, lcd, rcd, tax_kbn, company_bank_flg, company_bank_flg2, " & vbCrLf
        strSQL = strSQL & "company_bank2, company_bank_branch2, company_bankaccount_name2, company_bankaccount_no2, " & vbCrLf
        strSQL = strSQL & "company_yubinaccount_flg, company_yubinaccount_flg2, company_yubinaccount_name2, company_yubinaccount_no2 " & vbCrLf
        ' cd is embedded as a literal with each single quote doubled, so a'b becomes 'a''b'.
        strSQL = strSQL & "FROM m_company WHERE company_cd = '" & Replace(cd, "'", "''") & "'"

        If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
            Exit Sub
        End If

        i = 0

        ' Every matched row is applied in turn, so the last row's values are the ones left in the
        ' controls.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                '会社コード
                is_dbcd = dr.Item("company_cd").ToString
                txt_compny_cd.Text = dr.Item("company_cd").ToString
                ' Disabling the code box after a load keeps the key fixed, the same as after an
                ' insert in ue_update.
                txt_compny_cd.Enabled = False
                '会社名
                txt_company_name.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_name"), cmnModule.TypeS.Str))
                '代表者名
                txt_daihyo_name.Text = CStr(cmnModule.BlankCheckValue(dr.Item("daihyo_name"), cmnModule.TypeS.Str))
                '郵便番号
                txt_company_zip.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_zip"), cmnModule.TypeS.Str))
                txt_company_zip.Select()
                '住所_1
                txt_company_add1.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_add1"), cmnModule.TypeS.Str))
                '住所_2
                txt_company_add2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_add2"), cmnModule.TypeS.Str))
                '電話番号
                txt_company_tel.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_tel"), cmnModule.TypeS.Str))
                'FAX番号
                txt_company_fax.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_fax"), cmnModule.TypeS.Str))
                'E-mail
                txt_company_email.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_email"), cmnModule.TypeS.Str))
                ' DBNull.ToString returns "", and "" compared with Nothing is True, so a null
                ' column clears the fiscal-month field.
                If dr.Item("season_dt").ToString <> Nothing Then
                    ' The stored date is shown as year and two-digit month, so month 4 shows as
                    ' "04". The day is dropped, and ue_update adds "/01" back on save.
                    Dim season_dt As Date = CDate(dr.Item("season_dt").ToString)

                    txt_season_dt.Text = season_dt.Year.ToString & "/" & season_dt.Month.ToString("00")
                Else
                    txt_season_dt.Text = ""
                End If
                '消費税率
                If dr.Item("tax_rates").ToString = Nothing Then
                    ' A null rate shows 5; otherwise the stored fraction is scaled back, so 0.08 *
                    ' 100 = 8. CInt rounds halves to even, so 0.085 would show as 8.
                    txt_tax_rates.Text = "5"
                Else
                    txt_tax_rates.Text = CInt(dr.Item("tax_rates") * 100).ToString
                End If
                txt_tax_rates.Select()
                ' 消費税区分
                If dr.Item("tax_kbn").ToString = Nothing Then
                    ' Null, or any value other than "0", selects rb_intax; only "0" selects
                    ' rb_outtax.
                    rb_intax.Checked = True
                Else
                    If dr.Item("tax_kbn").ToString = "0" Then
                        rb_outtax.Checked = True
                    Else
                        rb_intax.Checked = True
                    End If
                End If
                '消費税処理区分
                If dr.Item("hasusyori_kbn").ToString = Nothing Then
                    ' A null value selects the first item; otherwise the item whose value equals
                    ' the stored text is selected.
                    cbo_hasusyori_kbn.SelectedIndex = 0
                Else
                    cbo_hasusyori_kbn.SelectedValue = cmnModule.BlankCheckValue(dr.Item("hasusyori_kbn"), cmnModule.TypeS.Str)
                End If
                'lcd
                txt_lcd.Text = CStr(cmnModule.BlankCheckValue(dr.Item("lcd"), cmnModule.TypeS.Str))
                'rcd
                txt_rcd.Text = CStr(cmnModule.BlankCheckValue(dr.Item("rcd"), cmnModule.TypeS.Str))
                '銀行１
                If dr.Item("company_bank_flg").ToString = Nothing Then
                    cbx_company_bank_flg.SelectedIndex = 0
                Else
                    ' A null flag selects the first entry. Otherwise the stored number is used
                    ' directly as the combo index, so the combo's item order must match the saved
                    ' values, which ue_update takes from SelectedIndex.
                    cbx_company_bank_flg.SelectedIndex = Convert.ToInt16(dr.Item("company_bank_flg"))
                End If
                ' The field mirrors the index just set; ue_update reads the combo again before
                ' saving, so the combo is what gets written.
                bank_flg1 = cbx_company_bank_flg.SelectedIndex
                ' 銀行名
                txt_company_bank.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bank"), cmnModule.TypeS.Str))
                '支店名
                txt_company_bank_branch.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bank_branch"), cmnModule.TypeS.Str))
                '口座名義_1
                txt_company_bankaccount_name.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bankaccount_name"), cmnModule.TypeS.Str))
                '口座番号_1
                txt_company_bankaccount_no.Text = Trim(CStr(cmnModule.BlankCheckValue(dr.Item("company_bankaccount_no"), cmnModule.TypeS.Str)))
                '銀行2
                If dr.Item("company_bank_flg2").ToString = Nothing Then
                    cbx_company_bank_flg2.SelectedIndex = 0
                Else
                    cbx_company_bank_flg2.SelectedIndex = Convert.ToInt16(dr.Item("company_bank_flg2"))
                End If
                bank_flg2 = cbx_company_bank_flg2.SelectedIndex
                '銀行2銀行名
                txt_company_bank2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bank2"), cmnModule.TypeS.Str))
                '銀行2支店名
                txt_company_bank_branch2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bank_branch2"), cmnModule.TypeS.Str))
                '銀行2口座名義
                txt_company_bankaccount_name2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_bankaccount_name2"), cmnModule.TypeS.Str))
                '銀行2口座番号
                txt_company_bankaccount_no2.Text = Trim(CStr(cmnModule.BlankCheckValue(dr.Item("company_bankaccount_no2"), cmnModule.TypeS.Str)))
                '郵便1
                If dr.Item("company_yubinaccount_flg").ToString = Nothing Then
                    cbx_company_yubinaccount_flg.SelectedIndex = 0
                Else
                    cbx_company_yubinaccount_flg.SelectedIndex = Convert.ToInt16(dr.Item("company_yubinaccount_flg"))
                End If
                yubin_flg1 = cbx_company_yubinaccount_flg.SelectedIndex
                ' 郵便口座名義_1
                txt_company_yubinaccount_name.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_yubinaccount_name"), cmnModule.TypeS.Str))
                ' 郵便口座番号_1
                txt_company_yubinaccount_no.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_yubinaccount_no"), cmnModule.TypeS.Str))
                '郵便2
                If dr.Item("company_yubinaccount_flg2").ToString = Nothing Then
                    cbx_company_yubinaccount_flg2.SelectedIndex = 0
                Else
                    cbx_company_yubinaccount_flg2.SelectedIndex = Convert.ToInt16(dr.Item("company_yubinaccount_flg2"))
                End If
                yubin_flg2 = cbx_company_yubinaccount_flg2.SelectedIndex
                '郵便口座名義_2
                txt_company_yubinaccount_name2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_yubinaccount_name2"), cmnModule.TypeS.Str))
                '郵便口座番号_2
                txt_company_yubinaccount_no2.Text = CStr(cmnModule.BlankCheckValue(dr.Item("company_yubinaccount_no2"), cmnModule.TypeS.Str))

                '入力伝票タイプ
                If dr.Item("ini_dentype").ToString <> Nothing Then
                    ' IndexOf returns -1 for a value missing from ListDentype, and SelectedIndex
                    ' -1 leaves the combo with no selection. A null column leaves the previous
                    ' selection as it was.
                    cbo_ini_dentype.SelectedIndex = ListDentype.IndexOf(dr.Item("ini_dentype").ToString)
                End If
                ' 前月消化入金
                If dr.Item("Customer_nyukin").ToString <> Nothing Then
                    ' A match is used as is only when it lies after the first list position. A
                    ' match at position 0, or no match, selects the position of "001" instead, and
                    ' a null column leaves the combo unchanged.
                    If ListNyukin.IndexOf(dr.Item("Customer_nyukin").ToString) > 0 Then
                        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf(dr.Item("Customer_nyukin").ToString)
                    Else
                        '空白で見つからない場合
                        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf("001")
                    End If
                End If

            Next
        End If

        '郵便番号変更
        If Not txt_company_yubinaccount_no.Text = "" Then
            ' These calls sit after the loop, so they run whenever the boxes hold text, even when
            ' no row was found.
            SetAccountNo()
        End If
        If Not txt_company_yubinaccount_no2.Text = "" Then
            SetAccountNo2()
        End If

        ' 変更チェック用
        CheckOrginal(pnl_main)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)

        ' Focus ends on the company name box, after the earlier Select calls on the zip and
        ' tax-rate boxes.
        txt_company_name.Select()

    End Sub
#End Region

#Region "Deleteメソッド"

    ''' <summary>
    ''' Code "001" is refused before any question is asked. An unsaved form is confirmed once and
    ''' reloads the company in Mod_variable.ClsGloval.gs_company without touching the table. A saved
    ''' company is confirmed twice, its row deleted, and "001" reloaded. SetGlovalValiable runs only
    ''' when neither dialog was declined and the delete did not fail.
    ''' </summary>
    Private Sub ue_delete()

        Dim ret As DialogResult
        Dim sql As String
        If is_dbcd = "001" Then
            MessageBox.Show("この会社は削除することはできません。", "確認")
            Exit Sub

        End If
        If is_dbcd = Nothing Then
            ' 新規の場合
            ret = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", "削除の確認", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' Both dialogs use Button2 as the default, so pressing Enter answers No and cancels.
            If ret = vbNo Then
                Exit Sub
            End If


            Call cmnModule.sWaitTime(1000, "削除しました")
            ' No row exists yet for an unsaved company, so nothing is deleted. Reloading
            ' gs_company overwrites the typed values and sets is_dbcd again when that row is
            ' found.
            ue_query(Mod_variable.ClsGloval.gs_company)
        Else


            ' 既存の場合
            ret = MessageBox.Show("現在表示している内容を削除します。よろしいですか？" & vbCrLf & _
                                    "※注文書データやお客様データは全て削除されます。", "削除の確認", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ret = vbNo Then
                Exit Sub
            End If
            ret = MessageBox.Show("本当に、よろしいですか？" & vbCrLf & _
                        "※１度削除したデータは元に戻すことは出来ないので注意して下さい。", "削除の確認", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ret = vbNo Then
                Exit Sub
            End If
            ' Deletes by is_dbcd with single quotes doubled, the same quoting ue_query uses.
            sql = " Delete From m_company Where company_cd = '" & Replace(is_dbcd, "'", "''") & "'"
            '実行
            If modMSSSql.MySqlDelete(sql, True) = False Then Exit Sub

            Call cmnModule.sWaitTime(1000, "削除しました")
            ' Reloads "001", the one code this method never deletes. When that row exists, this
            ' resets is_dbcd, the controls and the change baseline.
            ue_query("001")
        End If


        '2014/04/28修正
        SetGlovalValiable()

    End Sub

#End Region

#Region "DoubleCheckメソッド"
    ''' <summary>
    ''' Returns True only when no m_company row has the trimmed code in txt_compny_cd. An existing
    ''' row shows a message and returns False. A failed query also returns False, so False alone
    ''' does not tell which case happened.
    ''' </summary>
    Private Function DoubleChack() As Boolean

        Dim ds As New DataSet
        Dim i As Integer
        Dim sql As String
        Dim ls_cd As String = ""

        ' Leading and trailing spaces are removed before the lookup, so " 002 " is checked as
        ' "002".
        ls_cd = txt_compny_cd.Text.Trim()

        sql = "select * from m_company where company_cd = '" & Replace(ls_cd, "'", "''") & "'"

        If modMSSSql.MySqlSelect(sql, ds, True) = False Then
            Return False
        End If


        i = 0
        If ds.Tables(0).Rows.Count > 0 Then
            MessageBox.Show("入力されたコードは既に使用されています。", "確認")
            Return False
        Else
            Return True
        End If

    End Function
#End Region

End Class
