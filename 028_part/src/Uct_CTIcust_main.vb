' Edits one customer record inside a user control. Load fills the lookup lists and clears the
' form. ue_query loads a row into the controls, ue_preupdate and ue_update check and save it, and
' ue_after_update returns the entered values as a StrCustomer. After each load or save,
' CheckOrginal takes a snapshot of control values in ht, so CheckEdit and the Leave handler can
' report unsaved edits through SetModFlg. A changed phone number triggers a duplicate check and
' then a phone-dictionary fill. Focus and F4 on the address boxes step through prefecture, city
' and town menus, with is_ken, is_city, is_town and m_TelNo carrying state between steps.
Imports cmn
Imports cmn.cmnModule
Imports System.Data.OleDb
Imports cls
Imports PremiumCmnForm



Partial Public Class Uct_CTIcust_main


    ''' <summary>
    ''' Snapshot of control values keyed by control name, written by CheckOrginal and read by
    ''' CheckEdit. Text boxes store Text, check and radio boxes store Checked, and combo boxes store
    ''' SelectedIndex.
    ''' </summary>
    Dim ht As New Hashtable
    ''' <summary>
    ''' Phone-dictionary matches from SearchTelData: seven rows by one column per match. Rows are 0
    ''' tel, 1 second name, 2 zip, 3 prefecture, 4 city plus town, 5 chome plus banti, 6 name. The
    ''' numeric prefix of each cm_meisyo item selects its column.
    ''' </summary>
    Dim TelData(,) As String
    ''' <summary>
    ''' Opened and closed around each SearchTelData lookup; cb_meisyo_Click also reads its
    ''' prefecture list.
    ''' </summary>
    Dim m_TelDB As New GallaNo.TalsaNex.TelDB     '電番辞書オブジェクト
    Dim gs_selectforecolor As System.Drawing.Color = Nothing 'Selectする時のカラー
    Dim gs_selectbackcolor As System.Drawing.Color = Nothing 'Selectする時のカラー
    ''' <summary>
    ''' Digits-only copy of the phone field, rebuilt by Get_ken. Get_City and Get_Town reuse it
    ''' without rebuilding, so Get_ken must run first for them to search the current number.
    ''' </summary>
    Public m_TelNo As String = ""        '  制約上のためPUBLIC


    ''' <summary>
    ''' On leaving the control, any difference from the last snapshot in pnl_main or GroupBox1
    ''' raises SetModFlg(True); otherwise it raises SetModFlg(False).
    ''' </summary>
    Private Sub Uct_cust_main_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Dim ib_chg_flg As Boolean = False
        If Not CheckEdit(pnl_main) Or Not CheckEdit(GroupBox1) Then ib_chg_flg = True
        RaiseEvent SetModFlg(ib_chg_flg)
    End Sub

    ''' <summary>
    ''' InitialSetup must run before ue_new, because ue_new selects fixed indexes in combo boxes
    ''' that InitialSetup fills.
    ''' </summary>
    Private Sub Uct_cust_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ime.StartKanaWatch(txt_customer_name, txt_Customer_kana)
        Call InitialSetup()
        ue_new()
    End Sub


    ''' <summary>
    ''' Resets the form for a new customer. Clearing il_custid makes the next ue_update insert
    ''' rather than update. With copyflg True, only the id and slip type are reset, so the other
    ''' entered values stay. The final snapshot makes the reset state the baseline for change
    ''' detection.
    ''' </summary>
    Public Sub ue_new(Optional ByVal copyflg As Boolean = False)

        il_custid = Nothing
        lbl_Customer_id.Text = ""

        lbl_ini_dentype.Text = ClsGloval.gs_inidenpyoName                                '伝票タイプ

        If Not copyflg Then

            txt_Customer_tel.Text = ""
            ' The dictionary match menu from the last phone lookup is emptied along with the
            ' fields it filled.
            cm_meisyo.Items.Clear()
            txt_customer_name.Text = ""
            txt_Customer_kana.Text = ""
            txt_Customer_name2.Text = ""
            ' Index 1 is the first real honorific; index 0 is the blank entry that SetKeisyo adds
            ' first.
            cbo_keisyo.SelectedIndex = 1                                    '敬称
            cbo_cust_bunrui.SelectedIndex = 0                                    'お客様分類
            txt_Customer_zip.Text = ""
            txt_Customer_add1.Text = ""
            txt_Customer_add2.Text = ""
            txt_Customer_add3.Text = ""
            txt_Customer_fax.Text = ""
            txt_Customer_tel2.Text = ""
            txt_Customer_keitai.Text = ""
            txt_Customer_email.Text = ""

            cbo_seikyu.SelectedIndex = 0
            ckb_send_flg.Checked = True
            cbo_hasusyori_kbn.SelectedIndex = 0
            ' The rounding combo and its label stay hidden until the billing flag is checked;
            ' ckb_seikyu_flg_CheckedChanged and ue_query show them again.
            cbo_hasusyori_kbn.Visible = False
            lbl_hasusyori.Visible = False
            cbo_priority.SelectedIndex = 0
            txt_priority_comment.Text = ""
            txt_priority_comment.Enabled = False
            txt_cust_memo.Text = ""
            txt_cust_memo2.Text = ""

            ' Clearing the address-menu state makes the next prefecture, city and town lookups
            ' start over.
            is_ken = ""
            is_city = ""
            is_town = ""
            cm_ken.Items.Clear()
            cm_city.Items.Clear()
            cm_town.Items.Clear()
            mae_ken = ""

            dm_eject.Checked = False

        End If

        Call CheckOrginal(pnl_main)

    End Sub

    ''' <summary>
    ''' Loads customer id for the current company into the controls, returning False only when the
    ''' query fails. With no matching row, the controls keep their contents, the snapshot is still
    ''' retaken and True is returned. il_custid is set first, so a later ue_update updates this id.
    ''' </summary>
    Public Function ue_query(ByVal id As Long) As Boolean

        il_custid = id
        Dim ls_sql As String
        Dim ds As New DataSet
        Dim dr As DataRow

        ls_sql = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_kana, Customer.Customer_zip, " & vbCrLf
        ls_sql = ls_sql & "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel," & vbCrLf
        ls_sql = ls_sql & "Customer.Customer_fax, Customer.Customer_keitai, Customer.Customer_email, Customer.keisyo, " & vbCrLf
        ls_sql = ls_sql & "Customer.send_flg, Customer.receive_flg, Customer.hasusyori_kbn, Customer.seikyu_cd, Customer.seikyu_flg, " & vbCrLf
        ls_sql = ls_sql & "Customer.cust_bunrui, Customer.Customer_name2, Customer.cust_memo, Customer.cust_memo2, " _
                                  & "Customer.priority_cd, Customer.priority_comment, DenType.denname, Customer.Customer_tel2, customer.dmejectflg,customer.syatencd " & vbCrLf
        ls_sql = ls_sql & "FROM Customer LEFT OUTER JOIN DenType ON Customer.company_cd = DenType.company_cd and " & vbCrLf
        ls_sql = ls_sql & "Customer.ini_dentype = DenType.dentype " & vbCrLf
        ls_sql = ls_sql & "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer.Customer_id = " & il_custid.ToString

        If Not MySqlSelect(ls_sql, ds, True) Then Return False

        ' Each loop pass overwrites the same controls, so if several rows came back, the last
        ' row's values would remain.
        If ds.Tables(0).Rows.Count > 0 Then
            pnl_main.SuspendLayout()
            For Each dr In ds.Tables(0).Rows
                ' The id is shown zero-padded to six digits; for example, 42 becomes "000042".
                lbl_Customer_id.Text = CLng(dr.Item("Customer_id")).ToString("000000")
                txt_Customer_tel.Text = BlankCheckValue(dr.Item("Customer_tel"), TypeS.Str).ToString
                txt_customer_name.Text = BlankCheckValue(dr.Item("Customer_name"), TypeS.Str).ToString
                txt_Customer_kana.Text = BlankCheckValue(dr.Item("Customer_kana"), TypeS.Str).ToString
                txt_Customer_name2.Text = BlankCheckValue(dr.Item("Customer_name2"), TypeS.Str).ToString
                ' A blank honorific selects the blank first item. Otherwise SelectedValue matches
                ' the stored code against strValue; for example, "002" selects the second real
                ' honorific.
                If dr.Item("keisyo").ToString = vbNullString Then
                    cbo_keisyo.SelectedIndex = 0
                Else
                    cbo_keisyo.SelectedValue = BlankCheckValue(dr.Item("keisyo"), TypeS.Str)
                End If
                txt_Customer_zip.Text = BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str).ToString
                txt_Customer_add1.Text = BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str).ToString
                txt_Customer_add2.Text = BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str).ToString
                txt_Customer_add3.Text = BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str).ToString
                txt_Customer_fax.Text = BlankCheckValue(dr.Item("Customer_fax"), TypeS.Str).ToString
                txt_Customer_tel2.Text = BlankCheckValue(dr.Item("Customer_tel2"), TypeS.Str).ToString
                txt_Customer_keitai.Text = BlankCheckValue(dr.Item("Customer_keitai"), TypeS.Str).ToString
                txt_Customer_email.Text = BlankCheckValue(dr.Item("Customer_email"), TypeS.Str).ToString
                ' ListSeikyu holds billing-customer ids in the same order as the cbo_seikyu items.
                ' With ListSeikyu = {"", "12", "15"}, a stored code "15" gives index 2. A code not
                ' in the list (IndexOf -1), or one matching the blank entry, leaves the current
                ' selection.
                If dr.Item("seikyu_cd").ToString <> vbNullString Then
                    If ListSeikyu.IndexOf(BlankCheckValue(dr.Item("seikyu_cd"), TypeS.Str).ToString) > 0 Then
                        cbo_seikyu.SelectedIndex = ListSeikyu.IndexOf(BlankCheckValue(dr.Item("seikyu_cd"), TypeS.Str).ToString)
                    End If
                End If
                If dr.Item("send_flg").ToString = "1" Then
                    ckb_send_flg.Checked = True
                Else
                    ckb_send_flg.Checked = False
                End If
                If dr.Item("receive_flg").ToString = "1" Then
                    ckb_receive_flg.Checked = True
                Else
                    ckb_receive_flg.Checked = False
                End If
                If dr.Item("seikyu_flg").ToString = "1" Then
                    ckb_seikyu_flg.Checked = True
                    cbo_hasusyori_kbn.Visible = True
                    lbl_hasusyori.Visible = True
                Else
                    ckb_seikyu_flg.Checked = False
                    cbo_hasusyori_kbn.Visible = False
                    lbl_hasusyori.Visible = False
                End If
                ' A blank rounding code clears the selection with -1; any other code is matched
                ' against the values "0" to "2" set in SetHasusyori.
                If dr.Item("hasusyori_kbn").ToString = vbNullString Then
                    cbo_hasusyori_kbn.SelectedIndex = -1
                Else
                    cbo_hasusyori_kbn.SelectedValue = BlankCheckValue(dr.Item("hasusyori_kbn"), TypeS.Str)
                End If
                lbl_ini_dentype.Text = BlankCheckValue(dr.Item("denname"), TypeS.Str).ToString           '伝票名
                If dr.Item("cust_bunrui").ToString <> vbNullString Then
                    ' Categories are matched by text, since GetCustBunrui adds plain strings;
                    ' index 0 is the blank entry, so only a real category changes the selection.
                    If cbo_cust_bunrui.Items.IndexOf(CType(dr.Item("cust_bunrui").ToString, Object)) > 0 Then
                        cbo_cust_bunrui.SelectedIndex = cbo_cust_bunrui.Items.IndexOf(CType(dr.Item("cust_bunrui").ToString, Object))
                    End If
                End If
                ' Priority codes are mapped to combo indexes through ListPriority in the same way
                ' as the billing code.
                If dr.Item("priority_cd").ToString <> vbNullString Then
                    If ListPriority.IndexOf(dr.Item("priority_cd").ToString) > 0 Then
                        cbo_priority.SelectedIndex = ListPriority.IndexOf(dr.Item("priority_cd").ToString)
                    End If
                End If
                txt_priority_comment.Text = BlankCheckValue(dr.Item("priority_comment"), TypeS.Str).ToString
                ' The comment box is enabled only when a real priority is selected, matching
                ' cbo_priority_SelectedIndexChanged.
                If cbo_priority.SelectedIndex = 0 Then
                    txt_priority_comment.Enabled = False
                Else
                    txt_priority_comment.Enabled = True
                End If
                txt_cust_memo.Text = BlankCheckValue(dr.Item("cust_memo"), TypeS.Str).ToString
                txt_cust_memo2.Text = BlankCheckValue(dr.Item("cust_memo2"), TypeS.Str).ToString
                txt_syaten.Text = BlankCheckValue(dr.Item("syatencd"), TypeS.Str).ToString

                ' A dmejectflg of "1" checks the box; a blank or any other value leaves it
                ' unchecked.
                If BlankCheckValue(dr.Item("dmejectflg"), TypeS.Str).ToString <> "" Then
                    If BlankCheckValue(dr.Item("dmejectflg"), TypeS.Str).ToString = "1" Then
                        dm_eject.Checked = True
                    Else
                        dm_eject.Checked = False
                    End If
                Else
                    dm_eject.Checked = False
                End If


            Next
            pnl_main.ResumeLayout(True)
        End If

        ' The snapshot is taken after loading, so loaded values do not count as edits.
        Call CheckOrginal(pnl_main)

        Return True

    End Function


    ''' <summary>
    ''' Save precondition: at least one of the send, receive and billing flags must be checked.
    ''' Otherwise a message asks for the category and False stops the save.
    ''' </summary>
    Public Function ue_preupdate() As Boolean
        If ckb_send_flg.Checked = False AndAlso ckb_receive_flg.Checked = False AndAlso ckb_seikyu_flg.Checked = False Then
            MessageBox.Show("区分が入力されていません。", "確認")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Saves the form through Cls_customer. With no il_custid (after ue_new), it inserts using the
    ''' id passed by the caller and then shows that id. Otherwise it updates il_custid only when
    ''' CheckEdit finds a change, so an unchanged form makes no database call. A failed insert or
    ''' update returns False before the snapshot is retaken.
    ''' </summary>
    Public Function ue_update(ByVal id As Long) As Boolean

        '新規と更新登録
        Dim ocls As New cls.Cls_customer

        ocls.Ctel = txt_Customer_tel.Text
        ocls.Cname = txt_customer_name.Text
        ocls.Ckana = txt_Customer_kana.Text
        ocls.Cname2 = txt_Customer_name2.Text
        ocls.Ckeisyo = cbo_keisyo.SelectedValue
        ocls.CBun = cbo_cust_bunrui.Text
        ' Hyphens are stripped from the zip before storing; for example, "123-4567" becomes
        ' "1234567".
        ocls.Czip = txt_Customer_zip.Text.Replace("-", "")
        ocls.Cadd1 = txt_Customer_add1.Text
        ocls.Cadd2 = txt_Customer_add2.Text
        ocls.Cadd3 = txt_Customer_add3.Text
        ocls.Cfax = txt_Customer_fax.Text
        ocls.Ctel2 = txt_Customer_tel2.Text
        ocls.Ckeitai = txt_Customer_keitai.Text
        ocls.Cemail = txt_Customer_email.Text
        ' Check boxes are stored as "1" or "0".
        If dm_eject.Checked = True Then
            ocls.Cdmejectflg = "1"
        Else
            ocls.Cdmejectflg = "0"
        End If
        ' The blank first entry of ListSeikyu stores a null billing code; any other entry stores
        ' the selected customer id.
        If ListSeikyu(cbo_seikyu.SelectedIndex) = "" Then
            ocls.Cseikyucd = vbNullString
        Else
            ocls.Cseikyucd = ListSeikyu(cbo_seikyu.SelectedIndex)
        End If
        If ckb_send_flg.Checked = True Then
            ocls.Csendflg = "1"
        Else
            ocls.Csendflg = "0"
        End If
        If ckb_receive_flg.Checked = True Then
            ocls.Crecflg = "1"
        Else
            ocls.Crecflg = "0"
        End If
        If ckb_seikyu_flg.Checked = True Then
            ocls.Cseikyuflg = "1"
        Else
            ocls.Cseikyuflg = "0"
        End If
        ocls.Chasusyori = cbo_hasusyori_kbn.SelectedValue
        ocls.Cmemo = txt_cust_memo.Text
        ocls.Cmemo2 = txt_cust_memo2.Text
        ' ListPriority at the combo's index gives the code of the visible item; index 0 stores the
        ' blank code.
        ocls.Cpriority = ListPriority(cbo_priority.SelectedIndex)
        ocls.Cpriority_comment = txt_priority_comment.Text
        ocls.syatencd = txt_syaten.Text
        ' In VB string comparison Nothing equals "", so both an unset and an empty il_custid take
        ' the insert path.
        If il_custid = vbNullString Then
            If Not ocls.InsertCustomer(id, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, Nothing, Nothing) Then Return False
            il_custid = id
            Try
                ' Shows the new id zero-padded to six digits; a conversion failure leaves the
                ' label unchanged.
                lbl_Customer_id.Text = Convert.ToInt64(il_custid).ToString("000000")
            Catch ex As Exception
            End Try

        Else
            If Not CheckEdit(pnl_main) Or Not CheckEdit(GroupBox1) Then
                If Not ocls.UpdateCustomer(CLng(il_custid), ClsGloval.gs_company, Nothing, Nothing) Then Return False
            End If

        End If

        Call CheckOrginal(pnl_main) 'Check済みをコントロールRoot値に設定

        Return True

    End Function

    ''' <summary>
    ''' Builds the StrCustomer returned to the caller after a save, taking values from the controls
    ''' rather than from the database. Customer_nyukin is fixed at "001", and a blank billing
    ''' selection becomes 0.
    ''' </summary>
    Public Function ue_after_update() As StrCustomer

        Dim ops_customer As StrCustomer   '送り状返却構造体
        '送り状作成用データ構造
        ops_customer.Customer_id = CType(il_custid, Long)
        ops_customer.Customer_name = txt_customer_name.Text
        ops_customer.Customer_name2 = txt_Customer_name2.Text
        ops_customer.Customer_zip = txt_Customer_zip.Text
        ops_customer.Customer_add1 = txt_Customer_add1.Text
        ops_customer.Customer_add2 = txt_Customer_add2.Text
        ops_customer.Customer_add3 = txt_Customer_add3.Text
        ops_customer.Customer_tel = txt_Customer_tel.Text
        ops_customer.Customer_fax = txt_Customer_fax.Text
        ops_customer.Customer_tel2 = txt_Customer_tel2.Text
        ops_customer.Customer_keitai = txt_Customer_keitai.Text
        ops_customer.Customer_email = txt_Customer_email.Text
        ops_customer.Customer_nyukin = "001"                                'デフォルト
        ops_customer.Customer_kana = txt_Customer_kana.Text
        If ListSeikyu(cbo_seikyu.SelectedIndex) = "" Then
            ops_customer.seikyu_cd = 0
        Else
            ops_customer.seikyu_cd = ListSeikyu(cbo_seikyu.SelectedIndex)
        End If
        ops_customer.keisyo = cbo_keisyo.SelectedValue
        Dim ocls_ini As New cls.Cls_customer
        If Not ocls_ini.SearchKeyCustomer(il_custid, ClsGloval.gs_company, Nothing, Nothing) Then ops_customer.ini_dentype = ocls_ini.Cdentype Else ops_customer.ini_dentype = vbNullString
        ops_customer.cust_memo = txt_cust_memo.Text
        ops_customer.cust_memo2 = txt_cust_memo2.Text
        ops_customer.priority = ListPriority(cbo_priority.SelectedIndex)
        ops_customer.priority_comment = txt_priority_comment.Text

        Return ops_customer

    End Function

    ''' <summary>
    ''' Raised when the send or receive check box changes.
    ''' </summary>
    Public Delegate Sub ChangedCustFlgEventHandler()
    Public Event ChangedCustFlg As ChangedCustFlgEventHandler
    ''' <summary>
    ''' Raised by DoubleCheckCust with an existing customer id when the user chooses to display that
    ''' customer.
    ''' </summary>
    Public Delegate Sub ue_parent_queryEventHandler(ByVal id As Long)
    Public Event ue_parent_query As ue_parent_queryEventHandler

    '-----------------------------変更フラグを立てる--------------------------
    Public Delegate Sub SetModFlgEventHandler(ByVal flg As Boolean)
    ''' <summary>
    ''' Raised by the Leave handler; True means the controls differ from the last snapshot.
    ''' </summary>
    Public Event SetModFlg As SetModFlgEventHandler

    ''' <summary>
    ''' Customer id of the record being edited, held as a String; Nothing marks a new record.
    ''' ue_query and a successful insert set it, and ue_new clears it.
    ''' </summary>
    Dim il_custid As String = Nothing
    Dim is_iniflg As String
    ''' <summary>
    ''' Emptying the name also empties the kana field.
    ''' </summary>
    Private Sub cbo_Customer_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_customer_name.TextChanged

        If sender.equals(txt_customer_name) Then
            If Len(txt_customer_name.Text) = 0 Then txt_Customer_kana.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Looks up the phone field in the phone dictionary. The duplicate check runs first. Only when
    ''' DoubleCheckCust returns 0 (no existing customer, or the user declined to show it) are the
    ''' matches stored in TelData, listed in cm_meisyo and the first one copied into the form. A
    ''' query failure (-1) or a shown existing customer (1) skips the fill. The dictionary is closed
    ''' at the end on every path.
    ''' </summary>
    Private Sub SearchTelData()
        Dim cnt_tel As Integer = 0
        Dim data_no As String = ""
        Dim tel As String = ""
        Dim meisyo As String = ""
        Dim meisyo2 As String = ""
        Dim zip As String = ""
        Dim ken As String = ""
        Dim city As String = ""
        Dim town As String = ""
        Dim chome As String = ""
        Dim banti As String = ""
        Dim biko As String = ""
        Dim tel_No As String = ""

        Dim iResult As GallaNo.TalsaNex.TdbOpenStatus
        iResult = m_TelDB.Open()
        ' A nonzero open status shows a message only for the license and file errors; any other
        ' nonzero code shows nothing.
        If (iResult <> 0) Then
            Select Case iResult
                Case GallaNo.TalsaNex.TdbOpenStatus.TDB_LICENSE_ERROR
                    MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
                Case GallaNo.TalsaNex.TdbOpenStatus.TDB_FILE_ERROR
                    MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
            End Select
        End If

        Dim iDataCount As Integer = 0       ' 宛先データ件数  
        cnt_tel = 0
        data_no = ""
        tel = ""
        meisyo = ""
        meisyo2 = ""
        zip = ""
        ken = ""
        city = ""
        town = ""
        chome = ""
        banti = ""
        biko = ""
        tel_No = ""
        ' Hyphens are removed before the lookup; for example, "03-1234-5678" becomes "0312345678".
        ' DoubleCheckCust receives the same form.
        tel_No = txt_Customer_tel.Text.Replace("-", "")


        iDataCount = m_TelDB.FindTelNo2(tel_No)

        If DoubleCheckCust(tel_No) = 0 Then
            If iDataCount > 0 Then
                ' Resized to exactly iDataCount columns; for example, three matches give columns 0
                ' to 2, addressed by the menu prefixes "0" to "2".
                ReDim TelData(6, iDataCount - 1)
                cm_meisyo.Items.Clear()
                For cnt_tel = 0 To iDataCount - 1
                    Call m_TelDB.GetInfo2(cnt_tel, data_no, tel, meisyo, meisyo2, zip, ken, city, town, chome, banti, biko)

                    TelData(0, cnt_tel) = tel
                    TelData(1, cnt_tel) = meisyo2
                    TelData(2, cnt_tel) = zip
                    TelData(3, cnt_tel) = ken
                    TelData(4, cnt_tel) = city & town
                    TelData(5, cnt_tel) = chome & banti
                    TelData(6, cnt_tel) = meisyo


                    'ToolStripMenuItem を作成し Itemプロパティを使用して追加
                    Dim CmItem As New ToolStripMenuItem
                    ' The format "index : name" lets ToolStripMeisyo_Click read the TelData column
                    ' back from the text before the first space.
                    CmItem.Text = cnt_tel.ToString & " : " & meisyo

                    'クリック時のイベントハンドラを追加
                    AddHandler CmItem.Click, AddressOf ToolStripMeisyo_Click

                    'ContextMenuStrip にToolStripMenuItem を追加
                    Me.cm_meisyo.Items.Add(CmItem)
                Next

                '        ご依頼主データにセット
                If txt_Customer_tel.Text.IndexOf("-") < 0 Then
                    ' The dictionary's tel overwrites the field only when the user typed no
                    ' hyphen, so a hyphenated entry keeps its own formatting.
                    txt_Customer_tel.Text = TelData(0, 0)
                End If
                ' The first match fills the form; the other matches stay reachable through
                ' cm_meisyo.
                txt_Customer_name2.Text = TelData(1, 0)
                txt_Customer_zip.Text = TelData(2, 0)
                txt_Customer_add1.Text = TelData(3, 0)
                txt_Customer_add2.Text = TelData(4, 0)
                txt_Customer_add3.Text = TelData(5, 0)

                txt_customer_name.Text = TelData(6, 0)

            End If

        End If

        m_TelDB.Close()

    End Sub


    ''' <summary>
    ''' Opens the zip lookup form modelessly with whichever of zip, prefecture and city is known.
    ''' Its SelectZip event calls back into SelectZip below when the user picks an address.
    ''' </summary>
    Private Sub SearchAdress(ByVal zip As String, ByVal ken As String, ByVal city As String)
        Dim ofrm_zipJyusyo As New PremiumCmnForm.frm_lookupzip
        ofrm_zipJyusyo.SetValue(ClsGloval)
        ofrm_zipJyusyo.is_zip = zip
        ofrm_zipJyusyo.is_ken = ken
        ofrm_zipJyusyo.is_add1 = city

        AddHandler ofrm_zipJyusyo.SelectZip, AddressOf SelectZip

        ofrm_zipJyusyo.Show()

    End Sub
    ''' <summary>
    ''' Writes the chosen address and puts the caret at the end of the third address line for
    ''' further typing.
    ''' </summary>
    Private Sub SelectZip(ByVal zip As String, ByVal add1 As String, ByVal add2 As String, ByVal add3 As String)
        txt_Customer_zip.Text = zip
        txt_Customer_add1.Text = add1
        txt_Customer_add2.Text = add2
        txt_Customer_add3.Text = add3
        txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
        txt_Customer_add3.Focus()
    End Sub


    ''' <summary>
    ''' Runs the dictionary lookup only if the phone text was edited. Modified is reset first, so
    ''' leaving the field again without edits does not repeat the lookup; an empty field never
    ''' triggers it.
    ''' </summary>
    Private Sub txt_Customer_tel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_tel.Leave

        If txt_Customer_tel.Modified Then

            txt_Customer_tel.Modified = False

            If txt_Customer_tel.Text <> "" Then

                Call SearchTelData()

            End If
        End If

    End Sub


    ''' <summary>
    ''' Checks a changed zip against the ZIP table. Exactly one row fills prefecture, city and town
    ''' into the three address boxes. Several rows open the zip lookup form for the user to choose.
    ''' No row, or a failed query, leaves the address as it is.
    ''' </summary>
    Private Sub ZipChanged()

        Dim ls_sql As String
        Dim ds As New DataSet

        Dim zip As String = txt_Customer_zip.Text
        zip = zip.Replace("-", "")

        '変更後の郵便番号の存在チェック
        ls_sql = " SELECT zip, ken, city, town FROM ZIP where zip = '" & zip & "'"
        If Not MySqlSelect(ls_sql, ds, True) Then Exit Sub

        Dim rtncode As Long = ds.Tables(0).Rows.Count

        If rtncode = 1 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                txt_Customer_add1.Text = BlankCheckValue(dr.Item("ken"), TypeS.Str)
                txt_Customer_add2.Text = BlankCheckValue(dr.Item("city"), TypeS.Str)
                txt_Customer_add3.Text = BlankCheckValue(dr.Item("town"), TypeS.Str)
            Next
        ElseIf rtncode > 1 Then
            '郵便番号検索
            SearchAdress(zip, "", "")
        End If

    End Sub

    ''' <summary>
    ''' Searches the current company's customers for the number in tel, mobile or second tel, with
    ''' hyphens removed on both sides. Single quotes are doubled before the value goes into the SQL
    ''' literal, and TOP 1 limits the result to one customer. Returns -1 if the query fails, 0 when
    ''' nothing matches or the user answers No, and 1 after raising ue_parent_query for Yes.
    ''' </summary>
    Private Function DoubleCheckCust(ByVal val As String) As Long

        Dim ls_sql As String = ""
        Dim ds As New DataSet
        Dim tel_id As Long
        Dim tel_name As String
        Dim sql_val As String = Replace(val, "'", "''")

        ls_sql = "SELECT TOP 1 Customer_id, Customer_name FROM Customer " & vbCrLf
        ls_sql = ls_sql & "WHERE ( Replace( Customer_tel, '-', '') = '" & sql_val & "' or " & vbCrLf
        ls_sql = ls_sql & "Replace( Customer_keitai, '-', '') = '" & sql_val & "' or " & vbCrLf
        ls_sql = ls_sql & "Replace( Customer_tel2, '-', '') = '" & sql_val & "' ) and " & vbCrLf
        ls_sql = ls_sql & "company_cd = '" & ClsGloval.gs_company & "'"

        If Not MySqlSelect(ls_sql, ds, True) Then Return -1

        If ds.Tables(0).Rows.Count > 0 Then

            Dim dr As DataRow
            Dim rtnstr As DialogResult
            tel_name = ""
            For Each dr In ds.Tables(0).Rows
                tel_id = dr.Item("Customer_id")
                tel_name = dr.Item("Customer_name")
            Next

            ' Yes is the default button, so pressing Enter shows the existing customer.
            rtnstr = MessageBox.Show("お客様番号：" & tel_id.ToString("000000") & vbCrLf & _
                                     "お客様名：" & tel_name & vbCrLf & _
                                     "で登録されている可能性が有ります。" & vbCrLf & _
                                     "登録済みのお客様を表示しますか？", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button1)

            If rtnstr = Windows.Forms.DialogResult.No Then Return 0

            '既存客検索（電話番号）呼び出し
            RaiseEvent ue_parent_query(tel_id)

        End If

        Return ds.Tables(0).Rows.Count

    End Function

    ''' <summary>
    ''' Fills the form from the TelData column named by the item's prefix; for example, "2 : name"
    ''' reads column 2. A conversion or index error is caught and leaves the remaining fields
    ''' unchanged.
    ''' </summary>
    Private Sub ToolStripMeisyo_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            '選択されたアイテムのテキストを取得
            Dim selectedIndex As Integer = CType(CType(sender, ToolStripMenuItem).Text.Split(" "c)(0), Integer)
            ' Part 2 of the split, limited to three parts, is the whole name, spaces included.
            txt_customer_name.Text = CType(sender, ToolStripMenuItem).Text.Split(New Char() {" "c}, 3)(2)
            txt_Customer_tel.Text = TelData(0, selectedIndex)
            txt_Customer_name2.Text = TelData(1, selectedIndex)
            txt_Customer_zip.Text = TelData(2, selectedIndex)
            txt_Customer_add1.Text = TelData(3, selectedIndex)
            txt_Customer_add2.Text = TelData(4, selectedIndex)
            txt_Customer_add3.Text = TelData(5, selectedIndex)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Drops cm_meisyo down under the button, listing the matches from the last dictionary lookup.
    ''' </summary>
    Private Sub cb_tellist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tellist.Click

        'ボタン押下位置にコンテキストメニュー表示
        cm_meisyo.Show(cb_tellist, New Point(0, cb_tellist.Height))

    End Sub

    ''' <summary>
    ''' Callback from the billing lookup form: the chosen id selects the matching cbo_seikyu entry
    ''' through ListSeikyu. An id not in the list leaves the selection.
    ''' </summary>
    Private Sub Select_Customer(ByVal id As String, ByVal name As String)

        If ListSeikyu.IndexOf(id) > 0 Then cbo_seikyu.SelectedIndex = ListSeikyu.IndexOf(id.ToString)

    End Sub
    ''' <summary>
    ''' Callback from the name lookup form. It copies the picked name, phone and address, then runs
    ''' the duplicate check on the phone with hyphens removed; the result is not used here.
    ''' </summary>
    Private Sub SelectMeisyo(ByVal name1 As String, ByVal name2 As String, ByVal tel As String, ByVal zip As String, ByVal add1 As String, ByVal add2 As String, ByVal add3 As String)
        txt_Customer_tel.Text = tel
        txt_customer_name.Text = name1
        txt_Customer_name2.Text = name2
        txt_Customer_zip.Text = zip
        txt_Customer_add1.Text = add1
        txt_Customer_add2.Text = add2
        txt_Customer_add3.Text = add3

        DoubleCheckCust(Replace(tel, "-", ""))

    End Sub
    ''' <summary>
    ''' Kana helper; Load links the name box to the kana box through it.
    ''' </summary>
    Dim ime As New cmn.AwKana

    ''' <summary>
    ''' One-time setup called from Load. It shows the syaten field and relabels Label15 only when a
    ''' specific DLL sits in the application folder. It attaches Enter-to-next-control handling to
    ''' inputs in pnl_main (memos excluded, so Enter stays theirs) and to combo boxes in GroupBox1.
    ''' It then fills the lookup lists, reads a setting with "0" as the default and wires the flag
    ''' check boxes.
    ''' </summary>
    Private Sub InitialSetup()

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "galvodor.dll") Then
            txt_syaten.Visible = True
            Label15.Text = "社･店CD"
        Else
            txt_syaten.Visible = False
        End If

        Dim obj As Object
        For Each obj In pnl_main.Controls
            ' Controls are matched by their runtime type name, so only these exact type names
            ' receive the handler.
            Select Case obj.GetType().Name
                Case "ExTextBox"
                    If obj.name <> "txt_cust_memo" AndAlso obj.name <> "txt_cust_memo2" Then
                        AddHandler CType(obj, TextBox).KeyPress, AddressOf conKeyPress
                    End If
                Case "MaskedTextBox"
                    AddHandler CType(obj, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(obj, ComboBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler CType(obj, CheckBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each obj In GroupBox1.Controls
            Select Case obj.GetType().Name
                Case "ComboBox"
                    AddHandler CType(obj, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        Call SetKeisyo()
        Call GetCustBunrui()
        Call GetSeikyu()
        Call SetHasusyori()
        Call GetPriority()
        Call GetIniFile("TYUMONSYO", "searchflg", is_iniflg)
        If is_iniflg = "" Or is_iniflg = vbNullString Then is_iniflg = "0"

        ' Flag handlers are attached here, after the lists are filled, rather than through
        ' Handles.
        AddHandler ckb_seikyu_flg.CheckedChanged, AddressOf ckb_seikyu_flg_CheckedChanged
        AddHandler ckb_send_flg.CheckedChanged, AddressOf ckb_send_flg_CheckedChanged
        AddHandler ckb_receive_flg.CheckedChanged, AddressOf ckb_receive_flg_CheckedChanged

    End Sub
    ''' <summary>
    ''' Honorific list: a blank entry, then three coded entries. The combo shows strDisplay and
    ''' returns strValue as SelectedValue, which ue_query and ue_update use.
    ''' </summary>
    Private Sub SetKeisyo()

        Dim list As New ArrayList
        list.Add(New clsComboList("", ""))
        list.Add(New clsComboList("001", "様"))
        list.Add(New clsComboList("002", "御中"))
        list.Add(New clsComboList("003", "先生"))

        cbo_keisyo.DataSource = list
        cbo_keisyo.DisplayMember = "strDisplay"
        cbo_keisyo.ValueMember = "strValue"

    End Sub

    ''' <summary>
    ''' Loads the company's customer categories, ordered by searchcd then name, after a blank first
    ''' entry. If the query fails, nothing is added, not even the blank entry.
    ''' </summary>
    Private Sub GetCustBunrui()

        Dim ls_sql As String
        Dim ds As New DataSet

        ls_sql = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        ls_sql = ls_sql & "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"
        If Not MySqlSelect(ls_sql, ds, True) Then Exit Sub

        Dim dr As DataRow
        cbo_cust_bunrui.Items.Add(CStr(""))
        Dim li_cnt As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                cbo_cust_bunrui.Items.Add(BlankCheckValue(dr.Item("cust_bunrui"), TypeS.Str))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Billing-customer ids, parallel to the cbo_seikyu items, with index 0 blank. Maps a visible
    ''' selection to a Customer_id and back.
    ''' </summary>
    Dim ListSeikyu As New List(Of String)        '請求先リスト
    ''' <summary>
    ''' Lists the company's customers whose seikyu_flg is '1', ordered by id. Each id goes to
    ''' ListSeikyu and each name to cbo_seikyu in the same step, so their indexes stay aligned.
    ''' </summary>
    Private Sub GetSeikyu()

        Dim ls_sql As String
        Dim ds As New DataSet

        ls_sql = "Select Customer_id, Customer_name From Customer " & vbCrLf
        ls_sql = ls_sql & "Where company_cd = '" & ClsGloval.gs_company & "' and seikyu_flg = '1' " & vbCrLf
        ls_sql = ls_sql & "Order By Customer_id"
        If Not MySqlSelect(ls_sql, ds, True) Then Exit Sub

        Dim dr As DataRow
        ListSeikyu.Add("")
        cbo_seikyu.Items.Add(CStr(""))
        Dim li_cnt As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ListSeikyu.Add(dr.Item("Customer_id").ToString)
                cbo_seikyu.Items.Add(BlankCheckValue(dr.Item("Customer_name"), TypeS.Str))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Rounding choices with values "0" to "2". There is no blank entry, so ue_new's index 0
    ''' selects the first choice.
    ''' </summary>
    Private Sub SetHasusyori()

        Dim list As New ArrayList
        list.Add(New clsComboList("0", "四捨五入"))
        list.Add(New clsComboList("1", "切捨て"))
        list.Add(New clsComboList("2", "切上げ"))

        cbo_hasusyori_kbn.DataSource = list
        cbo_hasusyori_kbn.DisplayMember = "strDisplay"
        cbo_hasusyori_kbn.ValueMember = "strValue"

    End Sub

    ''' <summary>
    ''' On Enter, moves focus to the next tab stop inside this control, wrapping past the last one.
    ''' If the new control is a text box, its text is selected so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Dim ib_flg As Boolean
            ib_flg = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, ExTextBoxs.ExTextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Priority codes, parallel to the cbo_priority items, with index 0 blank.
    ''' </summary>
    Dim ListPriority As New List(Of String)
    ''' <summary>
    ''' Color code for each priority at the same index; read by the DrawItem handler.
    ''' </summary>
    Dim ListPriority_Color As New List(Of String)
    ''' <summary>
    ''' Loads priorities in code order. Each of the three lists gets a blank first entry and then
    ''' one entry per row, so one cbo_priority index addresses both code and color. Ends by
    ''' selecting the blank entry.
    ''' </summary>
    Private Sub GetPriority()

        Dim ls_sql As String
        Dim ds As New DataSet

        ls_sql = "Select priority_cd, priority_name, colorcd From m_priority " & vbCrLf
        ls_sql = ls_sql & "Where company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
        ls_sql = ls_sql & "Order By priority_cd"
        If Not MySqlSelect(ls_sql, ds, True) Then Exit Sub

        Dim dr As DataRow
        ListPriority.Add("")
        ListPriority_Color.Add("")
        cbo_priority.Items.Add(CStr(""))
        Dim list As New List(Of String)
        Dim li_cnt As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ListPriority.Add(dr.Item("priority_cd").ToString)
                ListPriority_Color.Add(dr.Item("colorcd").ToString)
                list.Add(BlankCheckValue(dr.Item("priority_name"), TypeS.Str))
            Next
        End If
        cbo_priority.Items.AddRange(list.ToArray)


        cbo_priority.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Choosing the blank priority clears and disables the comment; any real priority enables it.
    ''' </summary>
    Private Sub cbo_priority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_priority.SelectedIndexChanged
        If cbo_priority.SelectedIndex = 0 Then
            txt_priority_comment.ResetText()
            txt_priority_comment.Enabled = False
        Else
            txt_priority_comment.Enabled = True
        End If
    End Sub

    Private Sub cb_tel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tel.Click
        Call SearchTelData()
    End Sub

    ''' <summary>
    ''' Opens the name lookup form with the current name and a prefecture code. The code is found by
    ''' scanning the phone dictionary's prefecture list for a name equal to the first address line.
    ''' If no name matches, an empty code is passed; if several match, the last one wins.
    ''' </summary>
    Private Sub cb_meisyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_meisyo.Click
        Dim ofrm_lookupMeisyo As New Frm_lookup_meisyo
        ofrm_lookupMeisyo.SetValue(ClsGloval)
        ofrm_lookupMeisyo.ag_name = txt_customer_name.Text

        Dim strAdd As String = ""
        Dim strTDKencode As String = ""
        If txt_Customer_add1.Text <> "" Then
            Dim i_line As Long
            Dim ListKenIndex As Long
            Dim kenCode As String = ""
            Dim kenName As String = ""
            strAdd = txt_Customer_add1.Text
            ListKenIndex = m_TelDB.FindKen '県の数を取得
            For i_line = 0 To ListKenIndex - 1
                m_TelDB.GetInfoKen(CType(i_line, Integer), kenCode, kenName) '県とKEYNOを取得
                If strAdd = kenName Then
                    strTDKencode = kenCode
                End If
            Next
        End If

        ofrm_lookupMeisyo.ag_ken = strTDKencode
        AddHandler ofrm_lookupMeisyo.SelectMeisyo, AddressOf SelectMeisyo
        ofrm_lookupMeisyo.Show()
    End Sub

    ''' <summary>
    ''' Opens the zip lookup form for the entered zip, with hyphens removed.
    ''' </summary>
    Private Sub cb_zip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zip.Click
        Dim zip As String = txt_Customer_zip.Text
        zip = zip.Replace("-", "")
        SearchAdress(zip, "", "")
    End Sub

    ''' <summary>
    ''' Reverse lookup: opens the zip lookup form from the prefecture and city text instead of a
    ''' zip.
    ''' </summary>
    Private Sub cb_gyakuhiki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gyakuhiki.Click
        Dim ken As String = txt_Customer_add1.Text
        Dim city As String = txt_Customer_add2.Text
        SearchAdress("", ken, city)
    End Sub

    ''' <summary>
    ''' Opens the billing lookup modally; Select_Customer receives the choice.
    ''' </summary>
    Private Sub cb_seikyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_seikyu.Click

        Dim ofrm_Lseikyu As New PremiumCmnForm.FrmLookupSeikyu
        ofrm_Lseikyu.SetValue(ClsGloval)
        ofrm_Lseikyu.ParentFrm = PremiumCmnForm.EnumParentFrm.Chumonsyo
        AddHandler ofrm_Lseikyu.Select_Customer, AddressOf Select_Customer
        ofrm_Lseikyu.ShowDialog()

    End Sub

    Private Sub ckb_send_flg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ChangedCustFlg()
    End Sub

    Private Sub ckb_receive_flg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ChangedCustFlg()
    End Sub

    ''' <summary>
    ''' The rounding combo and its label follow the billing flag.
    ''' </summary>
    Private Sub ckb_seikyu_flg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, CheckBox).Checked = True Then
            Me.cbo_hasusyori_kbn.Visible = True
            lbl_hasusyori.Visible = True
        Else
            Me.cbo_hasusyori_kbn.Visible = False
            lbl_hasusyori.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Zip text at the moment the box got focus; compared on Leave to detect a change.
    ''' </summary>
    Private originalzip As String

    Private Sub txt_Customer_zip_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_zip.Enter
        txt_Customer_zip.SelectAll()
        ' Highlights the box in light yellow (255, 255, 128) while it has focus; Leave restores
        ' the default color.
        txt_Customer_zip.BackColor = Color.FromArgb(CInt(255), CInt(255), CInt(128))
        originalzip = txt_Customer_zip.Text

    End Sub

    ''' <summary>
    ''' Only a nonblank zip that differs from the value on entry triggers ZipChanged, so tabbing
    ''' through an unchanged zip does not overwrite the address.
    ''' </summary>
    Private Sub txt_Customer_zip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_zip.Leave
        txt_Customer_zip.ResetBackColor()
        If txt_Customer_zip.Text <> "" Then
            If originalzip <> txt_Customer_zip.Text Then
                Call ZipChanged()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Index strings of the last prefecture, city and town picked from cm_ken, cm_city and cm_town
    ''' (the menu prefix, for example "03"); "" means none picked. They select columns of m_KenList,
    ''' m_CityList and m_TownList.
    ''' </summary>
    Dim is_ken As String = ""
    Dim is_city As String = ""
    Dim is_town As String = ""

#Region "変更通知"

    ''' <summary>
    ''' Prefecture text as set by the last pick. If the user later retypes add1, it no longer
    ''' matches, and the city lookup is skipped.
    ''' </summary>
    Dim mae_ken As String = ""

    ''' <summary>
    ''' Compares the controls under o with the ht snapshot. Returns False at the first control whose
    ''' current value differs, and True otherwise. Values are compared by late binding; for example,
    ''' a combo's SelectedIndex is compared with the stored index.
    ''' </summary>
    Private Function CheckEdit(ByVal o As Object) As Boolean

        Dim obj As Object
        For Each obj In o.Controls

            Select Case obj.GetType().Name
                Case "ExTextBox"
                    If ht(obj.name.ToString) <> obj.text Then
                        Return False
                    End If
                Case "CheckBox", "GcCheckBox"
                    If ht(obj.name.ToString) <> obj.checked Then
                        Return False
                    End If
                Case "RadioButton"
                    If ht(obj.name.ToString) <> obj.checked Then
                        Return False
                    End If
                Case "ComboBox"
                    If ht(obj.name.ToString) <> obj.SelectedIndex Then
                        Return False
                    End If
                Case "Panel"
                    CheckEdit(obj)
                Case "GroupBox"
                    CheckEdit(obj)
                Case "MaskedTextBox"
                    If ht(obj.name.ToString) <> obj.text Then
                        Return False
                    End If
                Case "RichTextBox"
                    If ht(obj.name.ToString) <> obj.text Then
                        Return False
                    End If
            End Select
        Next

        Return True

    End Function

    ''' <summary>
    ''' Stores the current value of each supported control under o in ht, adding new keys or
    ''' overwriting existing ones. It descends into Panels and GroupBoxes so nested controls are
    ''' included.
    ''' </summary>
    Private Sub CheckOrginal(ByVal o As Object)

        Dim obj As Object
        For Each obj In o.Controls
            Select Case obj.GetType().Name
                Case "ExTextBox"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.text)
                    Else
                        ht(obj.name) = obj.text
                    End If
                Case "CheckBox", "GcCheckBox"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.checked)
                    Else
                        ht(obj.name) = obj.checked
                    End If
                Case "RadioButton"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.checked)
                    Else
                        ht(obj.name) = obj.checked
                    End If
                Case "ComboBox"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.SelectedIndex)
                    Else
                        ht(obj.name) = obj.SelectedIndex
                    End If
                Case "Panel"
                    CheckOrginal(obj)
                Case "GroupBox"
                    CheckOrginal(obj)
                Case "MaskedTextBox"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.text)
                    Else
                        ht(obj.name) = obj.text
                    End If
                Case "RichTextBox"
                    If Not ht.ContainsKey(obj.name) Then
                        ht.Add(obj.name.ToString, obj.text)
                    Else
                        ht(obj.name) = obj.text
                    End If
            End Select
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Postal dictionary used by Get_ken, Get_City and Get_Town; each opens and closes it around a
    ''' single search.
    ''' </summary>
    Dim m_ZipObj As New GallaNo.DBEZip.ZipDB        '郵番局番辞書オブジェクト
    ''' <summary>
    ''' Prefecture matches: row 0 code, 1 name, 2 kana. Get_ken resizes it to one column per match.
    ''' </summary>
    Dim m_KenList(2, 100) As String                 ' 県リスト (index,key)
    ''' <summary>
    ''' City matches with the same row layout, resized by Get_City.
    ''' </summary>
    Dim m_CityList(2, 2000) As String               ' 市区町村リスト (index,key)
    ''' <summary>
    ''' Rows are 0 zip, 1 town, 2 ken, 3 city, 4 chome_banti. Get_Town resizes the list to one
    ''' column per match.
    ''' </summary>
    Dim m_TownList(4, 2000) As String               ' 町域リスト (index,key)

    ''' <summary>
    ''' Finds prefectures for the phone number in the postal dictionary. Builds m_TelNo from the
    ''' digits of the phone field, stores each match in m_KenList and adds a cm_ken item "NN : name"
    ''' with a two-digit index. With no match, nothing is added.
    ''' </summary>
    Private Sub Get_ken(ByRef p_Option As Short)

        Dim iResult As GallaNo.DBEZip.TdbOpenStatus
        Dim Cnt_Line As Integer
        Dim CntKen As Integer
        Dim kenCode As String = ""        ' 県コード
        Dim KenName As String = ""        ' 県名
        Dim KenKana As String = ""        '

        iResult = m_ZipObj.Open()
        Select Case iResult
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_LICENSE_ERROR
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_FILE_ERROR
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        m_TelNo = ""
        ' Non-digits are dropped; for example, "(03) 1234-5678" becomes "0312345678".
        For Cnt_Line = 1 To Len(txt_Customer_tel.Text)
            If IsNumeric(Mid(txt_Customer_tel.Text, Cnt_Line, 1)) Then
                m_TelNo = m_TelNo & Mid(txt_Customer_tel.Text, Cnt_Line, 1)
            End If
        Next
        m_TelNo = Trim(m_TelNo)

        '== 辞書検索 ==
        CntKen = m_ZipObj.FindKen(m_TelNo, CBool(True), CBool(p_Option))

        If CntKen > 0 Then
            ReDim m_KenList(2, CntKen - 1)
            Dim CmItem(CntKen - 1) As ToolStripMenuItem
            For Cnt_Line = 0 To CntKen - 1
                Call m_ZipObj.KenGetInfo(Cnt_Line, kenCode, KenName, KenKana)
                m_KenList(0, Cnt_Line) = kenCode
                m_KenList(1, Cnt_Line) = KenName
                m_KenList(2, Cnt_Line) = KenKana
                'ToolStripMenuItem を作成し Itemプロパティを使用して追加
                Dim CmItm As New ToolStripMenuItem
                ' PadLeft gives "00", "01" and so on; this prefix is later stored in is_ken and
                ' turned back into a column number with CInt.
                CmItm.Text = Cnt_Line.ToString.PadLeft(2, "0"c) & " : " & KenName

                'クリック時のイベントハンドラを追加
                AddHandler CmItm.Click, AddressOf ToolStripken_Click

                CmItem(Cnt_Line) = CmItm
            Next
            cm_ken.Items.AddRange(CmItem)
        End If
        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Finds cities within prefecture code p_Ken for m_TelNo, which Get_ken must already have
    ''' filled. Stores them in m_CityList and adds cm_city items "NN : name".
    ''' </summary>
    Private Sub Get_City(ByRef p_Ken As String, ByRef p_Option As Short)

        Dim iResult As GallaNo.DBEZip.TdbOpenStatus
        Dim Cnt_Line As Integer
        Dim CntCity As Integer
        Dim CityCode As String = ""        ' 市区町村コード
        Dim CityName As String = ""        ' 市区町村名
        Dim CityKana As String = ""        '

        iResult = m_ZipObj.Open()
        Select Case iResult
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_LICENSE_ERROR
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_FILE_ERROR
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        '== 辞書検索 ==
        CntCity = m_ZipObj.FindCity(m_TelNo, CBool(True), p_Ken, CBool(p_Option))

        If CntCity > 0 Then
            ReDim m_CityList(2, CntCity - 1)
            Dim CmItem(CntCity - 1) As ToolStripMenuItem
            For Cnt_Line = 0 To CntCity - 1
                Call m_ZipObj.CityGetInfo(Cnt_Line, CityCode, CityName, CityKana)
                m_CityList(0, Cnt_Line) = CityCode
                m_CityList(1, Cnt_Line) = CityName
                m_CityList(2, Cnt_Line) = CityKana
                'ToolStripMenuItem を作成し Itemプロパティを使用して追加
                Dim CmItm As New ToolStripMenuItem
                CmItm.Text = Cnt_Line.ToString.PadLeft(2, "0"c) & " : " & CityName

                'クリック時のイベントハンドラを追加
                AddHandler CmItm.Click, AddressOf ToolStripcity_Click

                CmItem(Cnt_Line) = CmItm
            Next
            cm_city.Items.AddRange(CmItem)
        End If
        m_ZipObj.Close()

    End Sub


    '''複数の市区町村選択時、町域を取得する
    Private Sub Get_Town(ByRef p_Ken As String, ByRef p_Option As Short)

        ' Get_Town searches towns within city code p_Ken for m_TelNo and stores every match in
        ' m_TownList. It adds a cm_town item only for town names containing the current third
        ' address line. Items keep their original index, so the prefix still addresses m_TownList.
        Dim iResult As GallaNo.DBEZip.TdbOpenStatus
        Dim Cnt_Line As Integer
        Dim CntKen As Integer
        Dim ZipCode As String = ""        ' 郵便番号
        Dim TownName As String = ""       ' 町域名
        Dim CityName As String = ""       ' 市区町村名
        Dim KenName As String = ""        ' 県名
        Dim chome_banti As String = ""
        Dim zip_pad As String = ""

        iResult = m_ZipObj.Open()
        Select Case iResult
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_LICENSE_ERROR
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.ZDB_FILE_ERROR
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        '== 辞書検索 ==
        CntKen = m_ZipObj.FindTown(m_TelNo, CBool(True), p_Ken, p_Option <> 0)

        If CntKen > 0 Then
            ' Sized CntKen columns, so 3 towns give GetLength(1) = 3.
            ReDim m_TownList(4, CntKen - 1)
            Dim CmItem As New List(Of ToolStripMenuItem)
            For Cnt_Line = 0 To CntKen - 1
                '  zip,town,city,ken,大字・通称
                Call m_ZipObj.TownGetInfo(Cnt_Line, ZipCode, TownName, CityName, KenName, chome_banti)
                m_TownList(0, Cnt_Line) = ZipCode
                zip_pad = ZipCode.PadRight(7, " "c)
                m_TownList(1, Cnt_Line) = TownName
                m_TownList(2, Cnt_Line) = KenName
                m_TownList(3, Cnt_Line) = CityName
                m_TownList(4, Cnt_Line) = chome_banti


                ' With an empty third line the pattern is "**" and every town is listed; with add3
                ' "abc", only names containing "abc" are listed.
                If TownName Like "*" & txt_Customer_add3.Text & "*" Then
                    'ToolStripMenuItem を作成し Itemプロパティを使用して追加
                    Dim CmItm As New ToolStripMenuItem
                    CmItm.Text = Cnt_Line.ToString.PadLeft(2, "0"c) & " : " & TownName

                    'クリック時のイベントハンドラを追加
                    AddHandler CmItm.Click, AddressOf ToolStriptown_Click

                    CmItem.Add(CmItm)
                End If
            Next
            ' AddRange runs only when at least one town passed the filter.
            If CmItem.Count > 0 Then cm_town.Items.AddRange(CmItem.ToArray)
        End If

        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Entering the first address line with a phone but no zip or address looks up prefectures.
    ''' Exactly one column in m_KenList means one match: it is filled in directly, is_ken and
    ''' mae_ken are recorded and the caret goes to the end. Otherwise the menu opens below the box.
    ''' </summary>
    Private Sub txt_Customer_add1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_add1.GotFocus
        If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text = "" Then
            cm_ken.Items.Clear()
            Call Get_ken(1)
            If m_KenList.GetLength(1) = 1 Then
                If cm_ken.Items.Count > 0 Then
                    If cm_ken.Items(0).Text.Split(" "c)(0) <> "" Then
                        is_ken = cm_ken.Items(0).Text.Split(" "c)(0)
                        ' Splitting "NN : name" on spaces gives the index as part 0 and the name
                        ' as part 2.
                        txt_Customer_add1.Text = cm_ken.Items(0).Text.Split(" "c)(2)
                        mae_ken = txt_Customer_add1.Text
                        txt_Customer_add1.Select(txt_Customer_add1.Text.Length, 0)
                    End If
                End If
            Else
                cm_ken.Show(txt_Customer_add1, New Point(0, txt_Customer_add1.Height))
            End If
        End If
    End Sub

    ''' <summary>
    ''' F4 repeats the prefecture lookup of the focus handler even when the box already has text;
    ''' other keys do nothing.
    ''' </summary>
    Private Sub txt_Customer_add1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add1.KeyDown
        Select Case e.KeyData
            Case System.Windows.Forms.Keys.F4
                If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" Then
                    cm_ken.Items.Clear()
                    Call Get_ken(1)
                    If m_KenList.GetLength(1) = 1 Then
                        If cm_ken.Items.Count > 0 Then
                            If cm_ken.Items(0).Text.Split(" "c)(0) <> "" Then
                                is_ken = cm_ken.Items(0).Text.Split(" "c)(0)
                                txt_Customer_add1.Text = cm_ken.Items(0).Text.Split(" "c)(2)
                                mae_ken = txt_Customer_add1.Text
                                txt_Customer_add1.Select(txt_Customer_add1.Text.Length, 0)
                            End If
                        End If
                    Else
                        cm_ken.Show(txt_Customer_add1, New Point(0, txt_Customer_add1.Height))
                    End If
                End If
                Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' F4 lists the cities of the picked prefecture, but only while add1 still holds the picked
    ''' name.
    ''' </summary>
    Private Sub txt_Customer_add2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add2.KeyDown
        Dim Get_Option As Short
        Select Case e.KeyData
            Case System.Windows.Forms.Keys.F4
                If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text <> "" Then
                    cm_city.Items.Clear()
                    If is_ken <> "" And mae_ken = txt_Customer_add1.Text Then
                        Dim ken As String
                        ' The prefecture code is the first two characters of the stored code
                        ' passed through CInt. For example, "2701" gives 27 and "0130" gives 1,
                        ' which is then converted back to a String for Get_City.
                        ken = CInt(Mid(m_KenList(0, CInt(is_ken)), 1, 2))
                        Get_Option = 1
                        Call Get_City(ken, Get_Option)
                        cm_city.Show(txt_Customer_add2, New Point(0, txt_Customer_add2.Height))
                    End If
                End If
                Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub


    ''' <summary>
    ''' F4 on the third line. Before a town is picked, it looks up towns of the picked city, which
    ''' needs a phone, no zip, both earlier lines and is_city; one result fills add3 and the zip,
    ''' and several open the menu. After a town is picked, it opens the zip lookup form with the
    ''' prefecture and the city plus town text.
    ''' </summary>
    Private Sub txt_Customer_add3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add3.KeyDown
        Dim Get_Option As Short
        Select Case e.KeyData
            Case System.Windows.Forms.Keys.F4
                If is_town = "" Then
                    If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text <> "" And txt_Customer_add2.Text <> "" And is_city <> "" Then
                        cm_town.Items.Clear()
                        Dim citycode As String
                        ' is_city is the menu prefix; for example, "03" selects column 3 of
                        ' m_CityList, whose row 0 holds the city code.
                        citycode = m_CityList(0, CInt(is_city))
                        Get_Option = 1
                        Call Get_Town(citycode, Get_Option)
                        ' GetLength(1) counts all matches, not only those listed after the name
                        ' filter, so a single match fills the fields only if it also passed the
                        ' filter.
                        If m_TownList.GetLength(1) = 1 Then
                            If cm_town.Items.Count > 0 Then
                                txt_Customer_add3.Text = cm_town.Items(0).Text.Split(" "c)(2)
                                is_town = cm_town.Items(0).Text.Split(" "c)(0)
                                ' The zip comes from row 0 of the picked m_TownList column,
                                ' trimmed.
                                txt_Customer_zip.Text = Trim(m_TownList(0, CInt(is_town)))
                                txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
                            End If
                        ElseIf m_TownList.GetLength(1) > 1 Then
                            cm_town.Show(txt_Customer_add3, New Point(0, txt_Customer_add3.Height))
                        End If
                    End If
                Else
                    If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text <> "" And txt_Customer_add2.Text <> "" Then
                        Dim ken As String = txt_Customer_add1.Text
                        Dim city As String = txt_Customer_add2.Text & txt_Customer_add3.Text
                        SearchAdress("", ken, city)
                    End If
                End If

                Exit Sub
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Same city lookup as F4, but only while the second line is still empty.
    ''' </summary>
    Private Sub txt_Customer_add2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_add2.GotFocus
        Dim Get_option As Short
        If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text <> "" And txt_Customer_add2.Text = "" Then
            cm_city.Items.Clear()
            If is_ken <> "" And mae_ken = txt_Customer_add1.Text Then
                Dim ken As String
                ken = CInt(Mid(m_KenList(0, CInt(is_ken)), 1, 2))
                Get_option = 1
                Call Get_City(ken, Get_option)
                cm_city.Show(txt_Customer_add2, New Point(0, txt_Customer_add2.Height))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Any key typed while the prefecture menu is open closes it and selects the second line's
    ''' text.
    ''' </summary>
    Private Sub cm_ken_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_ken.KeyPress

        cm_ken.Hide()
        txt_Customer_add2.SelectAll()

    End Sub

    ''' <summary>
    ''' Records the picked prefecture index and name. mae_ken marks the text as picked, and the city
    ''' and town picks are cleared because they depended on the old prefecture.
    ''' </summary>
    Private Sub ToolStripken_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ken As String    '県
        Dim meisyo As String

        '選択されたアイテムのテキストを取得
        ken = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)
        meisyo = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)
        If ken <> "" Then
            is_ken = ken
            txt_Customer_add1.Text = meisyo
            mae_ken = txt_Customer_add1.Text

            txt_Customer_add1.Select(txt_Customer_add1.Text.Length, 0)
            is_city = ""
            is_town = ""
        End If

    End Sub

    ''' <summary>
    ''' Any key typed while the city menu is open closes it and selects the third line's text.
    ''' </summary>
    Private Sub cm_city_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_city.KeyPress

        cm_city.Hide()
        txt_Customer_add3.SelectAll()

    End Sub

    ''' <summary>
    ''' Records the picked city index and name; the town pick is cleared because it belonged to the
    ''' old city.
    ''' </summary>
    Private Sub ToolStripcity_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim city As String   '市区町村
        Dim meisyo As String

        '選択されたアイテムのテキストを取得
        city = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)
        meisyo = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)

        If city <> "" Then
            is_city = city
            txt_Customer_add2.Text = meisyo
            txt_Customer_add2.Select(txt_Customer_add2.Text.Length, 0)
            is_town = ""
        End If

    End Sub

    Private Sub cm_town_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_town.KeyPress


    End Sub


    ''' <summary>
    ''' Records the town index and fills add3 and the zip from row 0 of m_TownList, trimmed; a town
    ''' without a zip leaves the zip box empty.
    ''' </summary>
    Private Sub ToolStriptown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim town As String   '大字・通称
        Dim meisyo As String
        '選択されたアイテムのテキストを取得

        town = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)
        meisyo = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)
        If town <> "" Then
            is_town = town '最終選択の町域位置を記録 但し「""」の時もあり

            If is_town <> "" Then
                '選択した町域に郵便番号があれば郵便番号もセットする
                If Trim(m_TownList(0, CInt(is_town))) = "" Then
                    txt_Customer_add3.Text = meisyo
                    txt_Customer_zip.Text = Trim(m_TownList(0, CInt(is_town)))
                    txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
                Else
                    txt_Customer_add3.Text = meisyo
                    txt_Customer_zip.Text = Trim(m_TownList(0, CInt(is_town)))
                    txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Owner-draws each priority item in the color at the same index of ListPriority_Color. An
    ''' empty color, or one ColorTranslator.FromHtml cannot parse, falls back to the default
    ''' foreground. With e.Index -1, the combo's own text is drawn in the default color.
    ''' </summary>
    Private Sub cmb_kamoku_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cbo_priority.DrawItem

        e.DrawFocusRectangle()
        e.DrawBackground()
        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim txt As String

        If e.Index > -1 Then
            txt = cmb.Items.Item(e.Index).ToString
        Else
            txt = cmb.Text
        End If

        '描画するフォントを決定する 
        Dim font As New Font(cmb.Font.FontFamily, cmb.Font.Size)
        Dim ofontBrush As SolidBrush
        Try

            If e.Index > -1 Then
                If BlankCheckValue(ListPriority_Color.Item(e.Index), TypeS.Str).ToString = "" Then
                    ofontBrush = New SolidBrush(e.ForeColor)
                Else
                    ofontBrush = New SolidBrush(ColorTranslator.FromHtml(ListPriority_Color.Item(e.Index)))
                End If
            Else
                ofontBrush = New SolidBrush(e.ForeColor)
            End If
            '色の指定が無かった場合
        Catch ex As Exception
            ofontBrush = New SolidBrush(e.ForeColor)
        End Try


        '描画する位置を決定する(上下中央に配置) 
        Dim sPosY As Single
        ' Centers the text vertically; for example, a 20-pixel item with 14-pixel text gives an
        ' offset of 3.
        sPosY = (e.Bounds.Height - e.Graphics.MeasureString(txt, font).Height) / 2
        'アイテムのテキストを描画する 
        e.Graphics.DrawString(txt, font, ofontBrush, e.Bounds.X, e.Bounds.Y + sPosY)

        'フォントとブラシの破棄
        font.Dispose()
        ' The font and brush are created on every draw call, so both are disposed here.
        ofontBrush.Dispose()

        e.DrawFocusRectangle()

    End Sub

End Class
