' Fills row 0 of the Uc_header1 grid either from a given str_buy record (ue_header_copy) or with
' blank defaults (ue_header_new), copies the header customer onto Uc_detail1 rows (ue_custmodify),
' and sets which billing and payment cells can be edited (ue_seikyu_enableset). The form field
' buy_ mirrors the header cells: each writer sets a cell and the matching buy_ field together, and
' ue_seikyu_enableset reads only buy_ and il_no to decide what to lock. Both header routines read
' the same ini setting, force it to "1" when ClsGloval.ClsUnit.Seikyu is False, and then call
' ue_seikyu_enableset. ue_custmodify reads header row 0 and the hidden buy_ customer fields, so
' the header must be filled before it runs.
Imports cls
Imports cmn
Imports GrapeCity.Win.MultiRow

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements If_plugin
#Region " detail "
    ''' <summary>
    ''' Walks every detail row and treats it in one of two ways. A row with a blank customer_id gets
    ''' the whole header customer only if its ib_iraidou cell is set. A row whose customer_id
    ''' matches the header's gets its name, address and phone fields refreshed. Rows that fit
    ''' neither case are not touched.
    ''' </summary>
    Private Sub ue_custmodify()
        Dim cls As New StrCustomer
        For i = 0 To Uc_detail1.RowCount - 1

            '依頼者が有った時のみ上代わりこみ
            If BlankCheckValue(Uc_detail1.GetValue(i, "customer_id"), TypeS.Str).ToString = "" Then
                ' A blank-id row whose ib_iraidou is not set stays blank, so the header customer
                ' is copied only onto rows that ask for it.
                If Uc_detail1.GetValue(i, "ib_iraidou") Then
                    Uc_detail1.SetValue(i, "customer_id", BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_name", BlankCheckValue(Uc_header1.GetValue(0, "customer_name"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "keisyo", BlankCheckValue(Uc_header1.GetValue(0, "keisyo"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_name2", BlankCheckValue(Uc_header1.GetValue(0, "customer_name2"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_zip", BlankCheckValue(Uc_header1.GetValue(0, "customer_zip"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add1", BlankCheckValue(Uc_header1.GetValue(0, "customer_add1"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add2", BlankCheckValue(Uc_header1.GetValue(0, "customer_add2"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add3", BlankCheckValue(Uc_header1.GetValue(0, "customer_add3"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_fax", BlankCheckValue(Uc_header1.GetValue(0, "customer_fax"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_keitai", BlankCheckValue(Uc_header1.GetValue(0, "customer_keitai"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_tel", BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str).ToString)
                    ' Only rows filled through this blank-id branch receive the form's
                    ' ib_Newcust_mode; rows matched by id keep the value they already had.
                    Uc_detail1.SetValue(i, "ib_Newcust_mode", ib_Newcust_mode)
                    '隠しデータフィールドの上代わり込み
                    buydetail_(i).Customer_email = BlankCheckValue(buy_.Customer_email, TypeS.Str).ToString
                    buydetail_(i).Customer_kana = BlankCheckValue(buy_.Customer_kana, TypeS.Str).ToString
                    buydetail_(i).Customer_tel2 = BlankCheckValue(buy_.Customer_tel2, TypeS.Str).ToString
                End If

            Else
                '以前の依頼者がヘッダーの顧客と同一なら更新対象とする
                If BlankCheckValue(Uc_detail1.GetValue(i, "customer_id"), TypeS.Str).ToString.PadLeft(6, "0") = BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString.PadLeft(6, "0") Then
                    ' Reached when both ids match after left-padding to six zeros, e.g. "123" and
                    ' "000123" both become "000123". customer_id itself is not rewritten here.
                    Uc_detail1.SetValue(i, "customer_name", BlankCheckValue(Uc_header1.GetValue(0, "customer_name"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "keisyo", BlankCheckValue(Uc_header1.GetValue(0, "keisyo"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_name2", BlankCheckValue(Uc_header1.GetValue(0, "customer_name2"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_zip", BlankCheckValue(Uc_header1.GetValue(0, "customer_zip"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add1", BlankCheckValue(Uc_header1.GetValue(0, "customer_add1"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add2", BlankCheckValue(Uc_header1.GetValue(0, "customer_add2"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_add3", BlankCheckValue(Uc_header1.GetValue(0, "customer_add3"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_fax", BlankCheckValue(Uc_header1.GetValue(0, "customer_fax"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_keitai", BlankCheckValue(Uc_header1.GetValue(0, "customer_keitai"), TypeS.Str).ToString)
                    Uc_detail1.SetValue(i, "customer_tel", BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str).ToString)

                    '隠しデータフィールドの上代わり込み
                    buydetail_(i).Customer_email = BlankCheckValue(buy_.Customer_email, TypeS.Str).ToString
                    buydetail_(i).Customer_kana = BlankCheckValue(buy_.Customer_kana, TypeS.Str).ToString
                    buydetail_(i).Customer_tel2 = BlankCheckValue(buy_.Customer_tel2, TypeS.Str).ToString

                End If
            End If

        Next
    End Sub
#End Region
#Region " header "
    ''' <summary>
    ''' Loads buy into buy_ and the header cells, looks up the customer to show its balloon tip, and
    ''' defaults the billing code to the customer. Unless addiraiflg is True, it then resets the
    ''' billing-target, print and payment fields from the ini setting. con and tx, when given, are
    ''' passed on to the customer and billing lookups.
    ''' </summary>
    Private Sub ue_header_copy(ByVal buy As str_buy, ByVal addiraiflg As Boolean, Optional ByRef con As Data.OleDb.OleDbConnection = Nothing, Optional ByRef tx As Data.OleDb.OleDbTransaction = Nothing)
        Dim ls_buffer As String

        ' buy_ is replaced first because every later step reads from or writes to buy_, not to the
        ' buy argument.
        buy_ = buy
        '顧客情報
        If buy_.Customer_id = Nothing Then
            ' In VB a String compared "= Nothing" is also true for "", so an empty id clears the
            ' cell too.
            Uc_header1.SetValue(0, "customer_id", Nothing)
        Else
            ' Ids are shown zero-padded to six characters, e.g. "42" becomes "000042".
            Uc_header1.SetValue(0, "customer_id", buy_.Customer_id.PadLeft(6, "0"))
        End If
        Uc_header1.SetValue(0, "customer_name", buy_.Customer_name)
        Uc_header1.SetValue(0, "keisyo", buy_.keisyo)
        Uc_header1.SetValue(0, "customer_name2", buy_.Customer_name2)
        ' Strips both the full-width and half-width katakana long-vowel marks from the postal code
        ' before showing it.
        Uc_header1.SetValue(0, "customer_zip", buy_.Customer_zip.Replace("ー", "").Replace("ｰ", ""))
        Uc_header1.SetValue(0, "customer_add1", buy_.Customer_add1)
        Uc_header1.SetValue(0, "customer_add2", buy_.Customer_add2)
        Uc_header1.SetValue(0, "customer_add3", buy_.Customer_add3)
        Uc_header1.SetValue(0, "customer_fax", buy_.Customer_fax)
        Uc_header1.SetValue(0, "customer_keitai", buy_.Customer_keitai)
        Uc_header1.SetValue(0, "customer_tel", buy_.Customer_tel)
        Uc_header1.SetValue(0, "biko", buy_.biko)
        ' Only the exact string "1" checks tyui_flg; any other value, including Nothing, leaves it
        ' unchecked.
        If buy_.tyui_flg = "1" Then
            Uc_header1.SetValue(0, "tyui_flg", True)
        Else
            Uc_header1.SetValue(0, "tyui_flg", False)
        End If

        ' CLng converts the id, so this lookup expects a numeric Customer_id. The balloon tip is
        ' shown only when SearchKeyCustomer returns True.
        If buy_.Customer_id <> Nothing Then
            Dim cls_cust As New cls.Cls_customer
            With cls_cust
                ' Without a caller connection, SearchKeyCustomer is called with just the id and
                ' company; otherwise the caller's con and tx are passed through as well.
                If con Is Nothing Then
                    ' DBオープン
                    If .SearchKeyCustomer(CLng(buy_.Customer_id), ClsGloval.gs_company) = True Then
                        Call header_showballoontip(cls_cust)

                        cls_cust.Dispose()
                    End If
                Else
                    ' DBオープン
                    If .SearchKeyCustomer(CLng(buy_.Customer_id), ClsGloval.gs_company, con, tx) = True Then
                        Call header_showballoontip(cls_cust)

                        cls_cust.Dispose()
                    End If

                End If

            End With
        End If

        '請求先情報
        If buy_.seikyu_cd = Nothing Then
            ' With no billing code, billing defaults to the customer: the padded customer id goes
            ' into seikyu_cd and that customer is queried as the billing party.
            If buy_.Customer_id <> Nothing Then
                Uc_header1.SetValue(0, "seikyu_cd", buy_.Customer_id.PadLeft(6, "0"))
                ue_seikyu_querycust(Convert.ToInt64(buy_.Customer_id), con, tx)
            Else
                Uc_header1.SetValue(0, "seikyu_cd", Nothing)
            End If
        Else
            ' The Try covers only the padded cell write; ue_seikyu_querycust below still runs with
            ' Convert.ToInt64 of seikyu_cd.
            Try
                Uc_header1.SetValue(0, "seikyu_cd", buy_.seikyu_cd.PadLeft(6, "0"))
            Catch ex As Exception
                Uc_header1.SetValue(0, "seikyu_cd", Nothing)
            End Try
            ue_seikyu_querycust(Convert.ToInt64(buy_.seikyu_cd), con, tx)
        End If


        ' Preset to "1" before GetIniFile, so "1" stands as the value unless the ini read replaces
        ' it.
        ls_buffer = "1"
        GetIniFile("tyumonsyo", "seikyu_print", ls_buffer)
        ' When addiraiflg is True, the billing-target, print and payment fields keep the values
        ' copied from buy.
        If addiraiflg Then
        Else
            '売上単位で請求しないなら請求対象は、常に"1"とする
            If ClsGloval.ClsUnit.Seikyu = False Then
                ' With per-sale billing off, ls_buffer is forced to "1", so the Select below and
                ' the payment block always take the "1" path.
                Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
                buy_.seikyu_taisyo_flg = "1"
                ls_buffer = "1"
            End If

            ' The ini value maps to seikyu_taisyo_flg: "0" gives "0", and "1" or any other value
            ' gives "1".
            Select Case ls_buffer
                Case "0" '受付時請求対象
                    Uc_header1.SetValue(0, "seikyu_taisyo_flg", "0")
                    buy_.seikyu_taisyo_flg = "0"
                Case "1" ' 伝票発行時請求対象
                    Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
                    buy_.seikyu_taisyo_flg = "1"
                Case Else '上記パラメータ異常時
                    Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
                    buy_.seikyu_taisyo_flg = "1"
            End Select
            '制御
            ue_seikyu_enableset()

            ' These resets run after ue_seikyu_enableset. For a nonzero il_no, that call therefore
            ' judged which cells to lock from the print and payment flags carried in from buy. The
            ' copy then starts out unprinted with an empty seikyu_no.
            Uc_header1.SetValue(0, "seikyu_no", "")
            Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
            buy_.seikyu_print_flg = "0"

            ' An ini value such as "2" set the flag to "1" above and lands in the Else branch here
            ' as well. Only "0" marks payment confirmed, dated today, with ClsGloval.gs_nyukin as
            ' both the displayed name and nyukin_cd.
            If ls_buffer = "0" Then
                '請求対象が受付である場合は即入金確定している 2016.02.10
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
                buy_.nyukin_kakutei_flg = "1"
                ' buy_ and the snyukindt cell both take the date as a "yyyy/MM/dd" string.
                buy_.snyukindt = Date.Today.ToString("yyyy/MM/dd")
                Uc_header1.SetValue(0, "snyukindt", Date.Today.ToString("yyyy/MM/dd"))
                Uc_header1.SetValue(0, "nyukin_name", ClsGloval.gs_nyukin) ' #7760　デフォルト設定値から取得するよう変更
                buy_.nyukin_cd = ClsGloval.gs_nyukin
            Else
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
                buy_.nyukin_kakutei_flg = "0"
                buy_.snyukindt = Nothing
                Uc_header1.SetValue(0, "snyukindt", Nothing)
                Uc_header1.SetValue(0, "nyukin_name", Nothing)
                buy_.nyukin_cd = Nothing
            End If

            ' Repeats the unconfirmed state whenever per-sale billing is off. Because ls_buffer
            ' was forced to "1" above, this matches the Else branch.
            If ClsGloval.ClsUnit.Seikyu = False Then
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
                buy_.nyukin_kakutei_flg = "0"
                buy_.snyukindt = Nothing
                Uc_header1.SetValue(0, "snyukindt", Nothing)
                Uc_header1.SetValue(0, "nyukin_name", Nothing)
                buy_.nyukin_cd = Nothing
            End If

        End If

    End Sub
    ''' <summary>
    ''' Resets buy_ and the header to an empty entry, using the same ini and
    ''' ClsGloval.ClsUnit.Seikyu rules as ue_header_copy for the billing-target and payment
    ''' defaults. It also clears the left-pane selections and the balloon tip, and ends with the
    ''' header marked unmodified.
    ''' </summary>
    Private Sub ue_header_new(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        Dim ip_buffer As String

        buy_ = New str_buy
        ' Makes sure row 0 exists before any SetValue(0, ...) below.
        Uc_header1.RowCount = 1

        ib_Newcust_mode = False
        Call ue_header_enableset(False)

        ' Same fallback-to-"1" ini read as in ue_header_copy. Unlike the copy path, it is applied
        ' unconditionally.
        ip_buffer = "1"
        GetIniFile("tyumonsyo", "seikyu_print", ip_buffer)
        '売上単位で請求しないなら請求対象は、常に"1"とする
        If ClsGloval.ClsUnit.Seikyu = False Then
            Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
            buy_.seikyu_taisyo_flg = "1"
            ip_buffer = "1"
        End If

        Select Case ip_buffer
            Case "0" '受付時請求対象
                Uc_header1.SetValue(0, "seikyu_taisyo_flg", "0")
                buy_.seikyu_taisyo_flg = "0"
            Case "1" ' 伝票発行時請求対象
                Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
                buy_.seikyu_taisyo_flg = "1"
            Case Else '上記パラメータ異常時
                Uc_header1.SetValue(0, "seikyu_taisyo_flg", "1")
                buy_.seikyu_taisyo_flg = "1"
        End Select

        Uc_header1.SetValue(0, "seikyu_cd", Nothing)
        Uc_header1.SetValue(0, "seikyu_name", "")
        Uc_header1.SetValue(0, "seikyu_no", "")
        Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
        buy_.seikyu_print_flg = "0"

        ' The payment code and name cells are prefilled with ClsGloval.gs_nyukin only when this
        ' file exists in the application's startup folder.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dmf.dll") Then
            Uc_header1.SetValue(0, "siharai_cd", ClsGloval.gs_nyukin)
            Uc_header1.SetValue(0, "siharai_name", ClsGloval.gs_nyukin)
        End If

        ' Unlike ue_header_copy, this also sets buy_.nyukin_name: to ClsGloval.gs_nyukinName when
        ' confirmed, and to "" otherwise. That value feeds the nyukin_name test at the end of
        ' ue_seikyu_enableset.
        If ip_buffer = "0" Then
            '請求対象が受付である場合は即入金確定している 2016.02.10
            Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
            buy_.nyukin_kakutei_flg = "1"
            buy_.snyukindt = Date.Today.ToString("yyyy/MM/dd")
            Uc_header1.SetValue(0, "snyukindt", Date.Today.ToString("yyyy/MM/dd"))
            '入金維持区分とカナ名をセット
            Uc_header1.SetValue(0, "nyukin_name", ClsGloval.gs_nyukin) ' #7760　デフォルト設定値から取得するよう変更
            buy_.nyukin_cd = ClsGloval.gs_nyukin
            buy_.nyukin_name = ClsGloval.gs_nyukinName
        Else
            Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
            buy_.nyukin_kakutei_flg = "0"
            Uc_header1.SetValue(0, "snyukindt", Nothing)
            Uc_header1.SetValue(0, "nyukin_name", Nothing)
            buy_.nyukin_cd = Nothing
            buy_.nyukin_name = ""
        End If

        If ClsGloval.ClsUnit.Seikyu = False Then
            Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
            buy_.nyukin_kakutei_flg = "0"
            Uc_header1.SetValue(0, "snyukindt", Nothing)
            Uc_header1.SetValue(0, "nyukin_name", Nothing)
            buy_.nyukin_cd = Nothing
            buy_.nyukin_name = ""
        End If


        ' Empties the rows of the customer_name combo's DataTable, when one is bound, so no
        ' earlier customer list stays in the dropdown.
        If DirectCast(DirectCast(Uc_header1(0, "customer_name"), InputMan.GcComboBoxCell).DataSource, DataTable) Is Nothing Then
        Else
            DirectCast(DirectCast(Uc_header1(0, "customer_name"), InputMan.GcComboBoxCell).DataSource, DataTable).Rows.Clear()
        End If

        Uc_header1.SetValue(0, "customer_id", Nothing)
        Uc_header1.SetValue(0, "customer_name", "")
        Uc_header1.SetValue(0, "customer_tel", "")
        Uc_header1.SetValue(0, "customer_name", "")
        ' A new entry starts with keisyo "001" rather than blank.
        Uc_header1.SetValue(0, "keisyo", "001")
        Uc_header1.SetValue(0, "customer_name2", "")
        Uc_header1.SetValue(0, "customer_zip", "")
        Uc_header1.SetValue(0, "customer_add1", "")
        Uc_header1.SetValue(0, "customer_add2", "")
        Uc_header1.SetValue(0, "customer_add3", "")
        Uc_header1.SetValue(0, "customer_fax", "")
        Uc_header1.SetValue(0, "customer_keitai", "")
        Uc_header1.SetValue(0, "biko", "")

        Uc_header1.SetValue(0, "tyui_flg", False)


        buy_.Customer_email = ""
        buy_.Customer_kana = ""
        buy_.Customer_tel2 = ""

        ' Runs with the fresh buy_, so for il_no 0 the billing-target cell is unlocked, and the
        ' payment cells follow the seikyu_taisyo_flg chosen above.
        Call ue_seikyu_enableset()
        '左ペイン用
        is_IraiKen = ""
        is_IraiTown = ""
        is_IraiCity = ""
        cm_Iraicity.Items.Clear()
        cm_Iraitown.Items.Clear()
        cm_Iraiken.Items.Clear()

        ' 顧客選択バルンチップ
        Call header_resetballoontip()

        ' Cleared after all the writes above, so the freshly initialized header does not start out
        ' counted as edited.
        Uc_header1.Modified = False

    End Sub

#End Region

#Region " 制御 "
    '**********************************
    '　引数:なし
    '　戻値:なし
    '**********************************
    Private Sub ue_seikyu_enableset()

        ' The il_no 0 (or Nothing) case always unlocks the billing-target cell, and it is the only
        ' case in which this method also writes payment values.
        If il_no = 0 OrElse il_no = Nothing Then
            Uc_header1(0, "seikyu_taisyo_flg").Selectable = True
            Uc_header1(0, "seikyu_taisyo_flg").Style.BackColor = Color.White

        Else
            ' For any other il_no, the billing-target cell starts out locked and grey. The two
            ' checks below can then reopen it.
            Uc_header1(0, "seikyu_taisyo_flg").Selectable = False
            Uc_header1(0, "seikyu_taisyo_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
            ' It reopens when billed at slip issue but not yet printed, or billed at reception but
            ' payment not yet confirmed. E.g. flag "1" with print "1" stays locked.
            If buy_.seikyu_taisyo_flg = "1" And buy_.seikyu_print_flg = "0" Then
                Uc_header1(0, "seikyu_taisyo_flg").Selectable = True
                Uc_header1(0, "seikyu_taisyo_flg").Style.BackColor = Color.White

            End If

            If buy_.seikyu_taisyo_flg = "0" And buy_.nyukin_kakutei_flg = "0" Then
                Uc_header1(0, "seikyu_taisyo_flg").Selectable = True
                Uc_header1(0, "seikyu_taisyo_flg").Style.BackColor = Color.White

            End If

        End If

        ' A billing target of "0" means billing at reception. For il_no 0 this makes payment
        ' confirmed today with the default payment name; for any il_no it leaves the three payment
        ' cells editable.
        If buy_.seikyu_taisyo_flg = "0" Then
            If il_no = 0 OrElse il_no = Nothing Then
                Uc_header1.SetValue(0, "seikyu_print_flg", "")
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
                buy_.nyukin_kakutei_flg = "1"
                ' The cell receives a Date value while buy_.snyukindt receives the "yyyy/MM/dd"
                ' string.
                Uc_header1.SetValue(0, "snyukindt", Date.Today.Date)
                buy_.snyukindt = Date.Today.ToString("yyyy/MM/dd")
                Uc_header1.SetValue(0, "nyukin_name", ClsGloval.gs_nyukin) ' #7760　デフォルト設定値から取得するよう変更
                buy_.nyukin_cd = ClsGloval.gs_nyukin
            End If

            '入金確定フラグセレクタブル
            Uc_header1(0, "nyukin_kakutei_flg").Selectable = True
            Uc_header1(0, "nyukin_kakutei_flg").Style.BackColor = Color.White
            '入金日付
            Uc_header1(0, "snyukindt").Selectable = True
            Uc_header1(0, "snyukindt").Style.BackColor = Color.White
            '入金名
            Uc_header1(0, "nyukin_name").Selectable = True
            Uc_header1(0, "nyukin_name").Style.BackColor = Color.White

        Else
            ' With a target other than "0" and il_no 0, payment is reset to unconfirmed and its
            ' three cells are locked grey.
            If il_no = 0 OrElse il_no = Nothing Then
                Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
                buy_.nyukin_kakutei_flg = "0"
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
                Uc_header1.SetValue(0, "snyukindt", Nothing)

                buy_.snyukindt = Nothing
                Uc_header1.SetValue(0, "nyukin_name", Nothing)
                buy_.nyukin_cd = Nothing

                '入金確定フラグセレクタブル
                Uc_header1(0, "nyukin_kakutei_flg").Selectable = False
                Uc_header1(0, "nyukin_kakutei_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
                '入金日付
                Uc_header1(0, "snyukindt").Selectable = False
                Uc_header1(0, "snyukindt").Style.BackColor = Color.FromArgb(224, 224, 224)
                '入金名
                Uc_header1(0, "nyukin_name").Selectable = False
                Uc_header1(0, "nyukin_name").Style.BackColor = Color.FromArgb(224, 224, 224)

            Else
                '請求済み
                Select Case buy_.seikyu_print_flg
                    ' For an existing record, the print flag decides: "1" unlocks the payment
                    ' cells, "0" and "2" lock them. Any other value leaves their selectability as
                    ' it was.
                    Case "1"
                        '入金確定フラグ
                        Uc_header1(0, "nyukin_kakutei_flg").Selectable = True
                        Uc_header1(0, "nyukin_kakutei_flg").Style.BackColor = Color.White
                        '入金日付
                        Uc_header1(0, "snyukindt").Selectable = True
                        Uc_header1(0, "snyukindt").Style.BackColor = Color.White
                        '入金名
                        Uc_header1(0, "nyukin_name").Selectable = True
                        Uc_header1(0, "nyukin_name").Style.BackColor = Color.White
                    Case "0", "2"
                        '入金確定フラグセレクタブル
                        Uc_header1(0, "nyukin_kakutei_flg").Selectable = False
                        Uc_header1(0, "nyukin_kakutei_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
                        '入金日付
                        Uc_header1(0, "snyukindt").Selectable = False
                        Uc_header1(0, "snyukindt").Style.BackColor = Color.FromArgb(224, 224, 224)
                        '入金名
                        Uc_header1(0, "nyukin_name").Selectable = False
                        Uc_header1(0, "nyukin_name").Style.BackColor = Color.FromArgb(224, 224, 224)
                End Select
            End If
        End If

        ' The exact nyukin_name "複数回入金" overrides everything above: the payment cells are locked
        ' regardless of the billing target or il_no.
        If buy_.nyukin_name = "複数回入金" Then
            Uc_header1(0, "nyukin_kakutei_flg").Selectable = False
            Uc_header1(0, "nyukin_kakutei_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
            '入金日付
            Uc_header1(0, "snyukindt").Selectable = False
            Uc_header1(0, "snyukindt").Style.BackColor = Color.FromArgb(224, 224, 224)
            '入金名
            Uc_header1(0, "nyukin_name").Selectable = False
            Uc_header1(0, "nyukin_name").Style.BackColor = Color.FromArgb(224, 224, 224)

            ' hukusuText is shown only in that nyukin_name case and hidden for every other name.
            Uc_header1(0, "hukusuText").Visible = True
        Else
            Uc_header1(0, "hukusuText").Visible = False
        End If
    End Sub


#End Region


End Class
