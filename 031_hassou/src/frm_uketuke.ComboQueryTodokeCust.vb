' Fills the drop-down lists of the detail grid's template from master tables filtered by the
' global company code, and manages the delivery-customer fields on each detail row. Each combo
' builder reads Uc_detail1.Template, binds a query result to one cell's list columns and assigns
' the template back; passing a connection and transaction routes the query through the
' transactional helper instead. A customer chosen in FrmLookupCust reaches Select_Customer_todoke
' through its Select_Customer event. That handler loads the customer into the current row,
' reprices it, recalculates shipping and locks the fields with ue_detail_enableset. The family and
' phone context menus are rebuilt per row from Customer, and their click handlers read the chosen
' value back out of the menu text, so text format and parsing must stay in step.
Imports GrapeCity.Win.MultiRow
Imports cmn.cmnModule

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "各種コンボのクエリー"
    '=========================================================================
    ' 処 理 説 明 : 伝票区分のコンボボックスを作成する処理
    ' 関 数 名    : ue_queryOkuri()
    ' 引    数    :
    '           Ref :  con:コネクション
    '               tx:トランザクション
    '=========================================================================
    Private Sub ue_queryOkuri(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)

        ' Three columns are fetched; only denname is shown, while dentype becomes the cell value
        ' and dentype_koguti stays in the bound table.
        Dim SqlSub As String = ""

        ' ***** 全種類取得 *****
        SqlSub = " Select dentype.dentype, dentype.denname, dentype_koguti  " & vbCrLf
        SqlSub = SqlSub & " FROM dentype" & vbCrLf
        SqlSub = SqlSub & " WHERE ( dentype.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
        SqlSub = SqlSub & " ( dentype.hyoji_flg = '1' ) and ( dentype.denflg = '1' )" & vbCrLf


        Dim ds As New DataSet
        ' With no connection the stand-alone select is used; otherwise the query runs on the
        ' caller's connection and transaction. A failed query exits before the template is
        ' touched, so the combo keeps its previous list.
        If con Is Nothing Then
            If cmn.modMSSSql.MySqlSelect(SqlSub, ds, True) = False Then Exit Sub
        Else
            If cmn.modMSSSql.MySqlSelectTransaction(SqlSub, ds, con, tx, True) = False Then Exit Sub
        End If

        Try
            ' The template is edited through this local reference and assigned back at the end so
            ' the grid uses the new list definition.
            Dim w_TRUS As buy_detail = Uc_detail1.Template
            w_TRUS.denname.DataSource = ds.Tables(0)
            w_TRUS.denname.ListColumns.Clear()
            w_TRUS.denname.ListColumns.Add("dentype")
            w_TRUS.denname.ListColumns.Add("denname")
            w_TRUS.denname.ListColumns.Add("dentype_koguti")
            w_TRUS.denname.ListColumns(0).DataPropertyName = "dentype"
            w_TRUS.denname.ListColumns(1).DataPropertyName = "denname"
            w_TRUS.denname.ListColumns(2).DataPropertyName = "dentype_koguti"
            'サイズ設定
            w_TRUS.denname.ListColumns(0).Width = 0
            ' Width 0 hides dentype and dentype_koguti, so the drop-down shows only denname.
            w_TRUS.denname.ListColumns(1).AutoWidth = True
            w_TRUS.denname.ListColumns(2).Width = 0
            ' Index 0 (dentype) is stored as the cell value while index 1 (denname) is displayed.
            w_TRUS.denname.ValueSubItemIndex = 0
            w_TRUS.denname.TextSubItemIndex = 1

            Uc_detail1.Template = w_TRUS
        Catch ex As Exception
            ' Binding errors are only shown in a message box; the caller continues as if the combo
            ' was built.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '=========================================================================
    ' 処 理 説 明 : のしのコンボボックスを作成する処理
    ' 関 数 名    : ue_queryNoshi()
    ' 引    数    :
    '           Ref :  con:コネクション
    '               tx:トランザクション
    '=========================================================================
    Private Sub ue_queryNoshi(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)

        Dim SqlSub As String = ""

        ' ***** 全種類取得 *****
        SqlSub = SqlSub & " SELECT m_noshi.noshi_cd, m_noshi.noshi_name " & vbCrLf
        SqlSub = SqlSub & " FROM m_noshi" & vbCrLf
        SqlSub = SqlSub & " " & " WHERE ( m_noshi.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
        ' UNION ALL appends a row with an empty code and name so the user can pick no noshi; the
        ' ORDER BY sorts the whole combined result by code.
        SqlSub = SqlSub & " ( m_noshi.use_flg = '1' ) UNION ALL SELECT  '', '' " & " ORDER BY m_noshi.noshi_cd ASC  " & vbCrLf

        Dim ds As New DataSet
        If con Is Nothing Then
            ' Same connection choice and early exit as in ue_queryOkuri.
            If cmn.modMSSSql.MySqlSelect(SqlSub, ds, True) = False Then Exit Sub
        Else
            If cmn.modMSSSql.MySqlSelectTransaction(SqlSub, ds, con, tx, True) = False Then Exit Sub
        End If

        Try
            ' The hidden noshi_cd column becomes the cell value and the visible noshi_name becomes
            ' the text.
            Dim w_TRUS As buy_detail = Uc_detail1.Template
            w_TRUS.noshi_name.DataSource = ds.Tables(0)
            w_TRUS.noshi_name.ListColumns.Clear()
            w_TRUS.noshi_name.ListColumns.Add("noshi_cd")
            w_TRUS.noshi_name.ListColumns.Add("noshi_name")
            w_TRUS.noshi_name.ListColumns(0).DataPropertyName = "noshi_cd"
            w_TRUS.noshi_name.ListColumns(1).DataPropertyName = "noshi_name"
            ''サイズ設定
            w_TRUS.noshi_name.ListColumns(0).Width = 0
            w_TRUS.noshi_name.ListColumns(1).AutoWidth = True

            w_TRUS.noshi_name.ValueSubItemIndex = 0
            w_TRUS.noshi_name.TextSubItemIndex = 1
            Uc_detail1.Template = w_TRUS
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '=========================================================================
    ' 処 理 説 明 : 摘要のコンボボックスを作成する処理
    ' 関 数 名    : ue_queryTekiyo()
    ' 引    数    :
    '           Ref :  con:コネクション
    '               tx:トランザクション
    '=========================================================================
    Private Sub ue_queryTekiyo(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        Dim SqlSub As String = ""

        ' ***** 全種類取得 *****
        SqlSub = SqlSub & " SELECT m_tekiyo.tekiyo_cd, m_tekiyo.tekiyo_name" & vbCrLf
        SqlSub = SqlSub & " FROM m_tekiyo" & vbCrLf
        ' Only rows of the current company with use_flg '1' are listed, ordered by tekiyo_cd.
        SqlSub = SqlSub & " " & " WHERE ( m_tekiyo.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
        SqlSub = SqlSub & " ( m_tekiyo.use_flg = '1' ) ORDER BY m_tekiyo.tekiyo_cd   " & vbCrLf

        Dim ds As New DataSet
        If con Is Nothing Then
            If cmn.modMSSSql.MySqlSelect(SqlSub, ds, True) = False Then Exit Sub
        Else
            If cmn.modMSSSql.MySqlSelectTransaction(SqlSub, ds, con, tx, True) = False Then Exit Sub
        End If

        Try
            Dim w_TRUS As buy_detail = Uc_detail1.Template
            w_TRUS.tekiyo_cd.DataSource = ds.Tables(0)
            w_TRUS.tekiyo_cd.ListColumns.Clear()
            ' Only tekiyo_name is added as a list column, so with value and text both at index 0
            ' the tekiyo_cd cell stores the name, not the code.
            w_TRUS.tekiyo_cd.ListColumns.Add("tekiyo_name")
            w_TRUS.tekiyo_cd.ListColumns(0).DataPropertyName = "tekiyo_name"
            ''サイズ設定
            w_TRUS.tekiyo_cd.ListColumns(0).AutoWidth = True

            w_TRUS.tekiyo_cd.ValueSubItemIndex = 0
            w_TRUS.tekiyo_cd.TextSubItemIndex = 0
            Uc_detail1.Template = w_TRUS
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '=========================================================================
    ' 処 理 説 明 : 送料のコンボボックスを作成する処理
    ' 関 数 名    : ue_querySoryo()
    ' 引    数    :
    '           Ref :  con:コネクション
    '               tx:トランザクション
    '=========================================================================
    Private Sub ue_querySoryo(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        Dim SqlSub As String = ""

        ' ***** 全種類取得 *****
        SqlSub = SqlSub & " SELECT m_soryo.soryo " & vbCrLf
        SqlSub = SqlSub & " FROM m_soryo" & vbCrLf

        Dim ds As New DataSet
        If con Is Nothing Then
            If cmn.modMSSSql.MySqlSelect(SqlSub, ds, True) = False Then Exit Sub
        Else
            If cmn.modMSSSql.MySqlSelectTransaction(SqlSub, ds, con, tx, True) = False Then Exit Sub
        End If

        Try
            Dim w_TRUS As buy_detail = Uc_detail1.Template
            w_TRUS.soryo.DataSource = ds.Tables(0)
            w_TRUS.soryo.ListColumns.Clear()
            w_TRUS.soryo.ListColumns.Add("soryo")
            w_TRUS.soryo.ListColumns(0).DataPropertyName = "soryo"
            ''サイズ設定
            w_TRUS.soryo.ListColumns(0).AutoWidth = True

            ' Value and text both point to the single soryo column, so the cell holds the
            ' displayed amount itself.
            w_TRUS.soryo.ValueSubItemIndex = 0
            w_TRUS.soryo.TextSubItemIndex = 0
            Uc_detail1.Template = w_TRUS
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' 明細の届先項目の入力可否設定
    ''' </summary>
    Private Sub ue_detail_enableset(ByVal bol As Boolean, ByVal row As Integer)
        ' Only the existence of this file in the application directory is checked; it decides
        ' whether customer_name stays editable on existing-customer rows.
        Dim assemblyFullName As String = My.Application.Info.DirectoryPath & "\takara.dll"

        ' True means a new customer is being typed in: customer_id is locked and gray while every
        ' address and contact cell is editable and white. False reverses this for an existing
        ' customer: customer_id becomes editable and the other cells are locked and gray, except
        ' customer_name when the file above exists.
        If bol = True Then          '新規追加時は顧客ID以外を入力可に
            Uc_detail1(row, "customer_id").Selectable = Not bol
            Uc_detail1(row, "customer_id").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_tel").Selectable = bol
            Uc_detail1(row, "customer_tel").Style.BackColor = Color.White
            Uc_detail1(row, "customer_name").Selectable = bol
            Uc_detail1(row, "customer_name").Style.BackColor = Color.White
            Uc_detail1(row, "keisyo").Selectable = bol
            Uc_detail1(row, "keisyo").Style.BackColor = Color.White
            Uc_detail1(row, "customer_name2").Selectable = bol
            Uc_detail1(row, "customer_name2").Style.BackColor = Color.White
            Uc_detail1(row, "customer_zip").Selectable = bol
            Uc_detail1(row, "customer_zip").Style.BackColor = Color.White
            Uc_detail1(row, "customer_add1").Selectable = bol
            Uc_detail1(row, "customer_add1").Style.BackColor = Color.White
            Uc_detail1(row, "customer_add2").Selectable = bol
            Uc_detail1(row, "customer_add2").Style.BackColor = Color.White
            Uc_detail1(row, "customer_add3").Selectable = bol
            Uc_detail1(row, "customer_add3").Style.BackColor = Color.White
            Uc_detail1(row, "customer_keitai").Selectable = bol
            Uc_detail1(row, "customer_keitai").Style.BackColor = Color.White
            Uc_detail1(row, "customer_fax").Selectable = bol
            Uc_detail1(row, "customer_fax").Style.BackColor = Color.White
        Else
            Uc_detail1(row, "customer_id").Selectable = Not bol
            Uc_detail1(row, "customer_id").Style.BackColor = Color.White
            Uc_detail1(row, "customer_tel").Selectable = bol
            Uc_detail1(row, "customer_tel").Style.BackColor = Color.FromArgb(224, 224, 224)
            ' Gray (224,224,224) marks a locked cell and white an editable one, matching the
            ' Selectable value set beside it.
            If My.Computer.FileSystem.FileExists(assemblyFullName) = True Then
                'takara.dll がある場合は顧客名を修正可能にする
                Uc_detail1(row, "customer_name").Selectable = True
                Uc_detail1(row, "customer_name").Style.BackColor = Color.White
            Else
                Uc_detail1(row, "customer_name").Selectable = bol
                Uc_detail1(row, "customer_name").Style.BackColor = Color.FromArgb(224, 224, 224)
            End If
            Uc_detail1(row, "keisyo").Selectable = bol
            Uc_detail1(row, "keisyo").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_name2").Selectable = bol
            Uc_detail1(row, "customer_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_zip").Selectable = bol
            Uc_detail1(row, "customer_zip").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_add1").Selectable = bol
            Uc_detail1(row, "customer_add1").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_add2").Selectable = bol
            Uc_detail1(row, "customer_add2").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_add3").Selectable = bol
            Uc_detail1(row, "customer_add3").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_keitai").Selectable = bol
            Uc_detail1(row, "customer_keitai").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_fax").Selectable = bol
            Uc_detail1(row, "customer_fax").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_detail1(row, "customer_tel").Selectable = bol
            Uc_detail1(row, "customer_tel").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If


    End Sub

    ''' <summary>
    ''' 顧客検索し届先選択
    ''' </summary>
    Private Sub ue_LookupTodokeCust(Optional ByVal data As String = "", Optional ByVal kbn As PremiumCmnForm.EnumSearchType = PremiumCmnForm.EnumSearchType.IraiTodokeSearch)
        ' The lookup form receives the global settings, the search type in kbn and the initial
        ' search text in data.
        Dim flc As New PremiumCmnForm.FrmLookupCust
        flc.SetValue(ClsGloval)
        flc.ii_custkbn = kbn
        flc.is_search = data
        ' The header customer id is passed on only when the header holds one.
        If Uc_header1.GetValue(0, "customer_id") <> Nothing Then
            flc.il_irai_id = Uc_header1.GetValue(0, "customer_id")
        End If
        ' The handler is attached only around the modal ShowDialog call, so a selection is
        ' processed while the dialog is open; it is detached before the form is disposed.
        AddHandler flc.Select_Customer, AddressOf Select_Customer_todoke
        flc.ShowDialog()
        RemoveHandler flc.Select_Customer, AddressOf Select_Customer_todoke
        flc.Dispose()

    End Sub
    ''拡張ポップアップ検索からの届先より
    Private Sub Select_Customer_todoke(ByVal id As String, ByVal name As String, ByVal add1 As String)
        ' ue_detail_todoke_new runs on the current row before the new id is written, then
        ' ue_todoke_querycust loads that customer's data. Convert.ToInt64 throws if the selected
        ' id is not numeric.
        ue_detail_todoke_new(Uc_detail1.CurrentCellPosition.RowIndex)
        Uc_detail1.SetValue(Uc_detail1.CurrentRow.Index, "customer_id", id)

        ue_todoke_querycust(Convert.ToInt64(id), Uc_detail1.CurrentCellPosition.RowIndex)

        ' Clearing ib_Newcust_mode lets ue_querytodokeKazoku and ue_detail_queryKeitai build menus
        ' for this row.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "ib_Newcust_mode", False)

        ' Repricing uses the header's seikyu_cd and customer_id, each passed through
        ' BlankCheckValue as strings, plus the delivery id just selected.
        CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, id, Uc_detail1.CurrentCellPosition.RowIndex)

        '送料変更
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        '詳細行の変更用項目制御処理を追加
        ue_detail_enableset(False, Uc_detail1.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' 届け先家族メニュー項目追加
    ''' </summary>
    ''' <param name="id">顧客ID</param>
    Private Sub ue_querytodokeKazoku(ByVal id As Long, ByVal row As Integer)
        Dim Sql As String
        ' Menus are built only for rows not in new-customer mode. An id of 0 exits before Clear,
        ' so the menu keeps its previous items.
        If Uc_detail1.GetValue(row, "ib_Newcust_mode") = False Then
            If id = 0 Then Exit Sub
            cm_TodokeKazoku.Items.Clear()
            Sql = ""
            ''家族情報取得
            Sql = " Select Customer_name, customer_id  " & vbCrLf
            Sql &= " FROM Customer" & vbCrLf
            Sql &= " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
            Sql &= " ( Customer.setai_cd in" & vbCrLf
            Sql &= " (select a.setai_cd from customer a" & vbCrLf
            Sql &= " where a.company_cd = '" & ClsGloval.gs_company & "' and" & vbCrLf
            Sql &= " a.customer_id = " & id.ToString & ") ) AND " & vbCrLf
            Sql &= " ( Customer.setai_cd is not null )" & vbCrLf

            Dim ds As New DataSet
            If cmn.modMSSSql.MySqlSelect(Sql, ds, True) = False Then Exit Sub

            For Each dr As DataRow In ds.Tables(0).Rows
                Dim TelMenu As New ToolStripMenuItem
                '連番付与
                TelMenu.Text = dr("customer_id").ToString.PadLeft(6, "0"c) & " : " & dr("Customer_name").ToString
                AddHandler TelMenu.Click, AddressOf ToolStriptodokeKazoku_Click
                ' The entry for the customer currently on the row is shown checked.
                If Convert.ToInt64(dr("customer_id")) = id Then TelMenu.Checked = True
                cm_TodokeKazoku.Items.Add(TelMenu)
            Next
        End If
    End Sub

    ''' <summary>
    ''' 届け電話メニュー項目追加
    ''' </summary>
    ''' <param name="id">顧客ID</param>
    Private Sub ue_detail_queryKeitai(ByVal id As Long, ByVal row As Integer)
        Dim Sql As String
        If Uc_detail1.GetValue(row, "ib_Newcust_mode") = False Then
            If id = 0 Then Exit Sub
            cm_TodokeTel.Items.Clear()
            Sql = ""
            ' Three rows (phone, mobile, other) come from the same customer, sorted by the leading
            ' number 1 to 3. All of them appear under the first select's column name Customer_tel,
            ' which the loop below reads.
            Sql &= " SELECT 1 sortno,'電話' as name,Customer.Customer_tel " & vbCrLf
            Sql &= " FROM Customer" & vbCrLf
            Sql &= "  WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
            Sql &= " ( Customer.Customer_id = " & id.ToString & " )  " & vbCrLf
            Sql &= " UNION" & vbCrLf
            Sql &= " SELECT 2, '携帯',Customer.Customer_keitai " & vbCrLf
            Sql &= " FROM Customer" & vbCrLf
            Sql &= " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
            Sql &= " ( Customer.Customer_id = " & id.ToString & " )"
            Sql &= " UNION" & vbCrLf
            Sql &= " SELECT 3, 'その他',Customer.Customer_tel2 " & vbCrLf
            Sql &= " FROM Customer" & vbCrLf
            Sql &= " WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
            Sql &= " ( Customer.Customer_id = " & id.ToString & " )"
            Sql &= " Order By 1"

            Dim ds As New DataSet
            If cmn.modMSSSql.MySqlSelect(Sql, ds, True) = False Then Exit Sub
            ' fg_before makes sure only the first entry matching the row's current number is
            ' checked. If phone and mobile hold the same number, only the phone entry gets the
            ' check.
            Dim fg_before As Boolean = False
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim TelMenu As New ToolStripMenuItem
                ' Text has the form "name : number". ToolStriptodokeTel_Click takes element 2 of a
                ' split on spaces, so an empty number yields an empty string and a number
                ' containing spaces yields only its part before the first space.
                TelMenu.Text = dr("name").ToString & " : " & dr("Customer_tel").ToString
                AddHandler TelMenu.Click, AddressOf ToolStriptodokeTel_Click

                ' A DBNull value converts to an empty string through ToString and is compared with
                ' the cell value after BlankCheckValue.
                If dr("Customer_tel").ToString = BlankCheckValue(Uc_detail1.GetValue(row, "customer_tel"), TypeS.Str) Then
                    '同一データはまとめる
                    If fg_before Then
                    Else
                        TelMenu.Checked = True
                        fg_before = True
                    End If
                End If
                cm_TodokeTel.Items.Add(TelMenu)

            Next

        End If
    End Sub

    ''' <summary>
    ''' 届先電話ボタン
    ''' </summary>
    Private Sub ToolStriptodokeTel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Element 2 of "name : number" split on spaces is the number, written into the current
        ' row's customer_tel.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_tel", DirectCast(sender, ToolStripMenuItem).Text.Split(New Char() {" "})(2))
    End Sub

    ''' <summary>
    ''' 届け先家族ボタン
    ''' </summary>
    Private Sub ToolStriptodokeKazoku_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Element 0 is the padded id, e.g. "000042". It is written to the cell, read back and
        ' converted to 42 for ue_todoke_querycust.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id", DirectCast(sender, ToolStripMenuItem).Text.Split(New Char() {" "})(0))
        ue_todoke_querycust(Convert.ToInt64(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id")), Uc_detail1.CurrentCellPosition.RowIndex)
    End Sub

    ''' <summary>
    ''' 顧客検索からの届先一覧より追加＋引数顧客登録からの場合も
    ''' </summary>
    Private Sub Addtodokecustomer(ByVal c As List(Of cls.StrCustomer))
        ' An empty list does nothing. The first customer fills the current row; each further one
        ' calls ue_add_row and then fills whichever row is current afterwards.
        Dim row As Integer
        If c.Count > 0 Then
            For i As Integer = 0 To c.Count - 1
                If i = 0 Then
                    row = Uc_detail1.CurrentCellPosition.RowIndex
                Else
                    Call ue_add_row()
                    row = Uc_detail1.CurrentCellPosition.RowIndex
                End If

                ' buydetail_ receives the id padded to six digits, while the grid cell at the
                ' later SetValue receives the id as given.
                buydetail_(row).Customer_id = BlankCheckValue(c(i).Customer_id, TypeS.Str).ToString.PadLeft(6, "0"c)
                buydetail_(row).Customer_name = BlankCheckValue(c(i).Customer_name, TypeS.Str).ToString
                buydetail_(row).keisyo = BlankCheckValue(c(i).keisyo, TypeS.Str).ToString
                buydetail_(row).Customer_name2 = BlankCheckValue(c(i).Customer_name2, TypeS.Str).ToString

                ' Both full-width "ー" and half-width "ｰ" are removed, e.g. "123ー4567" becomes
                ' "1234567". Replace is called on Customer_zip directly, so this step requires the
                ' value to be non-Nothing.
                buydetail_(row).Customer_zip = BlankCheckValue(c(i).Customer_zip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString

                buydetail_(row).Customer_add1 = BlankCheckValue(c(i).Customer_add1, TypeS.Str).ToString
                buydetail_(row).Customer_add2 = BlankCheckValue(c(i).Customer_add2, TypeS.Str).ToString
                buydetail_(row).Customer_add3 = BlankCheckValue(c(i).Customer_add3, TypeS.Str).ToString
                buydetail_(row).Customer_fax = BlankCheckValue(c(i).Customer_fax, TypeS.Str).ToString
                buydetail_(row).Customer_keitai = BlankCheckValue(c(i).Customer_keitai, TypeS.Str).ToString
                buydetail_(row).Customer_tel = BlankCheckValue(c(i).Customer_tel, TypeS.Str).ToString
                buydetail_(row).Customer_email = BlankCheckValue(c(i).Customer_email, TypeS.Str).ToString
                buydetail_(row).Customer_kana = BlankCheckValue(c(i).Customer_kana, TypeS.Str).ToString
                buydetail_(row).Customer_tel2 = BlankCheckValue(c(i).Customer_tel2, TypeS.Str).ToString

                ''単価変更
                CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, c(i).Customer_id, row)
                Dim objCust As New cls.Cls_customer
                ' The balloon tip is shown only when SearchKeyCustomer finds the customer; Finally
                ' disposes objCust even if the search throws.
                Try
                    ''追加ラベル追加
                    If objCust.SearchKeyCustomer(c(i).Customer_id, ClsGloval.gs_company) = True Then
                        Me.detail_showballoontip(objCust, row)
                    End If
                Finally
                    objCust.Dispose()
                End Try

                ' The row leaves new-customer mode before its values are written, matching the
                ' locked state applied at the end of the loop.
                Uc_detail1.SetValue(row, "ib_Newcust_mode", False)
                Uc_detail1.SetValue(row, "customer_id", c(i).Customer_id)

                Uc_detail1.SetValue(row, "customer_name", c(i).Customer_name)
                Uc_detail1.SetValue(row, "keisyo", c(i).keisyo)
                Uc_detail1.SetValue(row, "customer_name2", c(i).Customer_name2)

                Uc_detail1.SetValue(row, "customer_zip", c(i).Customer_zip.Replace("ー", "").Replace("ｰ", ""))       'xxxxxxx-xxxxの場合ハイフンを置換する

                Uc_detail1.SetValue(row, "customer_add1", c(i).Customer_add1)
                Uc_detail1.SetValue(row, "customer_add2", c(i).Customer_add2)
                Uc_detail1.SetValue(row, "customer_add3", c(i).Customer_add3)
                Uc_detail1.SetValue(row, "customer_fax", c(i).Customer_fax)
                Uc_detail1.SetValue(row, "customer_keitai", c(i).Customer_keitai)
                Uc_detail1.SetValue(row, "customer_tel", c(i).Customer_tel)

                '送料
                ue_calcsoryo(row)
                'ウオッチの更新
                Uc_detail1.Rows(row).Modified = True
                ue_detail_enableset(False, row)
            Next


        End If
    End Sub

End Class
