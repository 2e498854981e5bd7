' Edits one customer record through seven panels (Uct_cust_main1, _irai1, _todoke1, _kazoku1,
' _rireki1, _tanka1, _taiou1), each shown by its own radio-button tab. The caller sets ParentFrm,
' CustKbn, RowStatus and the ids before showing the form, and InitialSetup reads them to choose
' the visible tabs, buttons and flag checkboxes. For ModifyRow it loads every panel through
' ue_query. Saving checks, then writes the main, taiou and tanka panels in turn, and records each
' saved customer in StrCustList. On closing, that list is used to link the customers to a parent,
' set their household code, or is passed to the caller through an event.
Imports kihon.Frm_todoke_combi
Imports kihon.Frm_kazoku_combi
Imports cls
Imports cls.Cls_Syukka_meisai
Imports cls.Cls_Syukka_irai
Imports calc = cmn.calcCommon
Imports cmn
Imports System.Data.OleDb
Imports System.Collections.Generic

Public Class Frm_cust

    Implements cls.If_plugin

    ''' <summary>
    ''' Back colour of the tab radio button that is currently selected. ChangeBackColor applies it,
    ''' and NonSelectColor is used for all the others.
    ''' </summary>
    Private SelectColor As Color = Color.SkyBlue
    Private NonSelectColor As Color = Color.FromArgb(255, 236, 233, 216)

    ''' <summary>
    ''' Raised on close with StrCustList when the form was opened from Uketuke, or from Customer
    ''' with CustKbn Seikyu. The handler receives every customer saved during this form's life.
    ''' </summary>
    Public Event Add_After_Customer(ByVal CustInfo As List(Of StrCustomer))
    ''' <summary>
    ''' Raised on close only when the form was opened from Tyumonsyo. It carries no data, so the
    ''' listener has to re-read what it needs.
    ''' </summary>
    Public Event ChangedCustomer()

    Private ParentFrm_ As EnumParentFrm
    Private CustKbn_ As EnumCustomerKbn
    Private RowStatus_ As EnumRowStatus
    ''' <summary>
    ''' Customer id held as a string. Nothing means no record has been saved or loaded yet. For a
    ''' new row, ue_update hands this field itself (not the property) to f_get_denno before any
    ''' panel is written with il_custid.
    ''' </summary>
    Private il_custid_ As String = Nothing
    ''' <summary>
    ''' Unsaved-changes flag. Panels set it through their SetModFlg events, and ue_new and a fully
    ''' successful ue_update clear it. FormClosing and the barcode print check it.
    ''' </summary>
    Private mod_flg As Boolean = False
    Private il_parentid_ As String
    ''' <summary>
    ''' Customers saved while this form was open, kept to one entry per Customer_id by
    ''' ue_after_addcust. It is read only in FormClosing, which passes it to the follow-up step for
    ''' the caller.
    ''' </summary>
    Private StrCustList As New List(Of StrCustomer)

    ''' <summary>
    ''' Exposes the shared ClsGloval object through the If_plugin interface.
    ''' </summary>
    ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' A value that is not a Cls_GlovalValiable fails the cast. A message is shown and ClsGloval
    ''' keeps its previous value.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Try
            ClsGloval = CType(val, Cls_GlovalValiable)
        Catch ex As Exception
            Call MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' After the save prompt, runs the close-time follow-up on StrCustList for the calling context.
    ''' Answering No skips the save, but entries saved earlier are still processed.
    ''' </summary>
    Private Sub Frm_cust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim retValue As DialogResult

        ' The prompt defaults to No. A save that is answered Yes and then refused keeps the form open.
        If mod_flg Then
            retValue = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If retValue = Windows.Forms.DialogResult.Yes Then
                Call ue_update()
                If mod_flg Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke
                        Call AddAfterTodoke()
                    Case EnumCustomerKbn.Kazoku
                        Call AddAfterKazoku()
                    Case EnumCustomerKbn.Seikyu
                        RaiseEvent Add_After_Customer(StrCustList)
                End Select
            Case EnumParentFrm.Uketuke
                RaiseEvent Add_After_Customer(StrCustList)
            Case EnumParentFrm.Tyumonsyo
                RaiseEvent ChangedCustomer()
        End Select
    End Sub

    Private Sub Frm_cust_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must be exactly Control, so Ctrl+Shift+S is ignored. Focus is moved to the
        ' save button first so the control being edited gets its Leave/Validating events before
        ' its value is saved.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            Call cb_update.Focus()
            Call ue_update()
        End If
    End Sub

    ''' <summary>
    ''' Load runs once per form instance. ParentFrm, CustKbn and RowStatus, plus il_custid for
    ''' ModifyRow, must already be set, because InitialSetup reads them here.
    ''' </summary>
    Private Sub Frm_cust_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'スプレッドの拡大縮小設定（フォーム毎に異なる場合のみ設定する）*********************************************
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        ' The form opens maximized, and InitialSetup then lays out the tabs and panels for the
        ' calling context.
        Me.WindowState = FormWindowState.Maximized
        Call Me.InitialSetup()
    End Sub

    '新規ボタンclick
    Private Sub ue_new(Optional ByVal copyflg As Boolean = False)

        il_custid = Nothing
        mod_flg = False
        RowStatus = EnumRowStatus.NewRow

        ' SuspendLayout batches the many visibility changes that follow into one layout pass at
        ' ResumeLayout.
        Me.SuspendLayout()

        'カスタマー区分に合わせてタブを表示
        Call RbVisible()

        If copyflg Then
            rb_copy.Visible = False
            rb_taiou.Visible = False
        Else
            Call CustKbnVisible()
        End If

        Call Uct_cust_main1.ue_new(copyflg)
        Call Uct_cust_irai1.ue_new()
        Call Uct_cust_todoke1.ue_new()
        Call Uct_cust_kazoku1.ue_new()
        Call Uct_cust_rireki1.ue_new()
        Call Uct_cust_tanka1.ue_new()
        Call Uct_cust_taiou1.ue_new()

        ' Every new record starts on the main panel, with focus in the telephone box and the main
        ' tab highlighted.
        Call ChangeShowUct(Uct_cust_main1)

        Call IraiNameVisible()

        Call Uct_cust_main1.txt_Customer_tel.Select()

        Call ChangeBackColor(rb_main)
        Me.ResumeLayout(True)
    End Sub

    '保存確認
    Private Function ue_preupdate() As Boolean
        '確認処理。この関数中でｷｬﾝｾﾙするときは、Falseを返す。

        Dim wds As DataSet
        Dim ws As String
        Dim wl_count As Long

        '------------------------------------------------------------------
        '　"体験版"の場合、更新時の件数チェック。
        '------------------------------------------------------------------
        If ClsGloval.gs_taiken Then
            'データ件数が制限件数内かチェック。
            wds = New DataSet
            ws = "Select Count(*) as kensu From customer"
            ' A failed count query cancels the save rather than letting it through.
            If Not modMSSSql.MySqlSelect(ws, wds) Then
                Return False
            End If

            If wds.Tables(0).Rows.Count > 0 Then
                For Each wr As DataRow In wds.Tables(0).Rows
                    Try
                        ' If the count cannot be converted, it is treated as 0, which lets the
                        ' save pass the trial limit.
                        wl_count = Convert.ToInt64(wr.Item("kensu"))
                    Catch ex As Exception
                        wl_count = 0
                    End Try
                Next
            End If

            If wl_count > 40 Then
                Call MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If

        ' Kazoku records skip the main panel's checks. The taiou and tanka checks then run in that
        ' order, and the first one that fails stops the save.
        If CustKbn_ <> EnumCustomerKbn.Kazoku Then
            If Not Uct_cust_main1.ue_preupdate() Then
                Return False
            End If
        End If

        If Not Uct_cust_taiou1.ue_preupdate() Then
            Return False
        ElseIf Not Uct_cust_tanka1.ue_preupdate() Then
            Return False
        End If

        Return True
    End Function

    '保存
    Private Sub ue_update()

        If Not ue_preupdate() Then
            Exit Sub
        End If

        '新規の場合、customer_id を取得する。
        If RowStatus = EnumRowStatus.NewRow Then
            ' If a number cannot be obtained, the save stops before anything is written, and
            ' RowStatus stays NewRow.
            If Not calc.f_get_denno("ok", "ok", "お客様番号", il_custid_, ClsGloval.gs_company, "2") Then
                Exit Sub
            End If
        End If

        If Not Uct_cust_main1.ue_update(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_taiou1.ue_update(il_custid) Then
            Exit Sub
        End If
        If Not Uct_cust_tanka1.ue_update(il_custid) Then
            Exit Sub
        End If

        ' Runs before mod_flg is cleared. A later failure inside this post-processing therefore
        ' cannot leave the form marked as saved without the list being updated.
        ue_after_update()       '保存後の処理
        Call cmnModule.sWaitTime(1000, "保存しました")
        mod_flg = False
    End Sub

    '保存後の画面、ボタン等の表示制御
    Private Sub ue_after_update()

        Select Case ParentFrm
            Case EnumParentFrm.Uketuke
                If RowStatus = EnumRowStatus.NewRow Then
                    Call ue_after_addcust()
                    RowStatus = EnumRowStatus.ModifyRow
                ElseIf RowStatus = EnumRowStatus.ModifyRow Then
                    Call ue_after_addcust()
                End If
            Case EnumParentFrm.Customer
                If CustKbn <> EnumCustomerKbn.All AndAlso RowStatus = EnumRowStatus.NewRow Then
                    RowStatus = EnumRowStatus.NewRowAfter
                    Call ue_after_addcust()
                Else
                    RowStatus = EnumRowStatus.ModifyRow
                End If
        End Select

        Call RbVisible()
        Call IraiNameVisible()

    End Sub

    '保存後にお客様情報をリストに格納
    Private Sub ue_after_addcust()

        Dim wstr_cust As New StrCustomer
        Dim wbl_flg As Boolean = True   '追加か置き換えかのフラグ。True=追加、False=置き換え
        Dim wi_no As Integer

        wstr_cust = Uct_cust_main1.ue_after_update

        'リストに同じCustomer_idの値がある場合は値を追加せず、置き換える
        For i As Integer = 0 To StrCustList.Count - 1
            If il_custid = StrCustList(i).Customer_id Then
                wbl_flg = False
                wi_no = i
            End If
        Next

        If wbl_flg Then
            StrCustList.Add(wstr_cust)
        Else
            StrCustList(wi_no) = wstr_cust
        End If

    End Sub

    ''' <summary>
    ''' Loads every panel for the given id in a fixed order. It stops at the first panel whose query
    ''' fails, so later panels keep their previous contents and focus is not moved. RowStatus is not
    ''' changed here.
    ''' </summary>
    Public Sub ue_query(id As Long)
        'キーが渡された時の処理
        il_custid = CStr(id)
        If Not Uct_cust_main1.ue_query(il_custid) Then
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

        If Not Uct_cust_rireki1.ue_query(il_custid) Then
            Exit Sub
        End If

        If Not Uct_cust_tanka1.ue_query(il_custid) Then
            Exit Sub
        End If

        If Not Uct_cust_taiou1.ue_query(il_custid) Then
            Exit Sub
        End If

        Call Uct_cust_main1.txt_Customer_tel.Select()
    End Sub

    'お客様コピー処理
    Private Sub ue_copy()

        If ParentFrm = EnumParentFrm.Customer Then
            If RowStatus = EnumRowStatus.ModifyRow Then
                'データが選ばれている場合に限りkbn=0とする
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke, EnumCustomerKbn.Kazoku
                        CustKbn = EnumCustomerKbn.All
                End Select
            End If
        End If

        ' Checking rb_main fires its CheckedChanged handler, which moves the highlight off the
        ' copy tab and shows the main panel before the copy reset.
        rb_main.Checked = True
        Call ue_new(True)
    End Sub

    '------------------------------------------------------------
    'イベント（EndEvent）
    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        Call ue_new()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    'Barcode印刷
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

        If mod_flg Then
            Call MessageBox.Show("保存してから再度バーコード印刷をしてください。")
            Exit Sub
        End If

        ' VB string comparison treats Nothing and "" as equal, so an empty id is also refused
        ' here.
        If il_custid = Nothing Then
            Call MessageBox.Show("バーコード印刷の対象となるデータはありません。")
            Exit Sub
        End If

        Dim ws As String
        Dim wds As New DataSet

        ws = "SELECT Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_add2, " & vbCrLf
        ws += "Customer_add3, Customer_kana, keisyo, Customer_name2 " & vbCrLf
        ws += "FROM Customer WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and Customer_id = " & CLng(Val(il_custid)).ToString
        If Not modMSSSql.MySqlSelect(ws, wds) Then Exit Sub

        Dim frm As New Frm_Preview
        frm.w_title = "バーコードラベル印刷－お客様"
        frm.list_name = "BarcodeCustomer"
        frm.ds = wds
        Call frm.ShowDialog()
        Call frm.Dispose()

    End Sub

    '戻る
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Close goes through FormClosing, so the unsaved-changes prompt and the close-time
        ' follow-up both apply.
        Call Me.Close()
    End Sub

    'お客様情報ラジオボタンチェック時の表示
    Private Sub rb_main_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_main1)
        End If
    End Sub

    '依頼主一覧
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_irai1)
        End If
    End Sub

    '届け先一覧ラジオボタンチェック時の表示
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_todoke1)
        End If
    End Sub

    '家族一覧
    Private Sub rb_kazoku_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_kazoku1)
        End If
    End Sub

    '購入履歴
    Private Sub rb_rireki_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_rireki1)
        End If
    End Sub

    '商品単価
    Private Sub rb_tanka_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_tanka1)
        End If
    End Sub

    '編集の必要はないと思われる
    Private Sub rb_copy_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            'お客様コピー動作
            Call ue_copy()
        End If
    End Sub

    Private Sub rb_taiou_CheckedChanged(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
            Call ChangeBackColor(CType(sender, RadioButton))
            Call ChangeShowUct(Uct_cust_taiou1)
        End If
    End Sub

    '選択、非選択による背景色の変更(rb以外）
    Private Sub ChangeBackColor(ByVal rb As RadioButton)
        '非選択色に変える
        rb_main.BackColor = NonSelectColor
        rb_copy.BackColor = NonSelectColor
        rb_irai.BackColor = NonSelectColor
        rb_todoke.BackColor = NonSelectColor
        rb_kazoku.BackColor = NonSelectColor
        rb_rireki.BackColor = NonSelectColor
        rb_taiou.BackColor = NonSelectColor
        rb_tanka.BackColor = NonSelectColor

        '引数(rb)を選択色に変える
        rb.BackColor = SelectColor
    End Sub

    'ユーザーコントロールの表示切り替え
    Private Sub ChangeShowUct(ByVal uct As UserControl)

        Uct_cust_main1.Visible = False
        Uct_cust_irai1.Visible = False
        Uct_cust_todoke1.Visible = False
        Uct_cust_kazoku1.Visible = False
        Uct_cust_rireki1.Visible = False
        Uct_cust_taiou1.Visible = False
        Uct_cust_tanka1.Visible = False

        Uct_cust_main1.Dock = DockStyle.Fill
        Uct_cust_irai1.Dock = DockStyle.Fill
        Uct_cust_todoke1.Dock = DockStyle.Fill
        Uct_cust_kazoku1.Dock = DockStyle.Fill
        Uct_cust_rireki1.Dock = DockStyle.Fill
        Uct_cust_taiou1.Dock = DockStyle.Fill
        Uct_cust_tanka1.Dock = DockStyle.Fill

        uct.Visible = True
    End Sub

    'タブ表示制御
    Private Sub RbVisible()
        Dim wb(6) As Boolean

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.All
                        If RowStatus = EnumRowStatus.NewRow Then
                            ' Example: Customer/All with an existing record, send checked and
                            ' receive unchecked, falls to {T,T,F,T,T,T,T}. Every tab is shown
                            ' except irai.
                            wb = {True, True, False, False, False, False, True}
                        ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                            wb = {True, True, True, True, True, True, True}
                        ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Not Uct_cust_main1.ckb_receive_flg.Checked Then
                            wb = {True, True, False, True, True, True, True}
                        ElseIf Not Uct_cust_main1.ckb_send_flg.Checked Then
                            wb = {True, True, True, False, True, False, True}
                        End If

                    Case EnumCustomerKbn.Todoke
                        If RowStatus = EnumRowStatus.NewRow Then
                            wb = {True, True, False, False, False, False, False}
                        ElseIf RowStatus = EnumRowStatus.NewRowAfter Then
                            ' After the first save of a new delivery destination, only the main,
                            ' kazoku and taiou tabs remain. The copy tab is gone because RowStatus
                            ' is now NewRowAfter.
                            wb = {True, False, False, False, True, False, True}
                        ElseIf RowStatus = EnumRowStatus.ModifyRow Then
                            If Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, True, True, True, True, True}
                            ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Not Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, False, True, True, True, True}
                            ElseIf Not Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, True, False, True, False, True}
                            Else
                                wb = {True, False, False, False, True, False, True}
                            End If
                        End If

                    Case EnumCustomerKbn.Kazoku
                        If RowStatus = EnumRowStatus.NewRow Then
                            wb = {True, True, False, False, False, False, False}
                        ElseIf RowStatus = EnumRowStatus.NewRowAfter Then
                            wb = {True, False, False, False, False, False, True}
                        ElseIf RowStatus = EnumRowStatus.ModifyRow Then
                            If Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, True, True, True, True, True}
                            ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Not Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, False, True, True, True, True}
                            ElseIf Not Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                                wb = {True, False, True, False, True, False, True}
                            Else
                                wb = {True, False, False, False, True, False, True}
                            End If
                        End If
                End Select

            Case EnumParentFrm.Uketuke
                If RowStatus = EnumRowStatus.NewRow Then
                    Select Case CustKbn
                        Case EnumCustomerKbn.Todoke
                            wb = {True, True, False, False, False, False, False}
                        Case Else
                            wb = {True, True, False, False, False, False, False}
                    End Select
                Else
                    If Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                        wb = {True, True, True, True, True, True, True}
                    ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Not Uct_cust_main1.ckb_receive_flg.Checked Then
                        wb = {True, True, False, True, True, True, True}
                    ElseIf Not Uct_cust_main1.ckb_send_flg.Checked Then
                        wb = {True, True, True, False, True, False, True}
                    End If
                End If

            Case EnumParentFrm.Tyumonsyo
                If Uct_cust_main1.ckb_send_flg.Checked AndAlso Uct_cust_main1.ckb_receive_flg.Checked Then
                    wb = {True, False, True, True, True, True, True}
                ElseIf Uct_cust_main1.ckb_send_flg.Checked AndAlso Not Uct_cust_main1.ckb_receive_flg.Checked Then
                    wb = {True, False, False, True, True, True, True}
                ElseIf Not Uct_cust_main1.ckb_send_flg.Checked Then
                    wb = {True, False, True, False, True, False, True}
                End If

        End Select

        rb_main.Visible = wb(0)
        rb_copy.Visible = wb(1)
        rb_irai.Visible = wb(2)
        rb_todoke.Visible = wb(3)
        rb_kazoku.Visible = wb(4)
        rb_rireki.Visible = wb(5)
        ' rireki and tanka always share the same visibility, both taken from wb(5).
        rb_tanka.Visible = wb(5)
        rb_taiou.Visible = wb(6)

    End Sub

    'ボタン表示制御（保存後に呼ばれない）
    Private Sub ButtonVisible()
        cb_new.Visible = False

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.All
                        If RowStatus = EnumRowStatus.NewRow Then
                            cb_new.Visible = True
                        End If
                End Select

            Case EnumParentFrm.Uketuke
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke
                        If RowStatus = EnumRowStatus.NewRow Then
                            cb_new.Visible = True
                        End If

                    Case EnumCustomerKbn.Seikyu
                        cb_new.Visible = True

                End Select

        End Select

    End Sub

    '依頼主名の表示
    Private Sub IraiNameVisible()

        Dim irai_id As String = Nothing
        Dim Name As String = ""

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.All
                        irai_id = il_custid

                    Case EnumCustomerKbn.Todoke
                        irai_id = il_parentid
                        Name = "依頼主："

                    Case EnumCustomerKbn.Kazoku
                        irai_id = il_parentid
                        Name = "世帯主："
                End Select

            Case EnumParentFrm.Uketuke
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke
                        irai_id = il_parentid
                        Name = "依頼主："

                    Case EnumCustomerKbn.Irai, EnumCustomerKbn.Seikyu
                        irai_id = il_custid

                End Select

            Case EnumParentFrm.Tyumonsyo
                irai_id = il_custid

        End Select

        ' A string compared with Nothing treats "" the same way, so an empty id also clears the
        ' label.
        If irai_id <> Nothing Then

            Dim v_cust As New Cls_customer
            If v_cust.SearchKeyCustomer(CLng(irai_id), ClsGloval.gs_company) Then
                Name += v_cust.Cname
            End If
            Me.lbl_irai_name.Text = Name

        Else
            lbl_irai_name.Text = ""
        End If

    End Sub

    'お客様区分の表示
    Private Sub CustKbnVisible()

        If RowStatus = EnumRowStatus.NewRow Then
            Uct_cust_main1.ckb_send_flg.Checked = False
            Uct_cust_main1.ckb_receive_flg.Checked = False
            Uct_cust_main1.ckb_seikyu_flg.Checked = False
        End If

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.Todoke
                        If RowStatus = EnumRowStatus.NewRow Then
                            Uct_cust_main1.ckb_receive_flg.Checked = True
                        End If

                End Select

            Case EnumParentFrm.Uketuke
                Uct_cust_main1.lbl_hasusyori.Visible = False
                Uct_cust_main1.cbo_hasusyori_kbn.Visible = False

                If RowStatus = EnumRowStatus.NewRow Then
                    Select Case CustKbn
                        Case EnumCustomerKbn.Irai
                            Uct_cust_main1.ckb_send_flg.Checked = True

                        Case EnumCustomerKbn.Todoke
                            Uct_cust_main1.ckb_receive_flg.Checked = True

                        Case EnumCustomerKbn.Seikyu
                            Uct_cust_main1.ckb_seikyu_flg.Checked = True
                    End Select
                End If
        End Select

        If BtnFlg Then
            Uct_cust_main1.lbl_kbn.Visible = True
            Uct_cust_main1.ckb_send_flg.Visible = True
            Uct_cust_main1.ckb_receive_flg.Visible = True
            Uct_cust_main1.ckb_seikyu_flg.Visible = True
        Else
            Uct_cust_main1.lbl_kbn.Visible = False
            Uct_cust_main1.ckb_send_flg.Visible = False
            Uct_cust_main1.ckb_receive_flg.Visible = False
            Uct_cust_main1.ckb_seikyu_flg.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Nested forms opened for a delivery destination or family member have BtnFlg False. This
    ''' hides the add and combination buttons on those panels, so a nested form cannot open further
    ''' nested entries.
    ''' </summary>
    Private Sub TodokeKazokuBtnVisible()

        If BtnFlg Then
            Uct_cust_todoke1.cb_new.Visible = True
            Uct_cust_todoke1.cb_combi.Visible = True
            Uct_cust_kazoku1.cb_new.Visible = True
            Uct_cust_kazoku1.cb_combi.Visible = True
            Uct_cust_kazoku1.cb_setai_henko.Visible = True
        Else
            Uct_cust_todoke1.cb_new.Visible = False
            Uct_cust_todoke1.cb_combi.Visible = False
            Uct_cust_kazoku1.cb_new.Visible = False
            Uct_cust_kazoku1.cb_combi.Visible = False
            Uct_cust_kazoku1.cb_setai_henko.Visible = False
        End If

    End Sub

    '初期表示
    Private Sub InitialSetup()

        Select Case ParentFrm
            Case EnumParentFrm.Customer        'メニューの「お客様マスタ」より呼ばれる
                Select Case CustKbn
                    Case EnumCustomerKbn.All
                        BtnFlg = True
                    Case Else
                        BtnFlg = False
                End Select
            Case Else
                BtnFlg = False
        End Select

        Call Me.SuspendLayout()

        'CustomerKbnによる、届け先一覧、家族一覧のボタン非表示制御
        Call TodokeKazokuBtnVisible()

        'お客様区分の表示
        Call CustKbnVisible()

        '表示初期状態をお客様情報に
        Call ChangeShowUct(Uct_cust_main1)

        If RowStatus = EnumRowStatus.ModifyRow Then
            'ModifyRowならリスト内容を表示
            Call ue_query(CLng(il_custid))
            '最後にCustomeKbnを再設定
            Call CustKbnVisible()
        End If

        'タブ(Rb)の表示制御
        Call RbVisible()

        'ボタンの表示制御（保存、新規ボタン）
        Call ButtonVisible()

        '依頼主名の表示
        Call IraiNameVisible()

        Call ChangeBackColor(rb_main)

        Me.ResumeLayout(True)

        ' The tab handlers are attached last and only once, since Load runs once per instance.
        ' Attaching them earlier would let the setup's own checkbox and tab changes trigger panel
        ' switches or a copy.
        AddHandler rb_main.CheckedChanged, AddressOf rb_main_CheckedChanged
        AddHandler rb_copy.CheckedChanged, AddressOf rb_copy_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_kazoku.CheckedChanged, AddressOf rb_kazoku_CheckedChanged
        AddHandler rb_rireki.CheckedChanged, AddressOf rb_rireki_CheckedChanged
        AddHandler rb_taiou.CheckedChanged, AddressOf rb_taiou_CheckedChanged
        AddHandler rb_tanka.CheckedChanged, AddressOf rb_tanka_CheckedChanged

        Call Uct_cust_main1.txt_Customer_tel.Select()

    End Sub

    '------------------------------------------------------------
    '画面間共通処理
    '変数定義（フォーム毎）
    Private BtnFlg As Boolean = False   '保存、新規ボタン等の表示制御に使用
    ''' <summary>
    ''' Flag field for moving between forms. False means the form does not close, and True means it
    ''' closes.
    ''' </summary>
    Private DmfFlg As Boolean = False   'フォーム移動フラグ  False:閉じない True:閉じる

    ''' <summary>
    ''' ParentFrm, CustKbn, RowStatus, il_custid and il_parentid are plain wrappers over their
    ''' fields. Changes after Load take effect only when a method that reads them runs again.
    ''' </summary>
    Public Property ParentFrm() As EnumParentFrm
        Get
            ParentFrm = ParentFrm_
        End Get
        Set(ByVal value As EnumParentFrm)
            ParentFrm_ = value
        End Set
    End Property

    Public Property CustKbn() As EnumCustomerKbn
        Get
            CustKbn = CustKbn_
        End Get
        Set(ByVal value As EnumCustomerKbn)
            CustKbn_ = value
        End Set
    End Property

    Public Property RowStatus() As EnumRowStatus
        Get
            RowStatus = RowStatus_
        End Get
        Set(ByVal value As EnumRowStatus)
            RowStatus_ = value
        End Set
    End Property

    Public Property il_custid() As String
        Get
            il_custid = il_custid_
        End Get
        Set(ByVal value As String)
            il_custid_ = value
        End Set
    End Property

    Public Property il_parentid() As String
        Get
            il_parentid = il_parentid_
        End Get
        Set(ByVal value As String)
            il_parentid_ = value
        End Set
    End Property

    '------------------------------------------------------------

    Private Sub Uct_cust_main1_ue_Parent_copy(id As Long) Handles Uct_cust_main1.ue_Parent_copy
        Call ue_query(id)   '一度queryしないと保存できない
        Call ue_copy()
    End Sub

    Private Sub Uct_cust_main1_ue_parent_query(id As Long) Handles Uct_cust_main1.ue_parent_query
        Call ue_query(id)
    End Sub

    ''' <summary>
    ''' Changing the customer-type checkboxes on the main panel changes which tabs apply, so the tab
    ''' table is rebuilt at once.
    ''' </summary>
    Private Sub Uct_cust_main1_ChangedCustFlg() Handles Uct_cust_main1.ChangedCustFlg
        Call RbVisible()
    End Sub

    ''' <summary>
    ''' All three panels write to the same flag, and the last event wins. For example, tanka
    ''' reporting False after taiou reported True leaves mod_flg False.
    ''' </summary>
    Private Sub Uct_cust_main1_SetModFlg(flg As Boolean) Handles Uct_cust_main1.SetModFlg
        mod_flg = flg
    End Sub

    '------------------------------------------------------------
    Private Sub Uct_cust_todoke1_CreateCombi() Handles Uct_cust_todoke1.CreateCombiTodoke

        Dim frm As New Frm_todoke_combi
        frm.il_custid = CLng(il_custid)
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_todoke1.ue_query(CLng(il_custid))
    End Sub

    ''' <summary>
    ''' Prepares the work table that the CustMeibo report reads. It first deletes this database
    ''' login's rows for the company (SYSTEM_USER is the current login), then inserts one row for
    ''' the current customer with kbn '1'. The ? markers are positional, so the order of the values
    ''' in nstr must match them.
    ''' </summary>
    Private Sub Uct_cust_todoke1_PrintMeibo() Handles Uct_cust_todoke1.PrintMeibo

        Dim ws As String
        Dim pstr() As String = {"", ""}
        Dim nstr() As String = {"", ""}

        ws = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
        pstr(0) = "@com" : nstr(0) = ClsGloval.gs_company
        If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

        ws = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn ) " & vbCrLf
        ws += "Values ( SYSTEM_USER, ?, ?, '1' )"
        pstr(0) = "@Customer_id" : nstr(0) = il_custid.ToString
        pstr(1) = "@company_cd" : nstr(1) = ClsGloval.gs_company
        If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

        Dim frm As New Frm_Preview
        frm.w_title = "届け先名簿印刷"
        frm.list_name = "CustMeibo"
        Call frm.ShowDialog()
        Call frm.Dispose()
    End Sub

    Private Sub Uct_cust_todoke1_ReferenceCust(id As Long) Handles Uct_cust_todoke1.ReferenceCust
        Dim frm As New Frm_cust
        frm.il_custid = CStr(id)
        frm.il_parentid = il_custid
        frm.ParentFrm = EnumParentFrm.Customer
        frm.CustKbn = EnumCustomerKbn.Todoke
        frm.RowStatus = EnumRowStatus.ModifyRow
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_todoke1.ue_query(CLng(il_custid))
    End Sub

    ''' <summary>
    ''' Opens a nested form for a new delivery destination. When it closes, its AddAfterTodoke links
    ''' every customer it saved to this customer before the list is refreshed.
    ''' </summary>
    Private Sub Uct_cust_todoke1_TodokeAdd() Handles Uct_cust_todoke1.TodokeAdd
        Dim frm As New Frm_cust
        frm.il_parentid = il_custid
        frm.ParentFrm = EnumParentFrm.Customer
        frm.CustKbn = EnumCustomerKbn.Todoke
        frm.RowStatus = EnumRowStatus.NewRow
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_todoke1.ue_query(CLng(il_custid))
    End Sub

    ''' <summary>
    ''' For each saved customer, counts Combination rows for (il_parentid, customer, company). When
    ''' none exist, it inserts the link and sets that customer's receive_flg to '1'. For example,
    ''' with parent 12 and saved customer 305, closing once creates (12, 305), and a repeat close
    ''' finds a count of 1 and changes nothing. The first database failure stops the loop, leaving
    ''' the later entries unlinked.
    ''' </summary>
    Private Sub AddAfterTodoke()
        'フォームを閉じた時に依頼主コードを編集

        Dim wi_combi As Integer = 0
        Dim ws As String
        Dim wds As DataSet

        For Each wstr_cust As StrCustomer In StrCustList

            wds = New DataSet

            ws = "SELECT count(*) as kensu FROM Combination " & vbCrLf
            ws += "WHERE ( Combination.Irainin_id = " & CLng(Val(il_parentid)).ToString & " ) AND " & vbCrLf
            ws += "( Combination.Todoke_id = " & wstr_cust.Customer_id.ToString & " ) AND " & vbCrLf
            ws += "( Combination.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )"
            If Not modMSSSql.MySqlSelect(ws, wds) Then Exit Sub

            If wds.Tables(0).Rows.Count > 0 Then
                For Each wr As DataRow In wds.Tables(0).Rows
                    Try
                        If Not wr.Item("kensu").ToString = Nothing Then
                            wi_combi = Convert.ToInt32(wr.Item("kensu"))
                        End If
                    Catch ex As Exception
                        wi_combi = 0
                    End Try
                Next
            End If

            If wi_combi = 0 Then
                Dim pstr() As String = {"", "", ""}
                Dim nstr() As String = {"", "", ""}
                ws = "INSERT INTO Combination ( Irainin_id, Todoke_id, company_cd ) VALUES ( ?, ?, ? )"
                pstr(0) = "@Irainin_id" : nstr(0) = il_parentid.ToString
                pstr(1) = "@Todoke_id" : nstr(1) = wstr_cust.Customer_id.ToString
                pstr(2) = "@company_cd" : nstr(2) = ClsGloval.gs_company
                If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

                ws = "UPDATE Customer set receive_flg = ? " & vbCrLf
                ws += "WHERE customer_id = ? and company_cd = ?"
                pstr(0) = "@receive_flg" : nstr(0) = "1"
                pstr(1) = "@customer_id" : nstr(1) = wstr_cust.Customer_id.ToString
                pstr(2) = "@company_cd" : nstr(2) = ClsGloval.gs_company
                If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub
            End If
        Next

    End Sub
    '------------------------------------------------------------

    Private Sub Uct_cust_kazoku1_CreateCombiKazoku() Handles Uct_cust_kazoku1.CreateCombiKazoku

        Dim frm As New Frm_kazoku_combi
        frm.il_custid = CLng(il_custid)
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_kazoku1.ue_query(CLng(il_custid))
    End Sub

    Private Sub Uct_cust_kazoku1_KazokuAdd() Handles Uct_cust_kazoku1.KazokuAdd
        Dim frm As New Frm_cust
        frm.il_parentid = il_custid
        frm.ParentFrm = EnumParentFrm.Customer
        frm.CustKbn = EnumCustomerKbn.Kazoku
        frm.RowStatus = EnumRowStatus.NewRow
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_kazoku1.ue_query(CLng(il_custid))
    End Sub

    Private Sub Uct_cust_kazoku1_ReferenceCust(id As Long, setai_cd As Long) Handles Uct_cust_kazoku1.ReferenceCust
        Dim frm As New Frm_cust
        frm.il_custid = CStr(id)
        frm.il_parentid = CStr(setai_cd)
        frm.ParentFrm = EnumParentFrm.Customer
        frm.CustKbn = EnumCustomerKbn.Kazoku
        frm.RowStatus = EnumRowStatus.ModifyRow
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_kazoku1.ue_query(CLng(il_custid))
    End Sub

    ''' <summary>
    ''' Sets setai_cd of each saved customer to il_parentid. If at least one update succeeded, it
    ''' also sets the parent's own setai_cd to itself. For example, with parent 40 and saved
    ''' customer 51, both 51 and 40 get setai_cd 40. An empty list changes nothing, and a failed
    ''' update stops at that entry.
    ''' </summary>
    Private Sub AddAfterKazoku()
        'フォームを閉じたときに世帯コードを編集

        Dim ws As String
        Dim pstr() As String = {"", "", ""}
        Dim nstr() As String = {"", "", ""}
        Dim s_flg As Boolean = False

        For Each wstr_cust As StrCustomer In StrCustList
            pstr = {"", "", ""}
            nstr = {"", "", ""}

            ws = "UPDATE Customer set setai_cd = ? " & vbCrLf
            ws += "WHERE customer_id = ? and company_cd = ?"
            pstr(0) = "@setai_cd" : nstr(0) = il_parentid_.ToString
            pstr(1) = "@customer_id" : nstr(1) = wstr_cust.Customer_id.ToString
            pstr(2) = "@company_cd" : nstr(2) = ClsGloval.gs_company
            If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

            s_flg = True

        Next

        If s_flg Then
            pstr = {"", "", ""}
            nstr = {"", "", ""}

            ws = "UPDATE Customer set setai_cd = ? " & vbCrLf
            ws += "WHERE customer_id = ? and company_cd = ?"
            pstr(0) = "@setai_cd" : nstr(0) = il_parentid_.ToString
            pstr(1) = "@customer_id" : nstr(1) = il_parentid_.ToString
            pstr(2) = "@company_cd" : nstr(2) = ClsGloval.gs_company
            If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub
        End If

    End Sub
    '------------------------------------------------------------

    Private Sub Uct_cust_kazoku1_SetaiHenko() Handles Uct_cust_kazoku1.SetaiHenko
        Dim frm As New Frm_setai_henko
        frm.il_custid = CLng(il_custid)
        Call frm.ShowDialog()
        Call frm.Dispose()
        Call Uct_cust_kazoku1.ue_query(CLng(il_custid))
    End Sub

    '------------------------------------------------------------
    Private Sub Uct_cust_rireki1_RirekiPrint() Handles Uct_cust_rireki1.RirekiPrint

        Dim wdt_s As Date
        Dim wdt_e As Date

        Try
            wdt_s = CDate(Uct_cust_rireki1.txt_dts.Text)
        Catch ex As Exception
            Call MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            Call Uct_cust_rireki1.txt_dts.Focus()
            Exit Sub
        End Try

        Try
            wdt_e = CDate(Uct_cust_rireki1.txt_dte.Text)
        Catch ex As Exception
            Call MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            Call Uct_cust_rireki1.txt_dte.Focus()
            Exit Sub
        End Try
        If wdt_s > wdt_e Then
            Call MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            Call Uct_cust_rireki1.txt_dts.Focus()
            Exit Sub
        End If

        Dim ws As String
        Dim pstr() As String = {"", ""}
        Dim nstr() As String = {"", ""}

        ws = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
        pstr(0) = "@com" : nstr(0) = ClsGloval.gs_company
        If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

        ws = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn ) " & vbCrLf
        ws += "Values ( SYSTEM_USER, ?, ?, '1' )"
        pstr(0) = "@Customer_id" : nstr(0) = il_custid.ToString
        pstr(1) = "@company_cd" : nstr(1) = ClsGloval.gs_company
        If Not modMSSSql.ParmExecute(ws, pstr, nstr) Then Exit Sub

        Dim frm As New Frm_Preview
        frm.w_title = "購入履歴印刷"
        frm.list_name = "CustRireki"
        frm.idt_s = wdt_s
        frm.idt_e = wdt_e
        Call frm.ShowDialog()
        Call frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same shared flag as the main panel's handler, so this panel's report can overwrite one made
    ''' by another panel.
    ''' </summary>
    Private Sub Uct_cust_tanka1_SetModFlg(flg As Boolean) Handles Uct_cust_tanka1.SetModFlg
        mod_flg = flg
    End Sub

    Private Sub Uct_cust_taiou1_SetModFlg(flg As Boolean) Handles Uct_cust_taiou1.SetModFlg
        mod_flg = flg
    End Sub
End Class
