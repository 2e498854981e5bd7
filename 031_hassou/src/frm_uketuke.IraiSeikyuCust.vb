' Runs the customer part of the form's header row 0: finding a customer by phone number, loading a
' customer record into the header, and setting the billing code (seikyu_cd) and its name.
' ue_checkIraiCust and the lookup dialogs all end in ue_irai_querycust, which fills the visible
' header cells, stores the fields not on screen in buy_, and then calls ue_seikyu_querycust for
' the billing side. ib_Newcust_mode is the state these routines share: selecting an existing
' customer clears it and locks the header through ue_header_enableset(False), while the copy path
' sets it and unlocks the header. ue_queryIraiKazoku and ue_Header_queryKeitai fill context menus
' whose item text is later split apart by the click handlers, so the text format and the parsing
' must stay in step. The toolbar button handlers only hand off to the matching ue_ routine.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports kihon
Imports PremiumCmnForm
Imports GrapeCity.Win.MultiRow
Imports GallaNo.DBEZip
Imports GallaNo.TalsaNex

Partial Public Class frm_uketuke

    Inherits Form
    Implements cls.If_plugin


    Public checksortlist As New List(Of cls.str_buy)
    Public il_renzokuflg_ As Boolean = False
    Public il_renzokucounter As Long = -1
    Private M_TelDB As New GallaNo.TalsaNex.TelDB
    Private heder_beforeval As String = ""
    ''' <summary>
    ''' True while the header is being typed in as a new customer; the household and phone menu
    ''' builders do nothing while it is set.
    ''' </summary>
    Private ib_Newcust_mode As Boolean = False
    Private ib_zipSearchFocus As Boolean = True
    ''' <summary>
    ''' Holds the customer fields the header does not display (email, kana, tel2). ue_irai_querycust
    ''' and AddIraicustomer fill it.
    ''' </summary>
    Private buy_ As New cls.str_buy
    Private is_IraiKen As String = ""
    Private is_IraiTown As String = ""
    Private is_IraiCity As String = ""
    Private mytipinfo As New GrapeCity.Win.Components.BalloonTipInformation

    Private ValCancelFlg As Boolean = False

    Private m_ZipObj As New ZipDB
    ''' <summary>
    ''' VB array bounds are inclusive, so these tables are 3x101, 3x2001 and 5x2001 strings.
    ''' </summary>
    Private m_KenList(2, 100) As String
    Private m_CityList(2, 2000) As String
    Private m_TownList(4, 2000) As String


    ''' <summary>
    ''' ClsGloval is assigned before ue_heder_load and ue_detail_load run, so both calls already see
    ''' the global settings.
    ''' </summary>
    Public Sub New(ByVal g As cls.Cls_GlovalValiable)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        ' グローバル クラスの設定
        ClsGloval = g
        'ルール系の初期設定
        ue_heder_load()

        ' Both are passed as Nothing, so ue_detail_load is given no open connection or transaction
        ' from here.
        Dim conn As OleDb.OleDbConnection = Nothing
        Dim tx As OleDb.OleDbTransaction = Nothing
        ue_detail_load(conn, tx)
    End Sub

    Public m_TelNo As String = ""
    Private mae_ken As String = ""
    Private utiwakedata1_ As New List(Of List(Of cls.buy_detail_utiwake))
    Private utiwakedata2_ As New List(Of List(Of cls.buy_detail_utiwake))
    Private utiwakedata3_ As New List(Of List(Of cls.buy_detail_utiwake))

    ''' <summary>
    ''' 行追加ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_add_row_click(sender As Object, e As EventArgs) Handles cb_add_row.Click


        ue_add_row()

        ' Moves keyboard focus back to the detail grid after the row is added, so typing can
        ' continue in it.
        Me.Uc_detail1.Select()
        Me.Uc_detail1.Focus()

    End Sub

    ''' <summary>
    ''' 行削除ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_row_del_click(sender As Object, e As EventArgs) Handles cb_row_del.Click

        ue_row_delete()

    End Sub

    ''' <summary>
    ''' 新規ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_new_click(sender As Object, e As EventArgs) Handles cb_new.Click

        ue_new()

    End Sub

    ''' <summary>
    ''' 閉じるボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_close_click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' 保存ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_save_click(sender As Object, e As EventArgs) Handles cb_save.Click

        ue_save()

    End Sub

    ''' <summary>
    ''' 削除ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_delete_click(sender As Object, e As EventArgs) Handles cb_delete.Click

        ue_delete()

    End Sub

    ''' <summary>
    ''' 参照ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_lookup_click(sender As Object, e As EventArgs) Handles cb_lookup.Click

        ue_lookup()

    End Sub

    ''' <summary>
    ''' Opens FrmLookupCust as a modal dialog. The chosen customer comes back through the
    ''' Select_Customer event, which Select_Customer_irai handles while the dialog is still open.
    ''' The search text and search kind are passed on unchanged.
    ''' </summary>
    Private Sub ue_LookupIraiCust(Optional ByVal data As String = "", Optional ByVal kbn As EnumSearchType = EnumSearchType.IraiDefSearch)

        Dim oFrm As New PremiumCmnForm.FrmLookupCust
        'パラメーターの設定
        oFrm.SetValue(ClsGloval)
        oFrm.ii_custkbn = kbn
        oFrm.is_search = data

        ' If the header already holds a customer_id, it is given to the dialog as il_irai_id.
        If Me.Uc_header1.GetValue(0, "customer_id") <> Nothing Then
            oFrm.il_irai_id = Me.Uc_header1.GetValue(0, "customer_id")
        End If

        'イベントハンドラの設定
        AddHandler oFrm.Select_Customer, AddressOf Select_Customer_irai

        'ダイアログモードで表示
        oFrm.ShowDialog()
        ' Forms shown with ShowDialog are not disposed when they close, so the dialog is disposed
        ' here by hand.
        oFrm.Dispose()

    End Sub

    ''' <summary>
    ''' ue_header_new runs first so no field from the previous customer is left behind. The full
    ''' record is then reloaded by id, and the header is locked as an existing customer.
    ''' </summary>
    Private Sub Select_Customer_irai(ByVal id As String, ByVal name As String, ByVal add1 As String)
        'ヘッダー項目にコピー
        ue_header_new()

        Me.Uc_header1.SetValue(0, "customer_id", id)

        ' A non-numeric id makes Convert.ToInt64 throw here.
        ue_irai_querycust(Convert.ToInt64(id))

        ib_Newcust_mode = False
        ue_header_enableset(False)
    End Sub

    ''' <summary>
    ''' Fills cms_iraikazoku with every customer in the same company that shares the given
    ''' customer's setai_cd. The entry for the given id itself is checked. Nothing happens in
    ''' new-customer mode or for id 0.
    ''' </summary>
    Private Sub ue_queryIraiKazoku(ByVal id As Long)
        If ib_Newcust_mode = False Then
            'new custではない場合
            If id = 0 Then Exit Sub

            ' The menu is cleared before the query runs, so if the query fails the menu is left
            ' empty rather than showing the old list.
            cms_iraikazoku.Items.Clear()

            Dim sql As String
            Dim dsql As String
            sql = ""
            Dim ds1 As New DataSet

            '変数名追加
            dsql = " SELECT Customer_name, customer_id   "
            sql = dsql

            'テーブル名追加
            dsql = " FROM Customer "
            sql = sql & dsql

            'Where文追加
            dsql = " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND  "
            sql = sql & dsql
            dsql = " ( Customer.setai_cd in "
            sql = sql & dsql

            ' The subquery takes the given customer's setai_cd. If that value is null, IN matches
            ' nothing and the menu stays empty.
            dsql = " (select a.setai_cd from customer a "
            sql = sql & dsql

            dsql = " where a.company_cd = '" & ClsGloval.gs_company & "' and "
            sql = sql & dsql

            dsql = " a.customer_id = " & id.ToString & ") ) AND  "
            sql = sql & dsql
            dsql = " ( Customer.setai_cd is not null ) "
            sql = sql & dsql

            'SQL実行
            If MySqlSelect(sql, ds1) = False Then
                Exit Sub
            End If

            For Each oRow As DataRow In ds1.Tables(0).Rows
                Dim toolstripitem As New ToolStripMenuItem
                ' For example, id 42 becomes "000042 : name". ToolStripIraiKazoku_Click reads the
                ' id back as the text before the first space, so the id must stay first.
                toolstripitem.Text = oRow.Item("customer_id").ToString.PadLeft(6, "0") & " : " & oRow.Item("Customer_name").ToString

                AddHandler toolstripitem.Click, AddressOf ToolStripIraiKazoku_Click
                If Convert.ToInt64(oRow.Item("customer_id")) = id Then toolstripitem.Checked = True
                cms_iraikazoku.Items.Add(toolstripitem)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Fills cms_iraitel with the customer's three numbers (tel, keitai, tel2), one row per column.
    ''' All three rows come back under the column name Customer_tel, because the first SELECT names
    ''' the columns. UNION merges no rows here, since each branch has a different sortno and label.
    ''' </summary>
    Private Sub ue_Header_queryKeitai(ByVal id As Long)

        If ib_Newcust_mode = False Then
            'new custではない場合
            If id = 0 Then Exit Sub

            cms_iraitel.Items.Clear()

            Dim sql As String
            Dim dsql As String
            sql = ""
            Dim ds1 As New DataSet

            '変数名追加
            dsql = " SELECT 1 sortno,'電話' as name,Customer.Customer_tel  "
            sql = dsql

            'テーブル名追加
            dsql = " FROM Customer "
            sql = sql & dsql

            'Where文追加
            dsql = "  WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND  "
            sql = sql & dsql
            dsql = " ( Customer.Customer_id = " & id.ToString & " )   "
            sql = sql & dsql
            dsql = " UNION "
            sql = sql & dsql

            '変数名追加
            dsql = " SELECT 2, '携帯',Customer.Customer_keitai  "
            sql = sql & dsql

            'テーブル名追加
            dsql = " FROM Customer "
            sql = sql & dsql

            'Where文追加
            dsql = " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND  "
            sql = sql & dsql
            dsql = " ( Customer.Customer_id = " & id.ToString & " )"
            sql = sql & dsql
            dsql = " UNION "
            sql = sql & dsql

            '変数名追加
            dsql = " SELECT 3, 'その他',Customer.Customer_tel2  "
            sql = sql & dsql

            'テーブル名追加
            dsql = " FROM Customer "
            sql = sql & dsql

            'Where文追加
            dsql = " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND  "
            sql = sql & dsql
            dsql = " ( Customer.Customer_id = " & id.ToString & " )"
            sql = sql & dsql
            ' Sorting on the first column (sortno 1 to 3) keeps the menu order fixed: tel first,
            ' then keitai, then tel2.
            dsql = " Order By 1"
            sql = sql & dsql

            'SQL実行
            If MySqlSelect(sql, ds1) = False Then
                Exit Sub
            End If

            ' Only the first number equal to the header's customer_tel gets a check mark. For
            ' example, if tel and keitai hold the same number, only the tel entry is checked.
            Dim setFlg As Boolean = False
            For Each oRow As DataRow In ds1.Tables(0).Rows
                Dim toolstripitem As New ToolStripMenuItem
                toolstripitem.Text = oRow.Item("name").ToString & " : " & oRow.Item("Customer_tel").ToString
                AddHandler toolstripitem.Click, AddressOf ToolStripIraiTel_Click
                If oRow.Item("Customer_tel").ToString = BlankCheckValue(Me.Uc_header1.GetValue(0, "customer_tel")) Then
                    If setFlg = True Then
                        '２度上書きしない
                    Else
                        toolstripitem.Checked = True
                        setFlg = True
                    End If

                End If
                cms_iraitel.Items.Add(toolstripitem)
            Next

        End If
    End Sub

    ''' <summary>
    ''' The item text is "label : number". Split(" ") gives the label, ":" and the number, and index
    ''' 2 is the number. A number that itself contains a space would be cut at that space.
    ''' </summary>
    Private Sub ToolStripIraiTel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Uc_header1.SetValue(0, "customer_tel", DirectCast(sender, ToolStripMenuItem).Text.Split(" ")(2))
        ue_custmodify()

    End Sub

    Private Sub ToolStripIraiKazoku_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Takes the padded id, for example "000042", from before the first space. The next line
        ' turns it back into 42 and reloads that customer.
        Me.Uc_header1.SetValue(0, "customer_id", DirectCast(sender, ToolStripMenuItem).Text.Split(" ")(0))
        ue_irai_querycust(Convert.ToInt64(Me.Uc_header1.GetValue(0, "customer_id")))


    End Sub

    Private buydetail_ As New List(Of cls.str_buydetail)
    Private detail_beforeval As String = ""
    Private ib_querymode As Boolean = False
    Private il_reserveno As String = ""
    Private idt_reserveregdt As String = ""
    Private is_reservecompcd As String = ""
    Private mailid As New List(Of String)


    ''' <summary>
    ''' Copies the first customer in the list into buy_ and then into the header through
    ''' ue_header_copy. An empty list changes nothing. biko is kept from the current header rather
    ''' than taken from the list entry.
    ''' </summary>
    Private Sub AddIraicustomer(ByVal c As List(Of cls.StrCustomer))

        If c.Count > 0 Then

            buy_.Customer_id = BlankCheckValue(c(0).Customer_id, TypeS.Str).ToString.PadLeft(6, "0")
            buy_.Customer_name = BlankCheckValue(c(0).Customer_name, TypeS.Str).ToString
            buy_.keisyo = BlankCheckValue(c(0).keisyo, TypeS.Str).ToString
            buy_.Customer_name2 = BlankCheckValue(c(0).Customer_name2, TypeS.Str).ToString
            ' Both the full-width and half-width long-vowel dash are removed, so "123ー4567"
            ' becomes "1234567".
            buy_.Customer_zip = BlankCheckValue(c(0).Customer_zip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString
            buy_.Customer_add1 = BlankCheckValue(c(0).Customer_add1, TypeS.Str).ToString
            buy_.Customer_add2 = BlankCheckValue(c(0).Customer_add2, TypeS.Str).ToString
            buy_.Customer_add3 = BlankCheckValue(c(0).Customer_add3, TypeS.Str).ToString
            buy_.Customer_fax = BlankCheckValue(c(0).Customer_fax, TypeS.Str).ToString
            buy_.Customer_keitai = BlankCheckValue(c(0).Customer_keitai, TypeS.Str).ToString
            buy_.Customer_tel = BlankCheckValue(c(0).Customer_tel, TypeS.Str).ToString
            buy_.Customer_email = BlankCheckValue(c(0).Customer_email, TypeS.Str).ToString
            buy_.Customer_kana = BlankCheckValue(c(0).Customer_kana, TypeS.Str).ToString
            buy_.Customer_tel2 = BlankCheckValue(c(0).Customer_tel2, TypeS.Str).ToString
            buy_.biko = BlankCheckValue(Me.Uc_header1.GetValue(0, "biko"), TypeS.Str).ToString
            ' With no billing code, or a code of 0, the customer bills itself. For example, id 42
            ' gives seikyu_cd "000042".
            If c(0).seikyu_cd = Nothing OrElse c(0).seikyu_cd = CLng(0) Then
                buy_.seikyu_cd = buy_.Customer_id
            Else
                buy_.seikyu_cd = BlankCheckValue(c(0).seikyu_cd, TypeS.Str).ToString
            End If
            'ヘッダー項目にコピー

            ue_header_copy(buy_, True)

            ib_Newcust_mode = False
            ue_header_enableset(False)
            ue_custmodify()

        End If

    End Sub

    ''' <summary>
    ''' 依頼者の検索処理を行う
    ''' </summary>
    ''' <returns>0:該当なし 1:最初の一件表示 </returns>
    Private Function ue_checkIraiCust(ByVal data As String) As Long

        ' For Nothing or "" no Return is reached, so the function returns the Long default of 0,
        ' which is the same as "not found".
        If data = Nothing Then
            '空なら正常終了

        ElseIf data = "" Then
            '空なら正常終了

        Else

            Dim il_findid As Long
            Dim at_findname As String = ""
            Dim ib_taisyogai As Boolean = False

            Dim sql As String
            Dim dsql As String

            sql = ""

            '変数名追加
            dsql = " SELECT TOP 1 Customer.Customer_id,   "
            sql = dsql

            dsql = "  Customer.Customer_name, non_search_flg  "
            sql = sql & dsql

            'テーブル名追加
            dsql = " FROM Customer "
            sql = sql & dsql

            'Where文追加
            dsql = " WHERE ( replace( Customer.Customer_tel,'-','') like '%" & data.Replace("-", "").Replace("'", "''") & "%' or "
            sql = sql & dsql

            dsql = " replace( Customer.Customer_tel2,'-','') like '%" & data.Replace("-", "").Replace("'", "''") & "%' or "
            sql = sql & dsql

            dsql = " replace( Customer.Customer_keitai,'-','') like '%" & data.Replace("-", "").Replace("'", "''") & "%' )  and "
            sql = sql & dsql

            ' TOP 1 with this ordering picks the match with the lowest non_search_flg, then the
            ' lowest customer_id. The loop below therefore runs at most once.
            dsql = " customer.company_cd = '" & ClsGloval.gs_company & "' Order By non_search_flg, customer_id ASC ;"
            sql = sql & dsql

            Dim ds1 As New DataSet
            If MySqlSelect(sql, ds1) = False Then Return -1

            If ds1.Tables(0).Rows.Count > 0 Then

                For Each oRow As DataRow In ds1.Tables(0).Rows

                    il_findid = Convert.ToInt64(oRow.Item("Customer_id"))
                    at_findname = oRow.Item("Customer_name").ToString
                    ' A blank or "0" flag counts as a normal customer. Any other value sets
                    ' ib_taisyogai, which is passed on to frm_CustCopy.
                    If BlankCheckValue(oRow.Item("non_search_flg"), TypeS.Str).ToString = "" Or BlankCheckValue(oRow.Item("non_search_flg"), TypeS.Str).ToString = "0" Then
                        ib_taisyogai = False
                    Else
                        ib_taisyogai = True
                    End If

                Next

                Dim frm_dialog As New kihon.frm_CustCopy
                frm_dialog.il_id = il_findid
                frm_dialog.is_name = at_findname
                frm_dialog.ib_taisyogai = ib_taisyogai

                ' The result is read from the dialog. If ib_rt is False it is treated as a cancel
                ' (-1). "select" loads the match as an existing customer (1), "copy" uses its data
                ' for a new customer (1), "no" means not found (0), and anything else is -1.
                frm_dialog.ShowDialog()
                If frm_dialog.ib_rt = False Then
                    '未処理ならキャンセルと同じ
                    frm_dialog.Dispose()
                    Return -1
                Else
                    '選択結果による処理分岐
                    Select Case frm_dialog.is_kbn
                        Case "select"
                            frm_dialog.Dispose()
                            ue_header_new()

                            ib_Newcust_mode = False
                            ue_header_enableset(False)

                            ue_irai_querycust(il_findid)


                            Return 1
                        ' Unlike "select", the header is not cleared first here. The record's
                        ' fields are loaded into an unlocked header, and the header is marked as a
                        ' new customer.
                        Case "copy"
                            frm_dialog.Dispose()
                            ib_Newcust_mode = True
                            ue_header_enableset(True)

                            ue_irai_querycust(il_findid)

                            ' Clearing customer_id after the load keeps the copied details but
                            ' detaches them from the existing record.
                            Me.Uc_header1.SetValue(0, "customer_id", Nothing)

                            Return 1
                        Case "no"
                            frm_dialog.Dispose()
                            Return 0
                        Case Else
                            frm_dialog.Dispose()
                            Return -1
                    End Select
                End If

            Else
                'なし
                Return 0
            End If

        End If

    End Function

    ''' <summary>
    ''' お客マスター(Customer）データの取得処理
    ''' 　　読み込んだ項目を頭板の依頼者及び請求先にセット
    ''' </summary>
    ''' <returns>正常の場合:True</returns>
    ''' <remarks></remarks>
    Private Function ue_irai_querycust(ByVal id As Long) As Boolean

        Dim cls_cus As New cls.Cls_customer
        If cls_cus.SearchKeyCustomer(id, ClsGloval.gs_company) = False Then
            MessageBox.Show("入力されたお客様番号は存在しません。")
            '依頼者お客様番号情報
            Me.Uc_header1.SetValue(0, "customer_id", Nothing)
            Me.Uc_header1.SetValue(0, "customer_name", "")
            Me.Uc_header1.SetValue(0, "keisyo", "001")
            Me.Uc_header1.SetValue(0, "customer_name2", "")
            '郵便番号整形処理
            Me.Uc_header1.SetValue(0, "customer_zip", "")
            Me.Uc_header1.SetValue(0, "customer_add1", "")
            Me.Uc_header1.SetValue(0, "customer_add2", "")
            Me.Uc_header1.SetValue(0, "customer_add3", "")
            Me.Uc_header1.SetValue(0, "customer_fax", "")
            Me.Uc_header1.SetValue(0, "customer_keitai", "")
            Me.Uc_header1.SetValue(0, "customer_tel", "")
            '表示外項目クリア
            buy_.Customer_email = ""
            buy_.Customer_kana = ""
            buy_.Customer_tel2 = ""

            cls_cus.Dispose()
            Return False
        Else

            '依頼者お客様番号情報
            Me.Uc_header1.SetValue(0, "customer_id", id)
            Me.Uc_header1.SetValue(0, "customer_name", cls_cus.Cname)
            Me.Uc_header1.SetValue(0, "keisyo", cls_cus.Ckeisyo)
            Me.Uc_header1.SetValue(0, "customer_name2", cls_cus.Cname2)
            '郵便番号整形処理
            Me.Uc_header1.SetValue(0, "customer_zip", cls_cus.Czip.Replace("ー", "").Replace("ｰ", ""))
            Me.Uc_header1.SetValue(0, "customer_add1", cls_cus.Cadd1)
            Me.Uc_header1.SetValue(0, "customer_add2", cls_cus.Cadd2)
            Me.Uc_header1.SetValue(0, "customer_add3", cls_cus.Cadd3)
            Me.Uc_header1.SetValue(0, "customer_fax", cls_cus.Cfax)
            Me.Uc_header1.SetValue(0, "customer_keitai", cls_cus.Ckeitai)
            Me.Uc_header1.SetValue(0, "customer_tel", cls_cus.Ctel)
            '表示外項目
            buy_.Customer_email = cls_cus.Cemail
            buy_.Customer_kana = cls_cus.Ckana
            buy_.Customer_tel2 = cls_cus.Ctel2

            If cls_cus.Cseikyucd Is Nothing Then
                Me.Uc_header1.SetValue(0, "seikyu_cd", Me.Uc_header1.GetValue(0, "customer_id"))
                Me.Uc_header1.SetValue(0, "seikyu_name", Me.Uc_header1.GetValue(0, "customer_name"))
            Else
                Me.Uc_header1.SetValue(0, "seikyu_cd", cls_cus.Cseikyucd)
                ' Loads the billing customer's name and its payment code through the same routine
                ' the billing lookup uses.
                ue_seikyu_querycust(cls_cus.Cseikyucd)
            End If


            ue_custmodify()

            ' Shows the balloon tip before cls_cus is disposed, because the tip reads from it.
            header_showballoontip(cls_cus)
            cls_cus.Dispose()
            Return True
        End If

    End Function

    ''' <summary>
    ''' お客マスター(Customer）データの取得処理
    ''' </summary>
    ''' <returns>正常の場合:True</returns>
    ''' <remarks></remarks>
    Private Function ue_seikyu_querycust(ByVal id As String, Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing) As Boolean

        If id Is Nothing Then

            Me.Uc_header1.SetValue(0, "seikyu_cd", Nothing)
            Me.Uc_header1.SetValue(0, "seikyu_name", "")

            Return False
        End If


        Dim cls_cus As New cls.Cls_customer
        If con Is Nothing Then
            '2017.01.10
            If cls_cus.SearchKeyCustomer(id, ClsGloval.gs_company) = False Then
                MessageBox.Show("入力されたお客様番号は存在しません。")

                Me.Uc_header1.SetValue(0, "seikyu_cd", Nothing)
                Me.Uc_header1.SetValue(0, "seikyu_name", "")

                Return False
            End If

        Else
            'トランザクション処理
            If cls_cus.SearchKeyCustomer(id, ClsGloval.gs_company, con, tx) = False Then
                MessageBox.Show("入力されたお客様番号は存在しません。")

                Me.Uc_header1.SetValue(0, "seikyu_cd", Nothing)
                Me.Uc_header1.SetValue(0, "seikyu_name", "")

                Return False
            End If
        End If

        'フォーカスイベントを通さないとdatacacheに値が入らない不具合のため
        Me.Uc_header1.SetValue(0, "seikyu_cd", id.ToString.PadLeft(6, "0"))
        Dim st As String = Me.Uc_header1.CurrentCell.Name
        Select Case st
            ' While the cursor is on seikyu_cd, the open combo editor also gets the padded value,
            ' so the editor and the cell agree.
            Case "seikyu_cd"
                Dim c As GrapeCity.Win.Editors.GcComboBox = CType(headerControl, GrapeCity.Win.MultiRow.InputMan.GcComboBoxEditingControl)
                c.SelectedValue = id.ToString.PadLeft(6, "0")
            Case Else
        End Select

        Me.Uc_header1.SetValue(0, "seikyu_name", cls_cus.Cname)

        cls_cus.Dispose()

        ''ダイレクトメール所有コード取得処理
        If My.Computer.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\dmf.dll") = True Then

            Dim strSQL As String = ""

            strSQL = "select customer_nyukin, nyukin_name from customer left outer join nyukin on "
            strSQL += " customer.company_cd = nyukin.company_cd and customer.customer_nyukin = nyukin.nyukin_cd "
            ' customer_id is compared as a quoted string, and any single quotes in it are doubled.
            strSQL += " where customer.customer_id = '" & BlankCheckValue(id, TypeS.Str).ToString.Replace("'", "''") & "' and"
            strSQL += " customer.company_cd = '" & ClsGloval.gs_company & "' "

            ' Any error in the payment lookup is swallowed, so the billing load still returns
            ' True.
            Try
                Dim ds As New DataSet
                If con Is Nothing Then
                    MySqlSelect(strSQL, ds)
                Else
                    MySqlSelectTransaction(strSQL, ds, con, tx)
                End If

                For Each oRow As DataRow In ds.Tables(0).Rows

                    '仮
                    If oRow.Item("nyukin_name").ToString = Nothing Then
                        Uc_header1.SetValue(0, "siharai_cd", ClsGloval.gs_nyukin)
                        Me.Uc_header1.SetValue(0, "siharai_name", ClsGloval.gs_nyukin)
                    Else
                        Uc_header1.SetValue(0, "siharai_cd", oRow.Item("customer_nyukin").ToString)
                        Me.Uc_header1.SetValue(0, "siharai_name", oRow.Item("customer_nyukin").ToString)
                    End If

                Next

            Catch ex As Exception

            End Try

        End If

        Return True
    End Function

    ''' <summary>
    ''' Opens FrmLookupSeikyu as a modal dialog. A selection goes to Select_SeikyuCustomer. A
    ''' request for a new customer opens Frm_cust through NewSeikyuCustMode while the lookup is
    ''' still showing.
    ''' </summary>
    Private Sub ue_LookupSeikyuCust(Optional ByVal data As String = "", Optional ByVal kbn As Integer = 2)

        Dim oFrm As New PremiumCmnForm.FrmLookupSeikyu
        'パラメーターの設定
        oFrm.SetValue(ClsGloval)

        'イベントハンドラの設定
        AddHandler oFrm.Select_Customer, AddressOf Select_SeikyuCustomer
        AddHandler oFrm.NewCustMode, AddressOf NewSeikyuCustMode

        'ダイアログモードで表示
        oFrm.ShowDialog()
        oFrm.Dispose()

    End Sub

    Private Sub Select_SeikyuCustomer(ByVal id As String, ByVal name As String)
        ' Converting through Int64 drops the leading zeros ("000042" becomes "42").
        ' ue_seikyu_querycust pads the value again when it writes it to the header.
        Dim CustomerID As String = CStr(Convert.ToInt64(id))
        ue_seikyu_querycust(CustomerID)

    End Sub

    ''' <summary>
    ''' Opens Frm_cust for the billing customer. With no seikyu_cd in the header it opens as a new
    ''' row; otherwise it opens as a modify row for that id, with the zeros stripped. When the form
    ''' saves, it raises Add_After_Customer, and AddSeikyucustomer reloads the billing side.
    ''' </summary>
    Private Sub NewSeikyuCustMode()

        Dim oFrm As New Frm_cust
        'パラメーターの設定
        oFrm.SetValue(ClsGloval)

        If Me.Uc_header1.GetValue(0, "seikyu_cd") Is Nothing Then
            oFrm.RowStatus = EnumRowStatus.NewRow
            oFrm.ParentFrm = EnumParentFrm.Uketuke

            oFrm.CustKbn = EnumCustomerKbn.SEIKYU
        Else
            oFrm.RowStatus = EnumRowStatus.ModifyRow
            oFrm.il_custid = CStr(Convert.ToInt64(Me.Uc_header1.GetValue(0, "seikyu_cd")))
            oFrm.ParentFrm = EnumParentFrm.Uketuke

            oFrm.CustKbn = EnumCustomerKbn.SEIKYU
        End If

        'イベントハンドラの設定
        AddHandler oFrm.Add_After_Customer, AddressOf AddSeikyucustomer

        'ダイアログモードで表示
        oFrm.ShowDialog()
        oFrm.Dispose()

    End Sub

    ''' <summary>
    ''' Only the first customer in the list is used (Exit For). An empty list leaves the billing
    ''' code unchanged.
    ''' </summary>
    Private Sub AddSeikyucustomer(ByVal c As List(Of cls.StrCustomer))

        If c.Count > 0 Then

            For Each oRowData As cls.StrCustomer In c
                ue_seikyu_querycust(oRowData.Customer_id)
                Exit For
            Next
        End If

    End Sub
End Class
