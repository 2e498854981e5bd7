' Hosts a customer maintenance window that shows one of seven child editors at a time and lets
' radio buttons switch between them. The opener sets ParentFrm, CustKbn, RowStatus and the id
' properties before the form loads; Load then calls InitialSetup, which reads them to preset
' flags, load an existing customer and choose which tabs and buttons appear. Saving runs checks in
' the main, response and price editors, writes through them in the same order, and then records
' the saved customer in StrCustList. On close, that list is used to link the customers to a parent
' record or is handed to the opener through an event, depending on ParentFrm and CustKbn.
Imports System.Windows.Forms
Imports season
Imports cmn
Imports kihon
Imports cls
Imports cls.enumConst
Public Class Frm_cust
    Implements cls.If_plugin
    ''' <summary>
    ''' Back color of the radio button whose page is showing; every other tab button is reset to
    ''' NonSelectColor by ChangeBackColor.
    ''' </summary>
    Private SelectColor As Color = Color.SkyBlue
    Private NonSelectColor As Color = Color.FromArgb(255, 236, 233, 216)

    Private ParentFrm_ As EnumParentFrm
    Private CustKbn_ As EnumCustomerKbn
    Private RowStatus_ As EnumRowStatus

    ''' <summary>
    ''' Id of the customer being edited. It stays Nothing for a new row until ue_update asks
    ''' f_get_denno for a number.
    ''' </summary>
    Private il_custid_ As String = Nothing
    ''' <summary>
    ''' Set through the SetModFlg events of the child editors and cleared after a full save or a
    ''' reset; FormClosing asks to save while it is True.
    ''' </summary>
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' Id of the record this customer belongs under: the requester for a delivery customer, the
    ''' household head for a family member. Link writing and the header label read it.
    ''' </summary>
    Private il_parentid_ As String

    ''' <summary>
    ''' Every customer saved during this form's lifetime, at most one entry per id. FormClosing
    ''' either links these to il_parentid or passes the list to the opener.
    ''' </summary>
    Private StrCustList As New List(Of StrCustomer)
    Public Event Add_After_Customer(ByVal CustInfo As List(Of StrCustomer))
    Public Event ChangedCustomer()

    ''' <summary>
    ''' True only when opened from the customer screen with CustKbn All. CustKbnVisible shows the
    ''' category check boxes only in that case.
    ''' </summary>
    Private BtnFlg As Boolean = False
    Private DmfFlg As Boolean = False

    ''' <summary>
    ''' Gives the plugin host the shared global object, so the host and this form work on the same
    ''' settings.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            'グローバル変数の内容を設定
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Try
            'グローバル変数の内容を設定
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' If the user chooses to save and ue_update stops early, mod_flg stays True and the close is
    ''' cancelled. The link and notify steps below run when the user answers No and after a
    ''' successful save.
    ''' </summary>
    Private Sub Frm_cust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        '変更のあった画面を保存するか確認
        If mod_flg Then
            Dim sc As DialogResult

            sc = MessageBox.Show("表示されているデータには変更が加えられています。" &
                           "保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If sc = Windows.Forms.DialogResult.Yes Then
                ue_update()
                ' ue_update clears mod_flg only when every step succeeds, so a flag still set here
                ' means the save failed.
                If mod_flg Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Decides what the opener receives. Delivery customers get Combination rows and family
        ' members get a household code for il_parentid. Billing customers and reception callers
        ' get the list through Add_After_Customer. The order form caller only hears that something
        ' changed.
        Select Case ParentFrm
            Case EnumParentFrm.Customer
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke
                        AddAfterTodoke()
                    Case EnumCustomerKbn.Kazoku
                        AddAfterKazoku()
                    Case EnumCustomerKbn.Seikyu
                        RaiseEvent Add_After_Customer(StrCustList)
                End Select
            Case EnumParentFrm.Uketuke
                RaiseEvent Add_After_Customer(StrCustList)
            Case EnumParentFrm.Tyumonsyo
                RaiseEvent ChangedCustomer()
        End Select
    End Sub

    Private Sub Frm_cust_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+S shortcut. Focus moves to the save button first, so the control being edited gives
        ' up focus and finishes its edit before the data is written.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            'Controlキーが押されている時にSキーが押された時の処理
            cb_update.Focus()
            ue_update()
        End If
    End Sub

    Private Sub Frm_cust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The gs_zoom setting decides whether GcResize1 may rescale the controls when the window
        ' size changes.
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        InitialSetup()

    End Sub

    ''' <summary>
    ''' Resets the form for a fresh customer. With copyflg True it serves as the copy action: the
    ''' category presets are skipped, the copy and response tabs are hidden, and Uct_cust_main2 is
    ''' told this is a copy. The other editors are cleared, and the main page is shown and
    ''' highlighted.
    ''' </summary>
    Private Sub ue_new(Optional copyflg As Boolean = False)
        il_custid = Nothing
        mod_flg = False
        RowStatus = EnumRowStatus.NewRow

        Me.SuspendLayout()

        ' RbVisible runs after RowStatus becomes NewRow, so the tabs match the new-row layout. The
        ' copy branch then hides two more tabs.
        RbVisible()

        If copyflg Then
            rb_copy.Visible = False
            rb_taiou.Visible = False
        Else
            '区分のチェックボックス内容
            CustKbnVisible()
        End If

        Uct_cust_main2.ue_new(copyflg)
        Uct_cust_irai1.ue_new()
        Uct_cust_todoke1.ue_new()
        Uct_cust_kazoku1.ue_new()
        Uct_cust_rireki1.ue_new()
        Uct_cust_tanka1.ue_new()
        Uct_cust_taiou1.ue_new()

        ChangeShowUct(Uct_cust_main2)
        IraiNameVisible()

        Uct_cust_main2.txt_Customer_tel.Select()

        ChangeBackColor(rb_main)
        Me.ResumeLayout(True)

    End Sub
    ''' <summary>
    ''' Checks run before anything is written. In the trial edition the customer table is counted
    ''' first. Then the main, response and price editors validate in that order, and the first
    ''' failure stops the save.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        '保存前の事前チェック

        Dim ls_sql As String
        Dim ds As DataSet

        Dim ll_ken As Long

        If ClsGloval.gs_taiken Then
            '体験版の時、登録件数をチェック
            ds = New DataSet
            ls_sql = "Select Count(*) as kensu From customer"
            If modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
                Return False
            End If
            ' Count(*) returns one row. A value that cannot convert is treated as 0, which lets
            ' the save go ahead.
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    Try
                        ll_ken = Convert.ToInt64(dr("kensu"))
                    Catch ex As Exception
                        ll_ken = 0
                    End Try
                Next
            End If

            ' Only a count above 40 blocks saving. With 40 rows saved the 41st is allowed; with 41
            ' rows the next one is refused.
            If ll_ken > 40 Then
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If

        ' A family member is saved without the main editor's checks, though the main editor still
        ' writes its data in ue_update.
        If CustKbn_ <> EnumCustomerKbn.Kazoku Then
            If Uct_cust_main2.ue_preupdate() = False Then
                Return False
            End If
        End If
        If Uct_cust_taiou1.ue_preupdate() = False Then
            Return False
        End If
        If Uct_cust_tanka1.ue_preupdate() = False Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Writes in a fixed order: the checks, a new customer number for new rows, then the main,
    ''' response and price editors. If any step fails, the method returns with mod_flg still set, so
    ''' the closing prompt appears again. Earlier editors may already have written by then.
    ''' </summary>
    Private Sub ue_update()
        If Not ue_preupdate() Then
            Exit Sub
        End If

        ' The number is taken only for a new row. Rows already saved keep il_custid, so saving
        ' twice does not use up a second number.
        If RowStatus = EnumRowStatus.NewRow Then
            '新規の場合、お客様伝票番号の更新
            '他のユーザが次の値を取得できないように更新
            If calcCommon.f_get_denno("ok", "ok", "お客様番号", il_custid_, ClsGloval.gs_company, "2", Nothing, Nothing) = False Then
                Exit Sub
            End If

        End If
        If Uct_cust_main2.ue_update(il_custid) = False Then
            Exit Sub
        End If
        If Uct_cust_taiou1.ue_update(il_custid) = False Then
            Exit Sub
        End If
        If Uct_cust_tanka1.ue_update(il_custid) = False Then
            Exit Sub
        End If
        ' Row status changes and the list is updated before the confirmation and before mod_flg is
        ' cleared.
        ue_after_update()

        sWaitTime(1000, "保存しました")

        mod_flg = False

    End Sub

    ''' <summary>
    ''' Moves RowStatus forward after a save and records the customer in StrCustList. From
    ''' reception, a new row becomes ModifyRow. From the customer screen, a new delivery, family or
    ''' billing row becomes NewRowAfter, and every other case becomes ModifyRow. The tabs and header
    ''' label are then recomputed for the new state.
    ''' </summary>
    Private Sub ue_after_update()
        Select Case Me.ParentFrm
            Case EnumParentFrm.Uketuke
                ' For callers other than reception and the customer screen, such as the order
                ' form, nothing is added to StrCustList.
                If RowStatus = EnumRowStatus.NewRow Then
                    ue_after_addcust()
                    RowStatus = EnumRowStatus.ModifyRow
                ElseIf RowStatus = EnumRowStatus.ModifyRow Then
                    ue_after_addcust()
                End If
            Case EnumParentFrm.Customer
                If CustKbn <> EnumCustomerKbn.All AndAlso RowStatus = EnumRowStatus.NewRow Then
                    RowStatus = EnumRowStatus.NewRowAfter
                    ue_after_addcust()
                Else
                    RowStatus = EnumRowStatus.ModifyRow
                    ue_after_addcust()
                End If
        End Select

        RbVisible()
        IraiNameVisible()

    End Sub

    ''' <summary>
    ''' Inserts or replaces the saved customer in StrCustList, keyed on il_custid. For example, with
    ''' ids 5 and 7 in the list, saving 7 again replaces index 1, and saving 9 appends a third
    ''' entry.
    ''' </summary>
    Private Sub ue_after_addcust()
        Dim NewCust As New StrCustomer
        Dim CustInfo_add As Boolean = True
        Dim CustInfo_set As Integer

        '更新した顧客情報の取得
        NewCust = Uct_cust_main2.ue_after_update()

        ' Linear scan. If several entries share the id, the last one found is replaced.
        For i = 0 To StrCustList.Count - 1
            '登録済みの顧客ならインデックスを取得
            If il_custid = StrCustList(i).Customer_id Then
                'listへの追加フラグをオフ
                CustInfo_add = False
                'listにセットするインデックスを取得
                CustInfo_set = i
            End If
        Next

        If CustInfo_add Then
            'listに情報を追加
            StrCustList.Add(NewCust)
        Else
            'listに情報をセット
            StrCustList(CustInfo_set) = NewCust
        End If


    End Sub
    ''' <summary>
    ''' Loads one customer into six editors in order and stops at the first that reports failure.
    ''' The history editor is not loaded here. The Long id becomes the il_custid string, and that
    ''' string is passed to every editor.
    ''' </summary>
    Public Sub ue_query(id As Long)

        il_custid = id

        If Not Uct_cust_main2.ue_query(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_irai1.ue_query(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_todoke1.ue_query(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_kazoku1.ue_query(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_tanka1.ue_query(il_custid) Then
            Exit Sub
        End If

        If Not Uct_cust_taiou1.ue_query(il_custid) Then
            Exit Sub
        End If

        Me.Uct_cust_main2.txt_Customer_tel.Select()


    End Sub

    ''' <summary>
    ''' Starts a copy of the current customer. When an existing delivery or family record is copied
    ''' from the customer screen, the category drops to All, so on close the copy is not linked to
    ''' il_parentid. It becomes a separate customer.
    ''' </summary>
    Private Sub ue_copy()

        If Me.ParentFrm = EnumParentFrm.Customer AndAlso Me.RowStatus = EnumRowStatus.ModifyRow Then
            '更新対象の行が登録済みの時は、区分は引き継がない
            Select Case CustKbn
                Case EnumCustomerKbn.Todoke
                    CustKbn = EnumCustomerKbn.All
                Case EnumCustomerKbn.Kazoku
                    CustKbn = EnumCustomerKbn.All
                Case Else
            End Select
        End If

        ue_new(True)

    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        ue_new()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub


    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tab handlers are attached with AddHandler at the end of InitialSetup. A checked button
    ''' highlights itself and swaps in its editor; the unchecking button's event is ignored.
    ''' </summary>
    Private Sub rb_main_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_main2)
        End If

    End Sub
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_irai1)
        End If

    End Sub
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_todoke1)
        End If
    End Sub

    Private Sub rb_kazoku_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_kazoku1)
        End If
    End Sub
    Private Sub rb_rireki_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_rireki1)
        End If
    End Sub

    Private Sub rb_tanka_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_tanka1)
        End If
    End Sub

    ''' <summary>
    ''' Choosing the copy tab does not show a page. It resets the form through ue_copy, and the main
    ''' editor stays visible.
    ''' </summary>
    Private Sub rb_copy_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ue_copy()
        End If
    End Sub

    Private Sub rb_taiou_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            ChangeBackColor(DirectCast(sender, RadioButton))
            ChangeShowUct(Uct_cust_taiou1)
        End If
    End Sub

    ''' <summary>
    ''' Resets all eight tab buttons and then highlights the chosen one, so only one button is
    ''' colored at a time.
    ''' </summary>
    Private Sub ChangeBackColor(rb As RadioButton)
        rb_main.BackColor = NonSelectColor
        rb_copy.BackColor = NonSelectColor
        rb_irai.BackColor = NonSelectColor
        rb_todoke.BackColor = NonSelectColor
        rb_kazoku.BackColor = NonSelectColor
        rb_rireki.BackColor = NonSelectColor
        rb_taiou.BackColor = NonSelectColor
        rb_tanka.BackColor = NonSelectColor

        rb.BackColor = SelectColor


    End Sub

    ''' <summary>
    ''' Hides all seven editors and docks each to fill the same area, then shows only the requested
    ''' one.
    ''' </summary>
    Private Sub ChangeShowUct(uct As UserControl)
        Me.Uct_cust_main2.Visible = False
        Me.Uct_cust_irai1.Visible = False
        Me.Uct_cust_todoke1.Visible = False
        Me.Uct_cust_kazoku1.Visible = False
        Me.Uct_cust_rireki1.Visible = False
        Me.Uct_cust_taiou1.Visible = False
        Me.Uct_cust_tanka1.Visible = False

        Me.Uct_cust_main2.Dock = DockStyle.Fill
        Me.Uct_cust_irai1.Dock = DockStyle.Fill
        Me.Uct_cust_todoke1.Dock = DockStyle.Fill
        Me.Uct_cust_kazoku1.Dock = DockStyle.Fill
        Me.Uct_cust_rireki1.Dock = DockStyle.Fill
        Me.Uct_cust_taiou1.Dock = DockStyle.Fill
        Me.Uct_cust_tanka1.Dock = DockStyle.Fill

        uct.Visible = True
    End Sub

    ''' <summary>
    ''' Builds a visibility array for the tab buttons in this index order: 0 main, 1 copy, 2
    ''' requester, 3 delivery, 4 family, 5 history, 6 response. It depends on the caller, category,
    ''' row status and the main editor's send and receive flags. Any combination with no matching
    ''' branch leaves every entry False.
    ''' </summary>
    Private Sub RbVisible()
        Dim RbVisibleAry(6) As Boolean

        Select Case Me.ParentFrm
            Case EnumParentFrm.Customer
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.All
                        If Me.RowStatus = EnumRowStatus.NewRow Then
                            ' Assigning a literal replaces the whole array, so each branch must
                            ' give all seven values.
                            RbVisibleAry = {True, True, False, False, False, False, True}
                        Else
                            ' Example for a saved customer opened in the customer screen: send
                            ' checked and receive unchecked gives True, True, False, True, True,
                            ' True, True. The requester tab is hidden; main, copy, delivery,
                            ' family, history and response are shown.
                            If Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                RbVisibleAry = {True, True, True, True, True, True, True}
                            ElseIf Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Not Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                RbVisibleAry = {True, True, False, True, True, True, True}
                            ElseIf Not Me.Uct_cust_main2.ckb_send_flg.Checked Then
                                RbVisibleAry = {True, True, True, False, True, False, True}
                            End If
                        End If
                    Case EnumCustomerKbn.Todoke
                        Select Case Me.RowStatus
                            Case EnumRowStatus.NewRow
                                ' A delivery or family customer not yet saved has only the main
                                ' page. After its first save (NewRowAfter), the family and
                                ' response tabs appear as well.
                                RbVisibleAry = {True, False, False, False, False, False, False}
                            Case EnumRowStatus.NewRowAfter
                                RbVisibleAry = {True, False, False, False, True, False, True}
                            Case EnumRowStatus.ModifyRow
                                If Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, True, True, True, True, True}
                                ElseIf Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Not Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, False, True, True, True, True}
                                ElseIf Not Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, True, False, True, False, True}
                                Else
                                    RbVisibleAry = {True, False, False, False, True, False, True}
                                End If

                        End Select
                    Case EnumCustomerKbn.Kazoku
                        Select Case Me.RowStatus
                            Case EnumRowStatus.NewRow
                                RbVisibleAry = {True, False, False, False, False, False, False}

                            Case EnumRowStatus.NewRowAfter
                                RbVisibleAry = {True, False, False, False, False, False, True}

                            Case EnumRowStatus.ModifyRow
                                If Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, True, True, True, True, True}
                                ElseIf Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Not Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, False, True, True, True, True}
                                ElseIf Not Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                                    RbVisibleAry = {True, False, True, False, True, False, True}
                                Else
                                    RbVisibleAry = {True, False, False, False, True, False, True}
                                End If
                        End Select
                    Case EnumCustomerKbn.Seikyu
                        RbVisibleAry = {True, True, False, False, False, False, False}
                End Select
            Case EnumParentFrm.Uketuke
                ' From reception, only a new delivery customer may be copied. Saved customers
                ' follow the send and receive flags and never offer copy.
                If Me.RowStatus = EnumRowStatus.NewRow Then
                    Select Case Me.CustKbn
                        Case EnumCustomerKbn.Todoke
                            RbVisibleAry = {True, True, False, False, False, False, False}
                        Case Else
                            RbVisibleAry = {True, False, False, False, False, False, False}
                    End Select
                Else
                    If Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                        RbVisibleAry = {True, False, True, True, True, True, True}
                    ElseIf Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Not Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                        RbVisibleAry = {True, False, False, True, True, True, True}
                    ElseIf Not Me.Uct_cust_main2.ckb_send_flg.Checked Then
                        RbVisibleAry = {True, False, True, False, True, False, True}
                    End If
                End If
            Case EnumParentFrm.Tyumonsyo
                If Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                    RbVisibleAry = {True, False, True, True, True, True, True}
                ElseIf Me.Uct_cust_main2.ckb_send_flg.Checked AndAlso Not Me.Uct_cust_main2.ckb_receive_flg.Checked Then
                    RbVisibleAry = {True, False, False, True, True, True, True}
                ElseIf Not Me.Uct_cust_main2.ckb_send_flg.Checked Then
                    RbVisibleAry = {True, False, True, False, True, False, True}
                End If
        End Select

        Me.rb_main.Visible = RbVisibleAry(0)
        Me.rb_copy.Visible = RbVisibleAry(1)
        Me.rb_irai.Visible = RbVisibleAry(2)
        Me.rb_todoke.Visible = RbVisibleAry(3)
        Me.rb_kazoku.Visible = RbVisibleAry(4)
        Me.rb_rireki.Visible = RbVisibleAry(5)
        Me.rb_tanka.Visible = RbVisibleAry(1)
        Me.rb_taiou.Visible = RbVisibleAry(6)

    End Sub
    ''' <summary>
    ''' Shows the new button only for a new row under the customer screen's All or billing category,
    ''' a new delivery customer from reception, or any billing customer from reception. It runs only
    ''' from InitialSetup, so saving does not change it.
    ''' </summary>
    Private Sub ButtonVisible()
        'ボタンを非表示
        Me.cb_new.Visible = False

        Select Case Me.ParentFrm
            Case EnumParentFrm.Customer
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.All, EnumCustomerKbn.Seikyu
                        If Me.RowStatus = EnumRowStatus.NewRow Then
                            Me.cb_new.Visible = True
                        End If
                    Case Else
                End Select
            Case EnumParentFrm.Uketuke
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.Todoke
                        If Me.RowStatus = EnumRowStatus.NewRow Then
                            Me.cb_new.Visible = True
                        End If
                    Case EnumCustomerKbn.Seikyu
                        Me.cb_new.Visible = True
                    Case Else
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Fills the header label. Delivery and family customers get a prefix plus their parent's name,
    ''' taken from il_parentid. Other cases show the customer's own name with no prefix. A VB string
    ''' comparison with Nothing treats an empty id like Nothing, so an empty id also blanks the
    ''' label.
    ''' </summary>
    Private Sub IraiNameVisible()
        Dim id As String = Nothing
        Dim titlename As String = ""

        Select Case Me.ParentFrm
            Case EnumParentFrm.Customer
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.All
                        id = Me.il_custid
                    Case EnumCustomerKbn.Todoke
                        id = Me.il_parentid
                        titlename = "依頼主："
                    Case EnumCustomerKbn.Kazoku
                        id = Me.il_parentid
                        titlename = "世帯主："
                    Case Else
                End Select
            Case EnumParentFrm.Uketuke
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.Todoke
                        id = Me.il_parentid
                        titlename = "依頼主："
                    Case EnumCustomerKbn.Irai, EnumCustomerKbn.Seikyu
                        id = Me.il_custid
                    Case Else
                End Select
            Case EnumParentFrm.Tyumonsyo
                id = Me.il_custid
        End Select

        If id <> Nothing Then
            Dim cust As New Cls_customer
            ' If the lookup fails, the label still gets the prefix, with no name after it.
            If cust.SearchKeyCustomer(id, ClsGloval.gs_company, Nothing, Nothing) Then
                titlename = titlename & cust.Cname
            End If

            lbl_irai_name.Text = titlename
        Else
            lbl_irai_name.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Presets the category flags in the main editor and decides whether those check boxes are
    ''' shown. A new row has all three flags cleared first, so only the flags the caller's category
    ''' implies are set. A saved row keeps the flags loaded from the database.
    ''' </summary>
    Private Sub CustKbnVisible()

        If Me.RowStatus = EnumRowStatus.NewRow Then
            Me.Uct_cust_main2.ckb_send_flg.Checked = False
            Me.Uct_cust_main2.ckb_receive_flg.Checked = False
            Me.Uct_cust_main2.ckb_seikyu_flg.Checked = False
        End If

        Select Case Me.ParentFrm
            Case EnumParentFrm.Customer
                Select Case Me.CustKbn
                    Case EnumCustomerKbn.Todoke
                        If Me.RowStatus = EnumRowStatus.NewRow Then
                            Me.Uct_cust_main2.ckb_receive_flg.Checked = True
                        End If
                    Case EnumCustomerKbn.Seikyu
                        If Me.RowStatus = EnumRowStatus.NewRow Then
                            Me.Uct_cust_main2.ckb_send_flg.Checked = True
                            Me.Uct_cust_main2.ckb_seikyu_flg.Checked = True
                        End If
                End Select
            Case EnumParentFrm.Uketuke
                ' From reception, lbl_hasusyori and cbo_hasusyori_kbn are always hidden, for new
                ' rows and saved rows alike.
                Me.Uct_cust_main2.lbl_hasusyori.Visible = False
                Me.Uct_cust_main2.cbo_hasusyori_kbn.Visible = False

                If Me.RowStatus = EnumRowStatus.NewRow Then
                    Select Case Me.CustKbn
                        Case EnumCustomerKbn.Irai
                            Me.Uct_cust_main2.ckb_send_flg.Checked = True
                        Case EnumCustomerKbn.Todoke
                            Me.Uct_cust_main2.ckb_receive_flg.Checked = True
                        Case EnumCustomerKbn.Seikyu
                            Me.Uct_cust_main2.ckb_seikyu_flg.Checked = True
                    End Select
                End If
            Case EnumParentFrm.Tyumonsyo
        End Select

        If BtnFlg Then
            Me.Uct_cust_main2.lbl_kbn.Visible = True
            Me.Uct_cust_main2.ckb_send_flg.Visible = True
            Me.Uct_cust_main2.ckb_receive_flg.Visible = True
            Me.Uct_cust_main2.ckb_seikyu_flg.Visible = True
        Else
            Me.Uct_cust_main2.lbl_kbn.Visible = False
            Me.Uct_cust_main2.ckb_send_flg.Visible = False
            Me.Uct_cust_main2.ckb_receive_flg.Visible = False
            Me.Uct_cust_main2.ckb_seikyu_flg.Visible = False
        End If

    End Sub


    Private Sub TodokeKazokuBtnVisible()
    End Sub

    ''' <summary>
    ''' Runs once from Load. The flags come first, then a ModifyRow query, then the tabs, buttons
    ''' and label, which read the loaded values. The tab handlers are attached last.
    ''' </summary>
    Private Sub InitialSetup()

        Select Case ParentFrm
            Case EnumParentFrm.Customer
                Select Case CustKbn
                    Case EnumCustomerKbn.All
                        BtnFlg = True
                    Case Else
                        BtnFlg = False
                End Select
            Case Else
                BtnFlg = False
        End Select

        Me.SuspendLayout()

        '項目の初期表示
        TodokeKazokuBtnVisible()
        ' Called before the query so a new row gets its preset flags. For a saved row it is called
        ' again after ue_query, so the check box state reflects what was loaded.
        CustKbnVisible()
        ChangeShowUct(Uct_cust_main2)

        If Me.RowStatus = EnumRowStatus.ModifyRow Then
            Me.ue_query(il_custid)

            CustKbnVisible()
        End If

        RbVisible()
        ButtonVisible()
        IraiNameVisible()

        ChangeBackColor(rb_main)
        Me.ResumeLayout(True)

        'イベントのセット
        AddHandler rb_main.CheckedChanged, AddressOf rb_main_CheckedChanged
        AddHandler rb_copy.CheckedChanged, AddressOf rb_copy_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_kazoku.CheckedChanged, AddressOf rb_kazoku_CheckedChanged
        AddHandler rb_rireki.CheckedChanged, AddressOf rb_rireki_CheckedChanged
        AddHandler rb_taiou.CheckedChanged, AddressOf rb_taiou_CheckedChanged
        AddHandler rb_tanka.CheckedChanged, AddressOf rb_tanka_CheckedChanged

        Me.Uct_cust_main2.txt_Customer_tel.Select()
    End Sub


    'プロパティの定義
    Public Property ParentFrm() As EnumParentFrm
        Set(value As EnumParentFrm)
            ParentFrm_ = value
        End Set
        Get
            Return Me.ParentFrm_
        End Get
    End Property

    Public Property CustKbn() As EnumCustomerKbn
        Set(value As EnumCustomerKbn)
            CustKbn_ = value
        End Set
        Get
            Return Me.CustKbn_
        End Get
    End Property

    Public Property RowStatus() As EnumRowStatus
        Set(value As EnumRowStatus)
            RowStatus_ = value
        End Set
        Get
            Return Me.RowStatus_
        End Get
    End Property


    Public Property il_custid() As String
        Set(value As String)
            il_custid_ = value
        End Set
        Get
            Return Me.il_custid_
        End Get
    End Property


    Public Property il_parentid() As String
        Set(value As String)
            il_parentid_ = value
        End Set
        Get
            Return Me.il_parentid_
        End Get
    End Property

    'ユーザーコントロールのイベント
    Private Sub Uct_cust_main2_ue_parent_query(id As Long) Handles Uct_cust_main2.ue_parent_query
        ue_query(id)
    End Sub

    ''' <summary>
    ''' When a category flag changes in the main editor, the tabs are recomputed, so the delivery or
    ''' requester tab appears or disappears at once.
    ''' </summary>
    Private Sub Uct_cust_main2_ChangedCustFlg() Handles Uct_cust_main2.ChangedCustFlg

        'ラジオボタンの更新
        RbVisible()

    End Sub
    Private Sub Uct_cust_main2_SetModFlg(flg As Boolean) Handles Uct_cust_main2.SetModFlg
        mod_flg = flg
    End Sub

    Private Sub Uct_cust_todoke1_CreateCombi() Handles Uct_cust_todoke1.CreateCombiTodoke

    End Sub

    Private Sub Uct_cust_todoke1_PrintMeibo() Handles Uct_cust_todoke1.PrintMeibo

    End Sub

    ''' <summary>
    ''' Opens the chosen delivery customer in a nested modal copy of this form, with the current
    ''' customer as its parent. After it closes, the delivery list is reloaded so changes made there
    ''' appear here.
    ''' </summary>
    Private Sub Uct_cust_todoke1_ReferenceCust(id As Long) Handles Uct_cust_todoke1.ReferenceCust
        Dim Frm As New Frm_cust

        Frm.il_custid = id
        Frm.il_parentid = il_custid
        Frm.ParentFrm = EnumParentFrm.Customer
        Frm.CustKbn = EnumCustomerKbn.Todoke
        Frm.RowStatus = EnumRowStatus.ModifyRow

        Frm.ShowDialog()
        Frm.Dispose()
        Me.Uct_cust_todoke1.ue_query(il_custid)
    End Sub

    ''' <summary>
    ''' Opens a blank delivery customer under the current one. When that nested form closes, its
    ''' FormClosing runs AddAfterTodoke, which links what it saved to this customer before the list
    ''' is reloaded.
    ''' </summary>
    Private Sub Uct_cust_todoke1_TodokeAdd() Handles Uct_cust_todoke1.TodokeAdd
        Dim Frm As New Frm_cust

        Frm.il_parentid = il_custid
        Frm.ParentFrm = EnumParentFrm.Customer
        Frm.CustKbn = EnumCustomerKbn.Todoke
        Frm.RowStatus = EnumRowStatus.NewRow

        Frm.ShowDialog()
        Frm.Dispose()
        Me.Uct_cust_todoke1.ue_query(il_custid)
    End Sub

    ''' <summary>
    ''' For each saved customer, adds a Combination row linking it to il_parentid within the
    ''' company, unless the row already exists, and marks the customer as a receiver. Example:
    ''' parent 12 and saved customer 30 with no existing row gives an insert of (12, 30, company)
    ''' and receive_flg 1 on customer 30. Any database failure ends the loop.
    ''' </summary>
    Private Sub AddAfterTodoke()
        'listの届け先を請求先と紐づける
        Dim cnt As Integer = 0

        For Each val In StrCustList
            Dim ds As DataSet
            Dim ls_sql As String

            ds = New DataSet

            ' A parent id that is not numeric, Nothing included, stops the whole method before any
            ' query.
            If Not IsNumeric(Me.il_parentid) Then
                Exit Sub
            End If

            ls_sql = "SELECT count(*) as kensu FROM Combination " & vbCrLf
            ls_sql = ls_sql & "WHERE ( Combination.Irainin_id = " & Me.il_parentid.ToString() & " ) AND " & vbCrLf
            ls_sql = ls_sql & "( Combination.Todoke_id = " & val.Customer_id.ToString() & " ) AND " & vbCrLf
            ls_sql = ls_sql & "( Combination.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )"

            If modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
                Exit Sub
            End If

            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    Try
                        If dr("kensu").ToString() <> Nothing Then
                            cnt = Convert.ToInt32(dr("kensu"))
                        End If
                    Catch ex As Exception
                        cnt = 0
                    End Try

                Next
            End If

            ' An existing link leaves both the Combination row and the receive flag unchanged, so
            ' closing again does not create duplicates.
            If cnt = 0 Then

                Dim names() As String = {"", "", ""}
                Dim values() As String = {"", "", ""}

                ls_sql = "INSERT INTO Combination ( Irainin_id, Todoke_id, company_cd ) VALUES ( ?, ?, ? )"

                names(0) = "@Irainin_id"
                values(0) = Me.il_parentid.ToString()
                names(1) = "@Todoke_id"
                values(1) = val.Customer_id.ToString()
                names(2) = "@company_cd"
                values(2) = ClsGloval.gs_company

                If modMSSSql.ParmExecute(ls_sql, names, values, True) = False Then
                    Exit Sub
                End If

                ls_sql = "UPDATE Customer set receive_flg = ? " & vbCrLf
                ls_sql = ls_sql & "WHERE customer_id = ? and company_cd = ?"

                names(0) = "@receive_flg"
                values(0) = "1"
                names(1) = "@customer_id"
                values(1) = val.Customer_id.ToString()
                names(2) = "@company_cd"
                values(2) = ClsGloval.gs_company

                If modMSSSql.ParmExecute(ls_sql, names, values, True) = False Then
                    Exit Sub
                End If
            End If

        Next
    End Sub

    Private Sub Uct_cust_kazoku1_CreateCombiKazoku() Handles Uct_cust_kazoku1.CreateCombiKazoku

    End Sub

    ''' <summary>
    ''' Opens a blank family member under the current customer. On close, the nested form's
    ''' AddAfterKazoku sets its household code before the family list is reloaded.
    ''' </summary>
    Private Sub Uct_cust_kazoku1_KazokuAdd() Handles Uct_cust_kazoku1.KazokuAdd
        Dim Frm As New Frm_cust

        Frm.il_parentid = il_custid
        Frm.ParentFrm = EnumParentFrm.Customer
        Frm.CustKbn = EnumCustomerKbn.Kazoku
        Frm.RowStatus = EnumRowStatus.NewRow

        Frm.ShowDialog()
        Frm.Dispose()
        Me.Uct_cust_kazoku1.ue_query(il_custid)
    End Sub

    ''' <summary>
    ''' Here the parent passed to the nested form is the household code given by the family editor,
    ''' not this form's customer id.
    ''' </summary>
    Private Sub Uct_cust_kazoku1_ReferenceCust(id As Long, setai_cd As Long) Handles Uct_cust_kazoku1.ReferenceCust
        Dim Frm As New Frm_cust

        Frm.il_custid = id
        Frm.il_parentid = setai_cd
        Frm.ParentFrm = EnumParentFrm.Customer
        Frm.CustKbn = EnumCustomerKbn.Kazoku
        Frm.RowStatus = EnumRowStatus.ModifyRow

        Frm.ShowDialog()
        Frm.Dispose()
        Me.Uct_cust_kazoku1.ue_query(il_custid)
    End Sub

    ''' <summary>
    ''' Sets the household code of every saved customer to il_parentid. If at least one update
    ''' succeeded, the head's own row is set to point to itself too. Example: parent 12 with saved
    ''' customers 30 and 31 gives setai_cd 12 on rows 30, 31 and 12. An empty list changes nothing,
    ''' and a failure stops the remaining updates.
    ''' </summary>
    Private Sub AddAfterKazoku()
        'listの家族を世帯主と紐づける
        Dim ls_sql As String
        Dim ParmName() As String = {"", "", ""}
        Dim ParmVal() As String = {"", "", ""}
        Dim f As Boolean = False

        For Each val In StrCustList
            ParmName = {"", "", ""}
            ParmVal = {"", "", ""}
            ls_sql = "UPDATE Customer set setai_cd = ? " & vbCrLf
            ls_sql = ls_sql & "WHERE customer_id = ? and company_cd = ?"

            ParmName(0) = "@setai_cd"
            ParmVal(0) = Me.il_parentid_.ToString()
            ParmName(1) = "@customer_id"
            ParmVal(1) = val.Customer_id.ToString()
            ParmName(2) = "@company_cd"
            ParmVal(2) = ClsGloval.gs_company

            If modMSSSql.ParmExecute(ls_sql, ParmName, ParmVal, True) = False Then
                Exit Sub
            End If
            f = True
        Next

        ' f is True only after a successful update, so the head row is written only when a member
        ' was actually linked.
        If f Then
            ParmName = {"", "", ""}
            ParmVal = {"", "", ""}
            ls_sql = "UPDATE Customer set setai_cd = ? " & vbCrLf
            ls_sql = ls_sql & "WHERE customer_id = ? and company_cd = ?"

            ParmName(0) = "@setai_cd"
            ParmVal(0) = Me.il_parentid_.ToString()
            ParmName(1) = "@customer_id"
            ParmVal(1) = Me.il_parentid_.ToString()
            ParmName(2) = "@company_cd"
            ParmVal(2) = ClsGloval.gs_company

            If modMSSSql.ParmExecute(ls_sql, ParmName, ParmVal, True) = False Then
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Uct_cust_kazoku1_SetaiHenko() Handles Uct_cust_kazoku1.SetaiHenko

    End Sub

    Private Sub Uct_cust_rireki1_RirekiPrint() Handles Uct_cust_rireki1.RirekiPrint

    End Sub

    ''' <summary>
    ''' The main, price and response editors all write the same flag, so whichever reported last
    ''' decides whether the closing prompt appears.
    ''' </summary>
    Private Sub Uct_cust_tanka1_SetModFlg(flg As Boolean) Handles Uct_cust_tanka1.SetModFlg
        mod_flg = flg
    End Sub

    Private Sub Uct_cust_taiou1_SetModFlg(flg As Boolean) Handles Uct_cust_taiou1.SetModFlg
        mod_flg = flg
    End Sub
End Class
