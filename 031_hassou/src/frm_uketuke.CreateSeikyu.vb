' Creates invoice data for the order shown on this form, and handles the receipt, calendar,
' customer-lookup and delivery-list buttons. ue_seikyu calls createseikyu, which stops if
' temp_seikyu already holds rows. Otherwise it refreshes buy_ from the header, picks or allocates
' an invoice number and registration timestamp, inserts one temp_seikyu row and stamps that number
' and timestamp on the buy row. It then opens the invoice detail dialog with the same pair and
' requeries the order. The timestamp is a string in the "yyyy/MM/dd HH:mm:ss:fff" pattern that is
' written to the database and later parsed back, so every place that formats or parses it must use
' the same pattern. The customer buttons fill a StrCustomer and hand it to ue_custadd.
Imports cmn

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub ue_seikyu()
        ' Both locals are passed ByRef to createseikyu, which overwrites them on every path that
        ' returns True, so these starting values never reach the dialog.
        Dim ll_seikyuno As Long = 0 '請求書番号
        ''更新開始時の年月日を取得
        Dim ldt_today As String = Date.Now.ToString("yyyy/MM/dd HH:mm:ss:fff")

        '請求書印刷処理
        If createseikyu(ll_seikyuno, ldt_today) = False Then Exit Sub

        ' The dialog gets the exact number and timestamp written to temp_seikyu and buy, so it can
        ' find the data createseikyu just prepared.
        Dim cls_sekyu_meisai As New seikyu.Frm_seikyu_meisai()
        cls_sekyu_meisai.SetValue(Hassou.ClsGloval)
        cls_sekyu_meisai.w_title = "請求書印刷"
        cls_sekyu_meisai.ParentFrm = seikyu.EnumParentFrm.TyumonUketuke
        cls_sekyu_meisai.il_seikyuno = ll_seikyuno
        ' ParseExact uses the same pattern the timestamp was formatted with, and Nothing means the
        ' current culture. A timestamp read back from buy_.seikyu_reg_dt must also fit this
        ' pattern, or this line throws FormatException.
        cls_sekyu_meisai.idt_regdt = Date.ParseExact(ldt_today, "yyyy/MM/dd HH:mm:ss:fff", Nothing)
        cls_sekyu_meisai.DtKbn = seikyu.EnumDtKbn.Uketuke    '2018/02/07:追加品発送_受付日追加
        ' Start and end are both the reception date, so the dialog's range is that one day.
        ' Convert.ToDateTime throws if the text box does not hold a valid date.
        cls_sekyu_meisai.idt_s = Convert.ToDateTime(txt_uke_dt.Text)
        cls_sekyu_meisai.idt_e = Convert.ToDateTime(txt_uke_dt.Text)

        ' ShowDialog is modal, so the requery below runs only after the user closes the invoice
        ' dialog.
        cls_sekyu_meisai.ShowDialog()
        cls_sekyu_meisai.Dispose()

        '請求書印刷後、再表示
        ue_query(Convert.ToInt64(txt_no.Text), txt_uke_dt.Text, Hassou.ClsGloval.gs_company, 0)
    End Sub

    '請求書印刷処理をおこなう
    Private Function createseikyu(ByRef ll_denno As Long, ByRef ldt_today As String) As Boolean
        ' Returns False and stops on a blocked temp table, a failed select, a failed number
        ' allocation, or a failed insert or update. On success, ll_denno and ldt_today hold the
        ' values written to temp_seikyu and buy.
        Dim lds_ds As New DataSet
        Dim lrow_row As DataRow
        Dim ln_row As Integer = 0
        Dim ls_search As String = ""

        ' temp_seikyu works as a shared in-progress marker: any row in it means another print may
        ' be running or left data behind, and the message below tells the user how to clear it.
        ls_search = "select count(*) as kensu from temp_seikyu"
        If Not MySqlSelect(ls_search, lds_ds, True) Then Return False
        If lds_ds.Tables(0).Rows.Count > 0 Then
            For Each lrow_row In lds_ds.Tables(0).Rows
                ' The empty-string check guards the assignment. If the query returns no rows,
                ' ln_row stays 0 and processing continues.
                If lrow_row.Item("kensu").ToString <> vbNullString Then
                    ln_row = lrow_row.Item("kensu")
                End If
            Next
        End If
        If ln_row > 0 Then
            '請求書印刷処理作成認識
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" & vbCrLf &
                            "請求書印刷処理を終了してから実行してください。" & vbCrLf &
                            "別な端末で実行をしておらず、請求書印刷ができない場合は、" & vbCrLf &
                            "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" & vbCrLf &
                            "再度、請求書印刷を行ってください。")
            ' Nothing has been written yet when this exit is taken.
            Return False
        Else
            '新規データのヘッダ部のデータ取得
            ue_header_getdata()

        End If

        ' buy_ has just been refreshed by ue_header_getdata. An empty seikyu_no becomes 0, which
        ' the branch below treats as "no invoice number yet".
        If buy_.seikyu_no = vbNullString OrElse buy_.seikyu_no = "" Then
            ll_denno = 0 '請求書番号
        Else
            ' Convert.ToInt64 throws if seikyu_no is not numeric.
            ll_denno = Convert.ToInt64(buy_.seikyu_no) '請求書番号
        End If
        '更新開始時の年月日を取得
        If buy_.seikyu_reg_dt = vbNullString OrElse buy_.seikyu_reg_dt = "" Then
            ' A stored seikyu_reg_dt is reused, so the t_seikyu lookup below can match the
            ' existing row by its exact timestamp string.
            ldt_today = Date.Now.ToString("yyyy/MM/dd HH:mm:ss:fff")   '更新開始時年月日
        Else
            ldt_today = buy_.seikyu_reg_dt   '更新開始時年月日
        End If


        Dim ls_biko1 As String = ""
        Dim ls_biko2 As String = ""
        Dim ls_biko3 As String = ""
        Dim ls_biko4 As String = ""
        Dim ls_nebiki_amount As String = "0"
        Dim ls_tax_rates As String = ""
        Dim ls_tax_kbn As String = ""
        Dim ls_hasusyori_kbn As String = ""
        Dim sql As String = ""

        ' A new number is allocated only when none exists and the print flag is "0". For example,
        ' seikyu_no "123" with any flag, or no number with flag "1", takes the else branch and
        ' reads t_seikyu for settings instead.
        If ((ll_denno = 0L Or ll_denno = 0) And buy_.seikyu_print_flg = "0") Then

            '請求書印刷処理で印刷している場合
            If Hassou.ClsGloval.gb_svr = False Then
                '新しい伝票番号の取得処理
                If calcCommon.f_get_denno("se",
                                   "se",
                                   "請求書番号",
                                   ll_denno,
                                   Hassou.ClsGloval.gs_company,
                                   "1", Nothing,
                                   Nothing) = False Then Return False

                '更新開始時の年月日を取得
                ldt_today = Date.Now.ToString("yyyy/MM/dd HH:mm:ss:fff")   '更新開始時年月日

                ' In this branch the timestamp is re-taken after allocation, so a new number
                ' always gets a fresh registration time.
                ll_denno = CLng(ll_denno)
            Else
                ' Same allocation as the branch above, except that the sixth argument is "2"
                ' instead of "1"; which one runs depends on gb_svr.
                If calcCommon.f_get_denno("se",
                                   "se",
                                   "請求書番号",
                                   ll_denno,
                                   Hassou.ClsGloval.gs_company,
                                   "2", Nothing,
                                   Nothing) = False Then Return False

                ldt_today = Date.Now.ToString("yyyy/MM/dd HH:mm:ss:fff")   '更新開始時年月日
            End If

        Else

            ' The row is matched on company, number and the exact timestamp string, and single
            ' quotes are doubled before embedding. If no row matches, every local keeps the
            ' default set above.
            sql = "select * from t_seikyu "
            sql = sql & " where ( t_seikyu.company_cd = '" & Replace(Hassou.ClsGloval.gs_company, "'", "''") & "'  ) and  "
            sql = sql & " ( t_seikyu.seikyu_no = " & ll_denno.ToString & "  ) and  "
            sql = sql & " ( t_seikyu.seikyu_reg_dt = '" & Replace(ldt_today, "'", "''") & "' )   ;"

            '印刷後は請求書データ作成済
            'データが存在する場合、SELECT処理で取得する。
            If MySqlSelect(sql, lds_ds, True) = False Then Return False
            ' If several rows match, the values from the last row are the ones kept.
            For Each lrow_row In lds_ds.Tables(0).Rows
                Try
                    ' Each column is read in its own Try block. A DBNull value or a missing column
                    ' throws when assigned to a String, so only that field falls back to its
                    ' default.
                    ls_biko1 = lrow_row.Item("biko1")
                Catch ex As Exception
                    ls_biko1 = ""
                End Try
                Try
                    ls_biko2 = lrow_row.Item("biko2")
                Catch ex As Exception
                    ls_biko2 = ""
                End Try
                Try
                    ls_biko3 = lrow_row.Item("biko3")
                Catch ex As Exception
                    ls_biko3 = ""
                End Try
                Try
                    ls_biko4 = lrow_row.Item("biko4")
                Catch ex As Exception
                    ls_biko4 = ""
                End Try
                Try
                    ' The discount defaults to "0", not an empty string, so the inserted amount
                    ' stays numeric text.
                    ls_nebiki_amount = lrow_row.Item("nebiki_amount")
                Catch ex As Exception
                    ls_nebiki_amount = "0"
                End Try
                Try
                    ls_tax_rates = lrow_row.Item("tax_rates")
                Catch ex As Exception
                    ls_tax_rates = ""
                End Try
                Try
                    ls_tax_kbn = lrow_row.Item("tax_kbn")
                Catch ex As Exception
                    ls_tax_kbn = ""
                End Try
                Try
                    ls_hasusyori_kbn = lrow_row.Item("hasusyori_kbn")
                Catch ex As Exception
                    ls_hasusyori_kbn = ""
                End Try
            Next
        End If

        '共通のデータ取得
        If ls_biko1 = "" Or ls_biko1 Is Nothing Then
            'ヘッダ部、初期値の処理
            GetIniFile("seikyu", "biko1", ls_biko1)
            ' GetIniFile may leave the value Nothing, so it is set to an empty string before being
            ' inserted.
            If ls_biko1 = "" Or ls_biko1 Is Nothing Then
                ls_biko1 = ""
            End If
        End If
        If ls_biko2 = "" Or ls_biko2 Is Nothing Then
            'ヘッダ部、初期値の処理
            GetIniFile("seikyu", "biko2", ls_biko2)
            If ls_biko2 = "" Or ls_biko2 Is Nothing Then
                ls_biko2 = ""
            End If
        End If
        If ls_biko3 = "" Or ls_biko3 Is Nothing Then
            'ヘッダ部、初期値の処理
            GetIniFile("seikyu", "biko3", ls_biko3)
            If ls_biko3 = "" Or ls_biko3 Is Nothing Then
                ls_biko3 = ""
            End If
        End If
        If ls_biko4 = "" Or ls_biko4 Is Nothing Then
            'ヘッダ部、初期値の処理
            GetIniFile("seikyu", "biko4", ls_biko4)
            If ls_biko4 = "" Or ls_biko4 Is Nothing Then
                ls_biko4 = ""
            End If
        End If

        ' Without a stored rate, the global tax rate is inserted as text.
        If ls_tax_rates = "" Or ls_tax_rates Is Nothing Then
            ls_tax_rates = ClsGloval.gde_tax.ToString
        End If
        ' "0" when the global tax setting is sotosei, "1" for any other mode.
        If ls_tax_kbn = "" Or ls_tax_kbn Is Nothing Then
            If ClsGloval.gs_taxkbn = cls.Cls_GlovalValiable.EnumTaxKbn.sotosei Then
                ls_tax_kbn = "0"  'グローバル変数の品目税率計算区分　0=計算;(0以外)=端数処理
            Else
                ls_tax_kbn = "1"  'グローバル変数の品目税率計算区分　0=計算;(0以外)=端数処理
            End If
        End If
        If ls_hasusyori_kbn = "" Or ls_hasusyori_kbn Is Nothing Then
            ' The rounding setting comes from the company record, with "0" when the company is not
            ' found. The record is disposed on both paths.
            Dim company_ As New cls.Cls_company
            If company_.SearchKey(ClsGloval.gs_company) Then
                ls_hasusyori_kbn = company_.hasusyori_kbn
            Else
                ls_hasusyori_kbn = "0"
            End If
            company_.Dispose()
        End If

        ' The two arrays are paired by index, with 14 entries for the 14 positional ? markers.
        ' Data(i) must stay in the same order as the insert's column list.
        Dim WhereData() As String = New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        Dim Data() As String = New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}

        sql = "insert into temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbCrLf
        sql = sql & "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
        sql = sql & "values ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

        WhereData(0) = "@company_cd"
        Data(0) = ClsGloval.gs_company
        WhereData(1) = "@seikyu_no"
        Data(1) = ll_denno.ToString
        WhereData(2) = "@seikyu_reg_dt"
        Data(2) = ldt_today
        WhereData(3) = "@seikyu_cd"
        Data(3) = buy_.seikyu_cd
        WhereData(4) = "@seikyu_dt"
        ' seikyu_dt is deliberately given no value in this insert.
        Data(4) = vbNullString
        WhereData(5) = "@nebiki_amount"
        Data(5) = ls_nebiki_amount
        WhereData(6) = "@biko1"
        Data(6) = ls_biko1
        WhereData(7) = "@biko2"
        Data(7) = ls_biko2
        WhereData(8) = "@biko3"
        Data(8) = ls_biko3
        WhereData(9) = "@seikyu_amount"
        ' The amount is the grid footer's sum_total after BlankCheckValue numeric handling,
        ' converted to Long. Data(9) then receives it as text through implicit conversion.
        Dim ll_amount As Long = CType(BlankCheckValue(Me.Uc_detail1.ColumnFooters(0).Cells("sum_total").Value, TypeS.Num), Long)
        Data(9) = ll_amount
        WhereData(10) = "@tax_rates"
        Data(10) = ls_tax_rates
        WhereData(11) = "@tax_kbn"
        Data(11) = ls_tax_kbn
        WhereData(12) = "@hasusyori_kbn"
        Data(12) = ls_hasusyori_kbn
        WhereData(13) = "@biko4"
        Data(13) = ls_biko4

        If ParmExecute(sql, WhereData, Data, True) = False Then Return False

        Dim ll_denpyono As Long
        Dim ls_denpyodt As String
        ' Convert.ToInt64 throws if the order number box is not numeric.
        ll_denpyono = Convert.ToInt64(txt_no.Text)
        ls_denpyodt = txt_uke_dt.Text
        sql = ""
        ' Only a buy row that is unprinted (flag '0') and marked for invoicing (flag '1'), for
        ' this company, registration date and number, gets the invoice number and timestamp.
        sql = " update  buy "
        sql = sql & " set seikyu_no = ?,"
        sql = sql & "  seikyu_reg_dt = ?"
        sql = sql & " where	( buy.company_cd = ? ) and  "
        sql = sql & " ( buy.seikyu_print_flg = '0' ) and  "
        sql = sql & " ( buy.seikyu_taisyo_flg = '1' ) and"
        sql = sql & " ( buy.den_toroku_dt = ? ) and"
        sql = sql & " ( buy.denno = ? );"

        ' Parameter names follow the ? order: the two SET values first, then the three WHERE keys.
        Dim UpdWhereData() As String = New String() {"@seikyu_no", "@seikyu_reg_dt", "@company_cd", "@den_toroku_dt", "@denno"}
        Dim UpdData() As String = New String() {ll_denno.ToString, ldt_today, ClsGloval.gs_company, ls_denpyodt, ll_denpyono.ToString}

        If ParmExecute(sql, UpdWhereData, UpdData, True) = False Then Return False

        ' The temp_seikyu row inserted above remains after this returns, so the check at the top
        ' will block another run while it exists.
        Return True
    End Function

    Private Sub cb_ryosyu_click(sender As Object, e As EventArgs) Handles cb_ryosyu.Click
        ' The receipt is printed only after a successful save, so the preview reads the saved
        ' order.
        If ue_save() = False Then Exit Sub
        ue_ryosyu()

    End Sub

    Private Sub txt_uke_dt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_uke_dt.KeyPress
        ' Pressing Enter in the date box moves focus to the header grid's customer_id cell on row
        ' 0.
        If e.KeyChar = ChrW(Keys.Return) Then
            Uc_header1.Select()
            Uc_header1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_id")
        End If
    End Sub

    ''' <summary>
    ''' ue_header_getdata refreshes buy_ first, so snyukindt reflects the current header before it
    ''' is passed to the preview.
    ''' </summary>
    Private Sub ue_ryosyu()
        '■領収書印刷
        ue_header_getdata()
        Dim frm As New FrmListPreview
        frm.list_name = "ryosyusyo"
        frm.w_title = "領収書印刷"
        frm.denno = Convert.ToInt64(txt_no.Text)
        ' Convert.ToDateTime throws if the reception date text is not a valid date.
        frm.dt = Convert.ToDateTime(txt_uke_dt.Text)
        frm.is_nohindt = buy_.snyukindt
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cb_ukedt_click(sender As Object, e As EventArgs) Handles cb_ukedt.Click
        ' The calendar is shown non-modally. The chosen date comes back later through the
        ' Click_day event, which goes to ukedates.
        Dim Frm_keyinp As New Frm_Calendar
        '日付チェック   'frmに渡す値設定
        If txt_uke_dt.Text = "" Then
        Else
            'エラー処理
            Try
                ' Text that cannot be parsed is ignored, and the calendar opens on its own default
                ' date.
                Frm_keyinp.idt_selectDate = Convert.ToDateTime(txt_uke_dt.Text)
            Catch ex As Exception

            End Try
        End If

        '呼び出し側でフォームの位置を設定する
        Frm_keyinp.Location = txt_uke_dt.PointToScreen(New System.Drawing.Point(0, 25))

        'イベント設定
        AddHandler Frm_keyinp.Click_day, AddressOf ukedates

        ' Show returns at once. Each click creates a new calendar form with its own handler.
        Frm_keyinp.Show()
    End Sub

    Private Sub ukedates(ByVal dt As Date)
        ' The date is written as yyyy/MM/dd, a form that the Convert.ToDateTime calls elsewhere in
        ' this form parse.
        txt_uke_dt.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    Private Sub cb_iraidou_click(sender As Object, e As EventArgs) Handles cb_iraidou.Click
        Dim cust As New cls.StrCustomer

        ue_header_getdata()
        ' A missing header customer id is sent as -1, because Customer_id is numeric here.
        If buy_.Customer_id = Nothing Then
            cust.Customer_id = -1
        Else
            cust.Customer_id = CLng(buy_.Customer_id)   '請求先
        End If
        cust.Customer_name = BlankCheckValue(buy_.Customer_name, TypeS.Str).ToString   '請求先名
        cust.keisyo = BlankCheckValue(buy_.keisyo, TypeS.Str).ToString   '敬称
        cust.Customer_name2 = BlankCheckValue(buy_.Customer_name2, TypeS.Str).ToString   '請求先名2
        ' Both the full-width and half-width long-dash characters are stripped from the postal
        ' code before it is stored.
        cust.Customer_zip = BlankCheckValue(buy_.Customer_zip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString   '請求先郵便番号
        cust.Customer_add1 = BlankCheckValue(buy_.Customer_add1, TypeS.Str).ToString   '請求先住所1
        cust.Customer_add2 = BlankCheckValue(buy_.Customer_add2, TypeS.Str).ToString   '請求先住所2
        cust.Customer_add3 = BlankCheckValue(buy_.Customer_add3, TypeS.Str).ToString   '請求先住所3
        cust.Customer_fax = BlankCheckValue(buy_.Customer_fax, TypeS.Str).ToString   'FAX
        cust.Customer_keitai = BlankCheckValue(buy_.Customer_keitai, TypeS.Str).ToString   '携帯電話
        cust.Customer_tel = BlankCheckValue(buy_.Customer_tel, TypeS.Str).ToString   '電話番号
        cust.Customer_kana = BlankCheckValue(buy_.Customer_kana, TypeS.Str).ToString   '依頼主カナ
        cust.Customer_email = BlankCheckValue(buy_.Customer_email, TypeS.Str).ToString   '依頼主メールアドレス
        ' This path passes True to ue_custadd, while select_customer passes False.
        ue_custadd(cust, True)
    End Sub

    Private Sub cb_lookupcust_click(sender As Object, e As EventArgs) Handles cb_lookupcust.Click
        '依頼主検索
        Dim customerFrm As New PremiumCmnForm.FrmLookupCust()
        customerFrm.SetValue(Hassou.ClsGloval)
        customerFrm.ii_custkbn = PremiumCmnForm.EnumSearchType.IraiTodokeSearch
        customerFrm.is_search = ""  'ショートカット時は値設定
        customerFrm.ib_close = False
        '条件1の項目に検索条件があればFrmLookupCustに値を渡す。
        If Me.Uc_header1.GetValue(0, "customer_id") <> Nothing Then
            customerFrm.il_irai_id = CLng(Me.Uc_header1.GetValue(0, "customer_id"))    '依頼主CDセット
        End If

        '条件1を渡すようにする。
        AddHandler customerFrm.Select_Customer, AddressOf select_customer
        ' Modal: select_customer runs through the Select_Customer event while the dialog is open,
        ' and the form is disposed afterwards.
        customerFrm.ShowDialog()
        customerFrm.Dispose()
    End Sub

    Private Sub select_customer(ByVal id As String, ByVal name As String, ByVal add1 As String)
        Dim customer_ As New cls.Cls_customer
        ' If the chosen id is not found, the method exits quietly and the header is left
        ' unchanged.
        If customer_.SearchKeyCustomer(CLng(id), Hassou.ClsGloval.gs_company, Nothing, Nothing) = False Then
            customer_.Dispose()
            Exit Sub
        End If
        '対象のデータを編集欄にセット
        Dim cust As New cls.StrCustomer
        ' The id is left-padded with zeros to six characters, for example "42" becomes "000042".
        ' Kana and email are not set on this path.
        cust.Customer_id = id.PadLeft(6, "0"c)   '依頼主
        cust.Customer_name = BlankCheckValue(customer_.Cname, TypeS.Str).ToString   '依頼主名
        cust.keisyo = BlankCheckValue(customer_.Ckeisyo, TypeS.Str).ToString   '敬称
        cust.Customer_name2 = BlankCheckValue(customer_.Cname2, TypeS.Str).ToString   '依頼主名2
        cust.Customer_zip = BlankCheckValue(customer_.Czip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString   '依頼主郵便番号
        cust.Customer_add1 = BlankCheckValue(customer_.Cadd1, TypeS.Str).ToString   '依頼主住所1
        cust.Customer_add2 = BlankCheckValue(customer_.Cadd2, TypeS.Str).ToString   '依頼主住所2
        cust.Customer_add3 = BlankCheckValue(customer_.Cadd3, TypeS.Str).ToString   '依頼主住所3
        cust.Customer_fax = BlankCheckValue(customer_.Cfax, TypeS.Str).ToString   'FAX
        cust.Customer_keitai = BlankCheckValue(customer_.Ckeitai, TypeS.Str).ToString   '携帯電話
        cust.Customer_tel = BlankCheckValue(customer_.Ctel, TypeS.Str).ToString   '電話番号
        customer_.Dispose()

        ue_custadd(cust, False)
    End Sub

    ''' <summary>
    ''' Re-prices up to three item slots in one detail row, using the customer, billing and
    ''' requester codes, and skips all of it in query mode.
    ''' </summary>
    Private Sub CustTankaChange(ByVal seikyucd As String, ByVal iraicd As String, ByVal custcd As String, ByVal row As Integer)


        '商品単価から単価取得する処理(特価判断用)
        If ib_querymode = True Then Exit Sub

        ' Blank billing and requester codes become the literal text "null", while a blank customer
        ' code stays an empty string. SearchKeySyohin receives them in that form.
        If CStr(BlankCheckValue(seikyucd, TypeS.Str)).ToString = "" Then seikyucd = "null"
        If CStr(BlankCheckValue(iraicd, TypeS.Str)).ToString = "" Then iraicd = "null"
        If CStr(BlankCheckValue(custcd, TypeS.Str)).ToString = "" Then custcd = ""


        Dim cls_syohin As cls.Cls_syohin
        Dim syohinid1 As String = ""
        Dim syohinid2 As String = ""
        Dim syohinid3 As String = ""
        Dim syohintanka As Decimal = 0
        syohinid1 = CStr(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id1"), TypeS.Str)).ToString
        syohinid2 = CStr(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id2"), TypeS.Str)).ToString
        syohinid3 = CStr(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id3"), TypeS.Str)).ToString

        ' Each slot is handled on its own. When an item is found, its unit price is written and
        ' the amount becomes quantity × price, for example 3 × 250 = 750. When an item is not
        ' found, that slot keeps its old values.
        If syohinid1 <> "" Then

            cls_syohin = New cls.Cls_syohin
            If cls_syohin.SearchKeySyohin(syohinid1, Hassou.ClsGloval.gs_company, Nothing, Nothing, custcd, seikyucd, iraicd) = True Then
                Uc_detail1.SetValue(row, "syohin_tanka1", cls_syohin.syohintanka)
                ' Despite its name, this variable holds the slot's quantity, and a blank quantity
                ' counts as 0.
                syohintanka = CType(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su1"), TypeS.Num), Decimal)
                Uc_detail1.SetValue(row, "syohin_amount1", syohintanka * cls_syohin.syohintanka)
            Else
            End If
            cls_syohin.Dispose()
        End If

        If syohinid2 <> "" Then

            cls_syohin = New cls.Cls_syohin
            If cls_syohin.SearchKeySyohin(syohinid2, Hassou.ClsGloval.gs_company, Nothing, Nothing, custcd, seikyucd, iraicd) = True Then
                Uc_detail1.SetValue(row, "syohin_tanka2", cls_syohin.syohintanka)
                syohintanka = CType(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su2"), TypeS.Num), Decimal)
                Uc_detail1.SetValue(row, "syohin_amount2", syohintanka * cls_syohin.syohintanka)
            Else
            End If
            cls_syohin.Dispose()
        End If

        If syohinid3 <> "" Then

            cls_syohin = New cls.Cls_syohin
            If cls_syohin.SearchKeySyohin(syohinid3, Hassou.ClsGloval.gs_company, Nothing, Nothing, custcd, seikyucd, iraicd) = True Then
                Uc_detail1.SetValue(row, "syohin_tanka3", cls_syohin.syohintanka)
                syohintanka = CType(BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su3"), TypeS.Num), Decimal)
                Uc_detail1.SetValue(row, "syohin_amount3", syohintanka * cls_syohin.syohintanka)
            Else
            End If
            cls_syohin.Dispose()
        End If

    End Sub

    Private Sub cb_list_click(sender As Object, e As EventArgs) Handles cb_list.Click
        'DataSet 
        Dim ds As New DataSet
        If Me.todokeprint(ds) = False Then Exit Sub

        Dim asm As System.Reflection.Assembly

        ' The print form is loaded at run time from a DLL in the startup folder and resolved by
        ' type name. Its members are then called late-bound through Object, so their names are
        ' checked only when they run.
        asm = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\peltavio.dll")
        Dim typeFrmOutRaruService As System.Type = asm.GetType("custome.Frm_otodoke_print")

        Dim obj As Object = System.Activator.CreateInstance(typeFrmOutRaruService)
        obj.setvalue(ClsGloval)  'ロード前にプロパティに値を渡す
        obj.ds = ds
        obj.showdialog()
        obj.dispose()
    End Sub

End Class
