' Loads, edits and saves one customer record in this user control. ue_new clears the inputs,
' ue_query reads a customer by id into them, ue_preupdate checks the category flags and ue_update
' inserts or updates through Cls_customer; SetData and GetData move values between the controls
' and a Cls_customer without touching the database. ue_new, ue_query and a successful ue_update
' end with CheckOrginal on pnl_main, and the Leave handler's CheckEdit calls decide the modified
' flag raised to the parent. The il_custid field ties these together: while it is Nothing,
' ue_update inserts instead of updating.
Option Strict Off
Option Explicit On

Imports cls
Imports cmn

Partial Public Class Uct_cust
    Inherits UserControl

    '顧客一覧変更を伝搬するイベント

    Private Sub Uct_cust_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        '---------------------------------------------------------------------------
        '   機能：値が変わっているかを返す
        '   引数：なし
        '   戻値：なし
        '   備考：
        '---------------------------------------------------------------------------
        Dim lb_ans As Boolean
        lb_ans = False

        ' Or is used rather than OrElse, so CheckEdit runs on both containers; a False from either
        ' one sets the modified flag to True.
        If CheckEdit(Me.pnl_main) = False Or _
            CheckEdit(Me.GroupBox1) = False Then
            lb_ans = True
        End If

        RaiseEvent SetModFlg(lb_ans)

        RaiseEvent SetKenModFlg(KenModFlg)

    End Sub

    Private Sub Uct_cust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'かな入力処理
        With Me
            KanaConverter.StartKanaWatch(.txt_customer_name, .txt_Customer_kana)
        End With

        InitialSetup()
        ' ue_new selects fixed indexes in several combo boxes, which throws if a box holds too few
        ' items, so the setup call has to run first.
        ue_new()

    End Sub

    ''' <summary>
    ''' With copyflg True only the id, tip state and default slip type are reset and the typed
    ''' customer fields stay, so they can be saved as a new customer; False also clears every input
    ''' and the address pick lists.
    ''' </summary>
    Public Sub ue_new(Optional ByVal copyflg As Boolean = False)
        '新規追加
        il_custid = Nothing
        TipShown = False
        Me.lbl_Customer_id.Text = ""
        Me.cb_Customer_id.Text = ""
        ' In new mode the id is shown as a label and the id combo is hidden; the label stays blank
        ' until ue_update or SetData assigns an id.
        Me.lbl_Customer_id.Visible = True
        Me.cb_Customer_id.Visible = False

        Me.lbl_ini_dentype.Text = ClsGloval.gs_inidenpyoName
        If copyflg = False Then
            '顧客情報入力クリア
            Me.txt_Customer_tel.Text = ""
            Me.cm_meisyo.Items.Clear()
            Me.txt_customer_name.Text = ""
            Me.txt_Customer_kana.Text = ""
            Me.txt_Customer_name2.Text = ""
            ' A new customer gets the second honorific entry, whereas ue_query selects the first
            ' one when the stored honorific is empty.
            Me.cbo_keisyo.SelectedIndex = 1
            Me.cbo_cust_bunrui.SelectedIndex = 0
            Me.txt_Customer_zip.Text = ""
            Me.txt_Customer_add1.Text = ""
            Me.txt_Customer_add2.Text = ""
            Me.txt_Customer_add3.Text = ""
            Me.txt_Customer_fax.Text = ""
            Me.txt_Customer_tel2.Text = ""
            Me.txt_Customer_keitai.Text = ""
            Me.txt_Customer_email.Text = ""
            Me.cbo_seikyu.SelectedIndex = 0
            Me.cbo_hasusyori_kbn.SelectedIndex = 0
            Me.cbo_hasusyori_kbn.Visible = False
            Me.lbl_hasusyori.Visible = False
            Me.cbo_priority.SelectedIndex = 0
            Me.txt_priority_comment.Text = ""
            ' The priority comment stays disabled while priority is at index 0; ue_query enables
            ' it for any other priority.
            Me.txt_priority_comment.Enabled = False
            Me.txt_cust_memo.Text = ""
            Me.txt_cust_memo2.Text = ""
            SelectedPrefecture = ""
            is_city = ""
            is_town = ""
            PrefectureMenu.Items.Clear()
            cm_city.Items.Clear()
            cm_town.Items.Clear()

            PreviousPrefecture = ""

            dm_eject.Checked = False

        End If

        '編集対象の配下の項目がオリジナル値に変更
        CheckOrginal(Me.pnl_main)
    End Sub


    ''' <summary>
    ''' Clears the form through ue_new, reads the customer by id and company, fills the controls and
    ''' records them as originals. Returns False only when the select fails.
    ''' </summary>
    Public Function ue_query(ByVal id As Long) As Boolean
        Call ue_new()

        ' The id is set before the query, so on a failed select the control keeps this id with
        ' empty fields, and a later ue_update would take the update path.
        il_custid = id
        '顧客データの取得
        Dim ls_sql As String
        Dim ds As New DataSet
        ls_sql = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_kana, Customer.Customer_zip, " & vbCrLf
        ls_sql &= "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel," & vbCrLf
        ls_sql &= "Customer.Customer_fax, Customer.Customer_keitai, Customer.Customer_email, Customer.keisyo, " & vbCrLf
        ls_sql &= "Customer.send_flg, Customer.receive_flg, Customer.hasusyori_kbn, Customer.seikyu_cd, Customer.seikyu_flg, " & vbCrLf
        ls_sql &= "Customer.cust_bunrui, Customer.Customer_name2, Customer.cust_memo, Customer.cust_memo2, "
        ls_sql &= "Customer.priority_cd, Customer.priority_comment, DenType.denname, Customer.Customer_tel2, customer.dmejectflg " & vbCrLf
        ls_sql &= "FROM Customer LEFT OUTER JOIN DenType ON Customer.company_cd = DenType.company_cd and " & vbCrLf
        ls_sql &= "Customer.ini_dentype = DenType.dentype " & vbCrLf
        ' Single quotes in the company code are doubled for the SQL literal; the id is numeric and
        ' goes in as its ToString text.
        ls_sql &= "WHERE Customer.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and Customer.Customer_id = " & Me.il_custid.ToString
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return False
        End If
        ' When no row matches, the cleared fields are recorded as originals and True is still
        ' returned, so the result does not tell a missing customer from a found one.
        If ds.Tables(0).Rows.Count > 0 Then

            Dim row As DataRow
            Me.pnl_main.SuspendLayout()


            ' Each row overwrites every control, so if the query returned several rows the last
            ' one would be shown.
            For Each row In ds.Tables(0).Rows
                ' The id is zero-padded to six digits, e.g. 42 becomes "000042"; larger ids print
                ' in full.
                Me.lbl_Customer_id.Text = CType(row("Customer_id"), Long).ToString("000000")
                Me.cb_Customer_id.Text = CType(row("Customer_id"), Long).ToString("000000")
                Me.txt_Customer_tel.Text = (BlankCheckValue(row("Customer_tel"), TypeS.Str)).ToString
                Me.txt_customer_name.Text = (BlankCheckValue(row("Customer_name"), TypeS.Str)).ToString
                Me.txt_Customer_kana.Text = (BlankCheckValue(row("Customer_kana"), TypeS.Str)).ToString
                Me.txt_Customer_name2.Text = (BlankCheckValue(row("Customer_name2"), TypeS.Str)).ToString
                ' Comparing a string with Nothing using = treats Nothing as an empty string, so a
                ' NULL keisyo (whose ToString is empty) also selects index 0.
                If row("keisyo").ToString = Nothing Then
                    Me.cbo_keisyo.SelectedIndex = 0
                Else
                    Me.cbo_keisyo.SelectedValue = BlankCheckValue(row("keisyo"), TypeS.Str)
                End If
                Me.txt_Customer_zip.Text = (BlankCheckValue(row("Customer_zip"), TypeS.Str)).ToString
                Me.txt_Customer_add1.Text = (BlankCheckValue(row("Customer_add1"), TypeS.Str)).ToString
                Me.txt_Customer_add2.Text = (BlankCheckValue(row("Customer_add2"), TypeS.Str)).ToString
                Me.txt_Customer_add3.Text = (BlankCheckValue(row("Customer_add3"), TypeS.Str)).ToString
                Me.txt_Customer_fax.Text = (BlankCheckValue(row("Customer_fax"), TypeS.Str)).ToString
                Me.txt_Customer_tel2.Text = (BlankCheckValue(row("Customer_tel2"), TypeS.Str)).ToString
                Me.txt_Customer_keitai.Text = (BlankCheckValue(row("Customer_keitai"), TypeS.Str)).ToString
                Me.txt_Customer_email.Text = (BlankCheckValue(row("Customer_email"), TypeS.Str)).ToString

                If row("seikyu_cd").ToString <> Nothing Then
                    ' Only a match above index 0 is applied; a code missing from ListSeikyu (-1)
                    ' or at index 0 leaves the index 0 that ue_new set. ListSeikyu is assumed to
                    ' line up with the combo's items.
                    If ListSeikyu.IndexOf((BlankCheckValue(row("seikyu_cd"), TypeS.Str)).ToString) > 0 Then
                        Me.cbo_seikyu.SelectedIndex = ListSeikyu.IndexOf((BlankCheckValue(row("seikyu_cd"), TypeS.Str)).ToString)
                    End If
                End If

                ' Only the text "1" checks a box; "0", NULL or any other value unchecks it.
                If row("send_flg").ToString = "1" Then
                    Me.ckb_send_flg.Checked = True
                Else
                    Me.ckb_send_flg.Checked = False
                End If

                If row("receive_flg").ToString = "1" Then
                    Me.ckb_receive_flg.Checked = True
                Else
                    Me.ckb_receive_flg.Checked = False
                End If

                If row("seikyu_flg").ToString = "1" Then
                    Me.ckb_seikyu_flg.Checked = True
                Else
                    Me.ckb_seikyu_flg.Checked = False
                End If

                If row("hasusyori_kbn").ToString = Nothing Then
                    ' An empty rounding code leaves the combo with no selection (-1), so its
                    ' SelectedValue is Nothing when ue_update reads it.
                    Me.cbo_hasusyori_kbn.SelectedIndex = -1
                Else
                    Me.cbo_hasusyori_kbn.SelectedValue = BlankCheckValue(row("hasusyori_kbn"), TypeS.Str)
                End If

                ' denname is NULL when the left join found no DenType row for the customer's
                ' initial slip type.
                Me.lbl_ini_dentype.Text = (BlankCheckValue(row("denname"), TypeS.Str)).ToString

                If row("cust_bunrui").ToString <> Nothing Then
                    ' The category is matched against the combo's item text, not a separate code
                    ' list, and the same rule applies: index 0 or no match keeps index 0.
                    If Me.cbo_cust_bunrui.Items.IndexOf(row("cust_bunrui").ToString) > 0 Then
                        Me.cbo_cust_bunrui.SelectedIndex = Me.cbo_cust_bunrui.Items.IndexOf(row("cust_bunrui").ToString)
                    End If
                End If

                If row("priority_cd").ToString <> Nothing Then
                    If ListPriority.IndexOf((row("priority_cd").ToString)) > 0 Then
                        Me.cbo_priority.SelectedIndex = ListPriority.IndexOf(row("priority_cd").ToString)
                    End If
                End If

                Me.txt_priority_comment.Text = (BlankCheckValue(row("priority_comment"), TypeS.Str)).ToString

                ' The comment box is enabled only when a priority other than the first entry was
                ' matched.
                If Me.cbo_priority.SelectedIndex = 0 Then
                    Me.txt_priority_comment.Enabled = False
                Else
                    Me.txt_priority_comment.Enabled = True
                End If

                Me.txt_cust_memo.Text = (BlankCheckValue(row("cust_memo"), TypeS.Str)).ToString
                Me.txt_cust_memo2.Text = (BlankCheckValue(row("cust_memo2"), TypeS.Str)).ToString

                ' An empty flag and any value other than "1" both leave the DM box unchecked.
                If (BlankCheckValue(row("dmejectflg"), TypeS.Str)).ToString <> "" Then

                    If (BlankCheckValue(row("dmejectflg"), TypeS.Str)).ToString = "1" Then
                        Me.dm_eject.Checked = True
                    Else
                        Me.dm_eject.Checked = False
                    End If
                Else

                    Me.dm_eject.Checked = False
                End If

                ' The tip is shown with the raw priority code and comment for each loaded row.
                Call ShowBalloonTip((BlankCheckValue(row("priority_cd"), TypeS.Str)).ToString, (BlankCheckValue(row("priority_comment"), TypeS.Str)).ToString)
            Next
            ' Layout was suspended before the fills so the panel lays out once here instead of
            ' once per control.
            Me.pnl_main.ResumeLayout(True)

        End If
        ' The loaded values become the originals, so leaving the control right after a load
        ' reports no change.
        CheckOrginal(Me.pnl_main)
        Return True
    End Function

    Public Function ue_preupdate() As Boolean
        '登録前処理。正常終了の場合True

        '区分チェック
        If Me.ckb_send_flg.Checked <> True AndAlso Me.ckb_receive_flg.Checked <> True AndAlso Me.ckb_seikyu_flg.Checked <> True Then
            ' At least one of send, receive or billing must be checked, otherwise the save is
            ' stopped here.
            MessageBox.Show("区分が入力されていません。", "確認")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the controls into a Cls_customer, then inserts a new row under the given id or
    ''' updates the row for il_custid. The id argument is used only for an insert.
    ''' </summary>
    Public Function ue_update(ByVal id As Long) As Boolean
        Dim cls As New Cls_customer
        With cls
            .Ctel = Me.txt_Customer_tel.Text
            .Cname = Me.txt_customer_name.Text
            .Ckana = Me.txt_Customer_kana.Text
            .Cname2 = Me.txt_Customer_name2.Text
            .Ckeisyo = Me.cbo_keisyo.SelectedValue
            .CBun = Me.cbo_cust_bunrui.Text
            ' Hyphens are stripped from the postal code, e.g. "123-4567" is stored as "1234567".
            .Czip = Me.txt_Customer_zip.Text.Replace("-", "")
            .Cadd1 = Me.txt_Customer_add1.Text
            .Cadd2 = Me.txt_Customer_add2.Text
            .Cadd3 = Me.txt_Customer_add3.Text
            .Cfax = Me.txt_Customer_fax.Text
            .Ctel2 = Me.txt_Customer_tel2.Text
            .Ckeitai = Me.txt_Customer_keitai.Text
            .Cemail = Me.txt_Customer_email.Text
            If Me.dm_eject.Checked = True Then
                .Cdmejectflg = "1"
            Else
                .Cdmejectflg = "0"
            End If

            ' ListSeikyu is read at the combo's selected index; an empty entry there is stored as
            ' Nothing rather than "". A selected index of -1 would throw here.
            If ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex) = "" Then
                .Cseikyucd = Nothing
            Else
                .Cseikyucd = ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex)
            End If
            If Me.ckb_send_flg.Checked = True Then
                .Csendflg = "1"
            Else
                .Csendflg = "0"
            End If
            If Me.ckb_receive_flg.Checked = True Then
                .Crecflg = "1"
            Else
                .Crecflg = "0"
            End If
            If Me.ckb_seikyu_flg.Checked = True Then
                .Cseikyuflg = "1"
            Else
                .Cseikyuflg = "0"
            End If
            .Chasusyori = Me.cbo_hasusyori_kbn.SelectedValue
            .Cmemo = Me.txt_cust_memo.Text
            .Cmemo2 = Me.txt_cust_memo2.Text
            ' The priority code comes from ListPriority at the same index as the priority combo.
            .Cpriority = ListPriority(Me.cbo_priority.SelectedIndex)
            .Cpriority_comment = Me.txt_priority_comment.Text

            ' A Nothing id, the state ue_new leaves, means a customer not yet saved.
            If il_custid = Nothing Then
                '新規追加
                If .InsertCustomer(id, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, Nothing, Nothing) = False Then
                    ' The insert uses the logged-in company and its default slip type code.
                    Return False
                End If
                il_custid = id
                ' The row is already inserted at this point, so a failure while formatting the
                ' displayed id is caught and ignored rather than reported as a failed save.
                Try
                    Me.lbl_Customer_id.Text = Convert.ToInt64(Me.il_custid).ToString("000000")
                    Me.cb_Customer_id.Text = Convert.ToInt64(Me.il_custid).ToString("000000")
                Catch ex As Exception

                End Try
            Else

                ' Same edit test as the Leave handler: the update runs only when a container
                ' reports a change, so an unchanged customer returns True without any write.
                If CheckEdit(Me.pnl_main) = False Or _
                   CheckEdit(Me.GroupBox1) = False Then
                    '更新
                    If .UpdateCustomer(Me.il_custid, ClsGloval.gs_company, Nothing, Nothing) = False Then
                        Return False
                    End If
                End If
            End If
        End With

        '編集対象の配下の項目がオリジナル値に変更
        CheckOrginal(Me.pnl_main)

        Return True
    End Function

    ''' <summary>
    ''' Builds a StrCustomer from the current control values and il_custid for the caller to use
    ''' after a save.
    ''' </summary>
    Public Function ue_after_update() As StrCustomer
        '更新後パラメータ設定
        Dim str_cust As New StrCustomer
        str_cust.Customer_id = Me.il_custid
        str_cust.Customer_name = Me.txt_customer_name.Text
        str_cust.Customer_name2 = Me.txt_Customer_name2.Text
        ' Unlike ue_update, the postal code is passed as typed, hyphens included.
        str_cust.Customer_zip = Me.txt_Customer_zip.Text
        str_cust.Customer_add1 = Me.txt_Customer_add1.Text
        str_cust.Customer_add2 = Me.txt_Customer_add2.Text
        str_cust.Customer_add3 = Me.txt_Customer_add3.Text
        str_cust.Customer_tel = Me.txt_Customer_tel.Text
        str_cust.Customer_fax = Me.txt_Customer_fax.Text
        str_cust.Customer_tel2 = Me.txt_Customer_tel2.Text
        str_cust.Customer_keitai = Me.txt_Customer_keitai.Text
        str_cust.Customer_email = Me.txt_Customer_email.Text
        ' The payment field is always set to the fixed code "001", whatever the form shows.
        str_cust.Customer_nyukin = "001"
        str_cust.Customer_kana = Me.txt_Customer_kana.Text
        If ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex) = "" Then
            str_cust.seikyu_cd = Nothing
        Else
            str_cust.seikyu_cd = ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex)
        End If
        str_cust.keisyo = Me.cbo_keisyo.SelectedValue


        Dim cls As New Cls_customer
        If cls.SearchKeyCustomer(Me.il_custid, ClsGloval.gs_company, Nothing, Nothing) = False Then
            str_cust.ini_dentype = cls.Cdentype
        Else
            str_cust.ini_dentype = Nothing
        End If

        str_cust.cust_memo = Me.txt_cust_memo.Text
        str_cust.cust_memo2 = Me.txt_cust_memo2.Text
        ' ListPriority must line up with the priority combo's items, as in ue_update.
        str_cust.priority = ListPriority.Item(Me.cbo_priority.SelectedIndex)
        str_cust.priority_comment = Me.txt_priority_comment.Text

        Return str_cust
    End Function

    ''' <summary>
    ''' Fills the controls from a Cls_customer without reading the database, and does not record the
    ''' values as originals.
    ''' </summary>
    Public Sub SetData(ByVal id As Long, ByVal data As Cls_customer)
        ' Against a Long, Nothing means 0, so an id of 0 clears the stored id and the labels and a
        ' later ue_update will insert.
        If id <> Nothing Then
            Me.il_custid = id.ToString
            Me.lbl_Customer_id.Text = Convert.ToInt64(il_custid).ToString("000000")
            Me.cb_Customer_id.Text = Convert.ToInt64(il_custid).ToString("000000")
        Else
            Me.il_custid = Nothing
            Me.lbl_Customer_id.ResetText()
            Me.cb_Customer_id.ResetText()
        End If
        Me.txt_Customer_tel.Text = data.Ctel
        Me.txt_customer_name.Text = data.Cname
        Me.txt_Customer_kana.Text = data.Ckana         'かな追加 22/08/24
        Me.txt_Customer_name2.Text = data.Cname2
        Me.cbo_keisyo.SelectedValue = data.Ckeisyo
        Me.txt_Customer_zip.Text = data.Czip
        Me.txt_Customer_add1.Text = data.Cadd1
        Me.txt_Customer_add2.Text = data.Cadd2
        Me.txt_Customer_add3.Text = data.Cadd3
        Me.txt_Customer_fax.Text = data.Cfax
        '2020/08/27_20070_ケイタイ電話番号項目を追加
        Me.txt_Customer_keitai.Text = data.Ckeitai
        Me.txt_Customer_tel2.Text = data.Ctel2
        Me.txt_Customer_email.Text = data.Cemail
        Me.txt_cust_memo.Text = data.Cmemo
        If data.Cdmejectflg = "1" Then
            Me.dm_eject.Checked = True
        Else
            Me.dm_eject.Checked = False
        End If
        ' As in ue_query, a billing code matching only index 0 or nothing at all selects index 0.
        If Me.ListSeikyu.IndexOf(BlankCheckValue(data.Cseikyucd, TypeS.Str)) > 0 Then
            Me.cbo_seikyu.SelectedIndex = Me.ListSeikyu.IndexOf(BlankCheckValue(data.Cseikyucd, TypeS.Str))
        Else
            Me.cbo_seikyu.SelectedIndex = 0
        End If
        ' The receive flag is checked every time, whatever data holds.
        Me.ckb_receive_flg.Checked = True
        If data.Cseikyuflg = "1" Then
            Me.ckb_seikyu_flg.Checked = True
        Else
            Me.ckb_seikyu_flg.Checked = False
        End If
        If data.Csendflg = "1" Then
            Me.ckb_send_flg.Checked = True
        Else
            Me.ckb_send_flg.Checked = False
        End If
        ' A rounding code not among the combo's values leaves the current selection unchanged.
        Me.cbo_hasusyori_kbn.SelectedValue = data.Chasusyori
        Me.txt_cust_memo.Text = data.Cmemo
        Me.txt_cust_memo2.Text = data.Cmemo2
        ' The match is tested on the blank-checked code but the index is looked up with the raw
        ' code; any result of 0 or below selects the first priority.
        If Me.ListPriority.IndexOf(BlankCheckValue(data.Cpriority, TypeS.Str)) > 0 Then
            Me.cbo_priority.SelectedIndex = Me.ListPriority.IndexOf(data.Cpriority)
        Else
            Me.cbo_priority.SelectedIndex = 0
        End If
        Me.txt_priority_comment.Text = data.Cpriority_comment

        Call SetComment()

        ' The tip receives the priority code and comment straight from data, not the values the
        ' combos ended up with.
        Call ShowBalloonTip(data.Cpriority, data.Cpriority_comment)

    End Sub

    ''' <summary>
    ''' Copies the control values into the passed object's properties, the reverse of SetData,
    ''' without saving anything.
    ''' </summary>
    Public Sub GetData(ByRef data As Cls_customer)
        data.Ctel = Me.txt_Customer_tel.Text
        data.Cname = Me.txt_customer_name.Text
        data.Ckana = Me.txt_Customer_kana.Text         'かな追加 22/08/24
        data.Cname2 = Me.txt_Customer_name2.Text
        data.Ckeisyo = Me.cbo_keisyo.SelectedValue
        ' Hyphens are stripped from the postal code here as in ue_update.
        data.Czip = Me.txt_Customer_zip.Text.Replace("-", "")
        data.Cadd1 = Me.txt_Customer_add1.Text
        data.Cadd2 = Me.txt_Customer_add2.Text
        data.Cadd3 = Me.txt_Customer_add3.Text
        data.Cfax = Me.txt_Customer_fax.Text
        data.Ckeitai = Me.txt_Customer_keitai.Text
        data.Ctel2 = Me.txt_Customer_tel2.Text
        data.Cemail = Me.txt_Customer_email.Text
        data.Cmemo = Me.txt_cust_memo.Text

        If Me.dm_eject.Checked = True Then
            data.Cdmejectflg = "1"
        Else
            data.Cdmejectflg = "0"
        End If

        ' Same mapping as in ue_update: an empty ListSeikyu entry at the selected index becomes
        ' Nothing.
        If ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex) = "" Then
            data.Cseikyucd = Nothing
        Else
            data.Cseikyucd = ListSeikyu.Item(Me.cbo_seikyu.SelectedIndex)
        End If
        If Me.ckb_receive_flg.Checked = True Then
            data.Crecflg = "1"
        Else
            data.Crecflg = "0"
        End If
        If Me.ckb_seikyu_flg.Checked = True Then
            data.Cseikyuflg = "1"
        Else
            data.Cseikyuflg = "0"
        End If
        ' Get_dataは送付に運賃なしボタンを押すためフラグは"1"
        data.Csendflg = "1"
        ' The category (cust_bunrui) is not copied here, unlike ue_update.
        data.Chasusyori = Me.cbo_hasusyori_kbn.SelectedValue
        data.Cmemo = Me.txt_cust_memo.Text
        data.Cmemo2 = Me.txt_cust_memo2.Text
        ' The priority code is read from ListPriority at the combo's selected index.
        data.Cpriority = ListPriority.Item(Me.cbo_priority.SelectedIndex)
        data.Cpriority_comment = Me.txt_priority_comment.Text

    End Sub


    ''' <summary>
    ''' Enables or disables the name, address and contact inputs and their lookup buttons together;
    ''' the category checkboxes and the billing, priority and memo fields keep their current state.
    ''' </summary>
    Public Sub CtrlEnabled(ByVal bln As Boolean)
        'ctrlロックの為のコントロール：顧客全体
        Me.txt_Customer_tel.Enabled = bln
        Me.txt_customer_name.Enabled = bln
        Me.txt_Customer_kana.Enabled = bln
        Me.txt_Customer_name2.Enabled = bln
        Me.cbo_keisyo.Enabled = bln
        Me.txt_Customer_zip.Enabled = bln
        Me.txt_Customer_add1.Enabled = bln
        Me.txt_Customer_add2.Enabled = bln
        Me.txt_Customer_add3.Enabled = bln
        Me.txt_Customer_fax.Enabled = bln
        Me.txt_Customer_tel2.Enabled = bln
        Me.txt_Customer_keitai.Enabled = bln
        Me.txt_Customer_email.Enabled = bln
        Me.cb_tel.Enabled = bln
        Me.cb_meisyo.Enabled = bln
        Me.cb_tellist.Enabled = bln
        Me.cb_zip.Enabled = bln
        Me.cb_gyakuhiki.Enabled = bln

    End Sub

End Class
