' Lists the company's searchable customers in a spread sheet. The user ticks rows, chooses up to
' three products, a delivery date, a shipping fee and a quantity for each row, and then issues one
' print request per ticked row for the dentype code held in is_okurijo. Load runs InitialSetup,
' which resets filter settings in ClsGloval, configures the grid and builds the dentype menu, and
' then ue_query fills the grid. The filter button reruns ue_query with an extra WHERE fragment.
' ue_print reads a print-options dialog, clears this login's PrintKoguti rows, calls
' print.mod_den.f_get_print_exe for each ticked row and finally starts KogutiPrint.StartModule.
' Column indexes are shared by the loading, key navigation, edit-mode and printing code, so moving
' a column means updating all of them.
Imports cmn

''' <summary>
''' Implements the plugin interface so the host can hand in and read back the shared settings object
''' that this form edits.
''' </summary>
Public Class Frm_todoke_print
    Implements cls.If_plugin
    ''' <summary>
    ''' Returns the same settings object the form works on, including the filter state reset in
    ''' InitialSetup and replaced by cb_search_Click.
    ''' </summary>
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' The cast throws InvalidCastException if the host passes any other type; Load and
        ' InitialSetup read and write members of the object stored here.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
    Dim gs_selectforecolor As New Color
    Dim gs_selectbackcolor As New Color
    ''' <summary>
    ''' SQL fragment from the filter dialog, spliced verbatim between the fixed conditions and ORDER
    ''' BY; an empty string means no extra filter.
    ''' </summary>
    Dim is_addwhere As String = ""
    ''' <summary>
    ''' Anchor row for Shift+click range checking; it starts at 0, so a first Shift+click checks
    ''' from the top row down to the clicked row.
    ''' </summary>
    Dim il_lastclickedrow1 As Long = 0
    Dim OriginalVal As String
    Dim column_maxNo As Integer = 10
    ''' <summary>
    ''' Zero-padded dentype code taken from the menu text, e.g. "007"; callers turn it into an Int64
    ''' and back, so "007" is passed on as "7".
    ''' </summary>
    Dim is_okurijo As String

    ''' <summary>
    ''' InitialSetup runs first so that selection colours, hidden columns and column 11's date cell
    ''' type are in place before ue_query adds rows.
    ''' </summary>
    Private Sub Frm_season_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If


        Me.WindowState = FormWindowState.Maximized
        InitialSetup()

        ue_query()


    End Sub
    ''' <summary>
    ''' Rebuilds the grid from Customer rows. Each reader row becomes one sheet row in SQL order,
    ''' with defaults for the editable columns and the raw id kept in hidden column 30 for ue_print.
    ''' </summary>
    Private Sub ue_query()
        '=====================================================================
        '	機能	：	データの取得
        '	引数	：	無し
        '	戻値	：	無し
        '=====================================================================

        Dim ls_sql As String = ""
        Dim ds As New DataSet

        ls_sql += "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1," & vbCrLf
        ls_sql += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        ls_sql += "Customer.receive_flg, Customer.seikyu_flg, Customer.cust_memo, Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo " & vbCrLf
        ' OleDb binds '?' placeholders by position, so the name "@company_cd" given below is only
        ' a label and the single parameter must stay first.
        ls_sql += "FROM Customer WHERE ( Customer.company_cd = ? ) " & vbCrLf
        ls_sql += "and ( Customer.non_search_flg = '0' ) "

        ' The filter fragment lands after the non_search_flg condition and before ORDER BY, so it
        ' must be a continuation of the WHERE clause.
        If is_addwhere <> "" Then ls_sql += is_addwhere

        ' Customer_id is the last sort key, so rows with the same kana and name still come back in
        ' a fixed order.
        ls_sql += "ORDER BY Customer_kana, Customer.Customer_name, Customer_id"

        Dim cn As New OleDb.OleDbConnection
        ' If the connection cannot be prepared the method returns at once and the grid keeps its
        ' previous rows.
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
        Using cmd As New OleDb.OleDbCommand
            cmd.Connection = cn


            cn.Open()


            cmd.CommandText = ls_sql
            cmd.Parameters.AddWithValue("@company_cd", If(ClsGloval.gs_company, ""))
            ' The active cell and all rows are cleared before reading, so a query with no results
            ' leaves an empty grid and the label shows "0/0".
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            Me.Cursor = Cursors.WaitCursor
            Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader
                Dim ll_count As Integer = 0
                If dr.HasRows = True Then

                    ' Layout is suspended while rows are added, and the sort indicators are
                    ' cleared because the new rows arrive in SQL order, not in any column sort.
                    fp_list.SuspendLayout()
                    For ii = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(ii).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    ' Rows are written straight into the data model; the cast fails if the active
                    ' sheet uses a model other than DefaultSheetDataModel.
                    model = CType(Me.fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    While dr.Read

                        'データを追加する
                        model.AddRows(ll_count, 1)
                        ' Column 0 is the print checkbox, and every loaded row starts unticked.
                        model.SetValue(ll_count, 0, False)
                        If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 1, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        End If


                        ' Column 11, the delivery date, defaults to the day after today, e.g. the
                        ' 11th when today is the 10th.
                        model.SetValue(ll_count, 11, Date.Today.Date.AddDays(1))
                        ' Column 15 is the numeric quantity that ue_print passes to
                        ' f_get_print_exe as a Decimal.
                        model.SetValue(ll_count, 15, 1)

                        ' Columns 16 to 23 are filled only when the value is not blank; ue_print
                        ' takes the printed address from the customer master, not from these
                        ' cells.
                        If BlankCheckValue(dr("Customer_name2"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 16, BlankCheckValue(dr("Customer_name2"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_kana"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 17, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_zip"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 18, dr("Customer_zip"))
                        End If
                        If BlankCheckValue(dr("Customer_add1"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 19, BlankCheckValue(dr("Customer_add1"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_add2"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 20, BlankCheckValue(dr("Customer_add2"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_add3"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 21, BlankCheckValue(dr("Customer_add3"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_tel"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 22, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("Customer_fax"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 23, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                        End If

                        ' Only the text "1" counts as set; "0", any other value and a database
                        ' null (whose ToString is empty) all give False.
                        If dr("send_flg").ToString = "1" Then
                            model.SetValue(ll_count, 24, True)
                        Else
                            model.SetValue(ll_count, 24, False)
                        End If

                        If dr("receive_flg").ToString = "1" Then
                            model.SetValue(ll_count, 25, True)
                        Else
                            model.SetValue(ll_count, 25, False)
                        End If

                        If dr("seikyu_flg").ToString = "1" Then
                            model.SetValue(ll_count, 26, True)
                        Else
                            model.SetValue(ll_count, 26, False)
                        End If
                        If dr("cust_bunrui").ToString <> Nothing Then
                            model.SetValue(ll_count, 27, dr("cust_bunrui").ToString)
                        End If

                        If BlankCheckValue(dr("cust_memo"), TypeS.Str) <> "" Then
                            model.SetValue(ll_count, 28, BlankCheckValue(dr("cust_memo"), TypeS.Str))
                        End If


                        ' Column 29 shows the id zero-padded to six digits, e.g. 42 becomes
                        ' "000042", and longer ids print in full; CLng throws if the id is null.
                        model.SetValue(ll_count, 29, CLng(dr("Customer_id")).ToString("000000"))

                        ' Hidden columns 30 to 32 hold the raw id used by ue_print, a zero and the
                        ' honorific.
                        model.SetValue(ll_count, 30, dr("Customer_id"))
                        model.SetValue(ll_count, 31, 0)
                        model.SetValue(ll_count, 32, BlankCheckValue(dr("keisyo"), TypeS.Str))


                        ll_count += 1
                    End While
                    ' Every row is unticked at this point, so the label reads "0/" followed by the
                    ' row count.
                    SetSelectKensu()
                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                Else
                    SetSelectKensu()
                End If
            End Using
        End Using
        Finally
        '接続開放
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Dispose()
        ' The Finally block closes the connection and restores the cursor even when the reader or
        ' a cell write throws.
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns False after a failure or when nothing is ticked. It returns True when the options
    ''' dialog is cancelled or every request succeeds. cb_print_Click ignores the result.
    ''' </summary>
    Private Function ue_print() As Boolean
        Dim joken As New cls.Cls_PrintJoken

        ' The dialog gets a fresh Cls_PrintJoken and hands back the edited one; an ib_rt of False
        ' means cancelled, and nothing is deleted or printed.
        Dim frmP_Joken As New PremiumCmnForm.frm_todoke_PrintJoken
        With frmP_Joken
            .joken = joken
            .ShowDialog()
            If .ib_rt = False Then
                frmP_Joken.Dispose()
                Return True
            End If
            joken = .joken
            frmP_Joken.Dispose()
        End With

        Dim kogutiTyouhyou As String = "0"
        '小口用かどうか
        Dim cls_den As New cls.Cls_dentype
        ' Convert.ToInt64 strips the padding, so "007" is looked up as "7"; a non-numeric code
        ' throws FormatException.
        cls_den.SearchKeyDenpyoName(Convert.ToInt64(is_okurijo).ToString, ClsGloval.gs_company)

        ' kogutiTyouhyou is "1" only when the chosen dentype carries that flag; it later blanks
        ' the first product quantity.
        kogutiTyouhyou = CStr(BlankCheckValue(cls_den.KogutiFlg, TypeS.Str))

        cls_den.Dispose()


        '小口宛名を初期化
        Dim ls_dbsql As String = ""
        ' SYSTEM_USER is the SQL Server login name, so only this login's PrintKoguti rows are
        ' removed. The delete runs before the rows are checked, even when none is ticked.
        ls_dbsql = "DELETE FROM PrintKoguti Where UserName = SYSTEM_USER"
        If MySqlDelete(ls_dbsql, True) = False Then
            MessageBox.Show("小口データの初期化に失敗しました。")
            Return False
        End If

        ' Becomes True at the first ticked row; if it is still False after the loop, nothing was
        ' ticked.
        Dim ib_print_err As Boolean = False

        '印刷処理
        For ii = 0 To fps_list.RowCount - 1
            ' Convert.ToBoolean treats an empty cell (Nothing) as False, so such rows are skipped.
            If Convert.ToBoolean(fps_list.Cells(ii, 0).Value) = True Then
                ib_print_err = True
                Dim kyaku As New print.str_print '顧客情報
                Dim haita As New print.str_print '配達先(営業所)

                '顧客マスタから情報を取得
                Dim customer As New cls.Cls_customer
                With customer
                    ' The customer is reloaded from the master by the hidden id in column 30, and
                    ' the printed fields come from that record.
                    .SearchKeyCustomer(CLng(fps_list.Cells(ii, 30).Value), ClsGloval.gs_company, Nothing, Nothing)
                    '配達情報が入っている？
                    kyaku.address1 = .Cadd1 & .Cadd2
                    kyaku.address2 = .Cadd3
                    kyaku.fax = .Cfax
                    If joken.CustNoPrint = True Then
                        ' When the number is printed it is the raw id from column 30, not the
                        ' padded text in column 29.
                        kyaku.id = fps_list.Cells(ii, 30).Value.ToString
                    Else
                        kyaku.id = ""
                    End If

                    kyaku.kana = .Ckana
                    kyaku.name1 = .Cname
                    kyaku.tel = .Ctel

                    kyaku.yagou = .Cname2
                    kyaku.zip = .Czip
                End With
                customer.Dispose()

                '配達先情報に登録のあった情報を取得
                haita.address1 = ""
                haita.address2 = ""
                haita.fax = ""
                If joken.CustNoPrint = True Then
                    haita.id = ""
                Else
                    haita.id = ""
                End If

                haita.kana = ""
                haita.name1 = ""
                haita.tel = ""
                haita.yagou = ""
                haita.zip = ""

                '商品情報を取得
                Dim syohin As New print.str_syohin_print
                ' Product slots map to grid columns: name/quantity are 2/4, 5/7 and 8/10. Codes
                ' and prices are always empty.
                syohin.hinmei = BlankCheckValue(fps_list.Cells(ii, 2).Value, TypeS.Str).ToString
                syohin.syocd = ""
                syohin.suryo = BlankCheckValue(fps_list.Cells(ii, 4).Value, TypeS.Str).ToString()
                syohin.tanka = ""
                syohin.syocd2 = ""
                syohin.hinmei2 = BlankCheckValue(fps_list.Cells(ii, 5).Value, TypeS.Str).ToString()
                syohin.suryo2 = BlankCheckValue(fps_list.Cells(ii, 7).Value, TypeS.Str).ToString()
                syohin.tanka2 = ""
                syohin.syocd3 = ""
                syohin.hinmei3 = BlankCheckValue(fps_list.Cells(ii, 8).Value, TypeS.Str).ToString()
                syohin.suryo3 = BlankCheckValue(fps_list.Cells(ii, 10).Value, TypeS.Str).ToString()
                syohin.tanka3 = ""
                ' 受注日付
                If joken.UketukeNonPrint = True Then
                    syohin.ukeyy = ""
                    syohin.ukemm = ""
                    syohin.ukedd = ""

                Else
                    If joken.UketukeSitei = True Then
                        syohin.ukeyy = joken.UketukeYear
                        syohin.ukemm = joken.UketukeMonth
                        syohin.ukedd = joken.UketukeDay
                    Else
                        syohin.ukeyy = Date.Today.Year.ToString("0000")
                        syohin.ukemm = Date.Today.Month.ToString("00")
                        syohin.ukedd = Date.Today.Day.ToString("00")
                    End If
                End If
                syohin.juryo = ""
                syohin.kikaku = ""
                syohin.lcd = ""
                '摘要（備考１）
                If joken.TekiyoPrint = True Then
                    syohin.memo = ""

                Else
                    syohin.memo = ""

                End If
                syohin.rcd = ""
                syohin.kiboyotei_time = ""
                '送料

                If joken.SoryoNonPrint = True Then
                    syohin.soryo = ""
                Else
                    ' The fee is printed from column 13 as text, as set by the fee menu or typed
                    ' in.
                    syohin.soryo = BlankCheckValue(fps_list.Cells(ii, 13).Value, TypeS.Str).ToString()
                End If

                If joken.DennoNonPrint = True Then
                    syohin.denban = ""
                Else
                    syohin.denban = ""
                End If

                '熨斗
                If joken.NoshiPrint = True Then
                    syohin.nosi = ""
                Else
                    syohin.nosi = ""
                End If

                ' 配達希望日
                If joken.HaitatuNonPrint = True Then
                Else
                    If BlankCheckValue(fps_list.Cells(ii, 11).Value, TypeS.Str).ToString Is Nothing Then
                    Else
                        If BlankCheckValue(fps_list.Cells(ii, 11).Value, TypeS.Str).ToString = "" Then
                        Else
                            syohin.hasoubi = Convert.ToDateTime(BlankCheckValue(fps_list.Cells(ii, 11).Value, TypeS.Str).ToString)
                        End If
                    End If
                End If

                '宅配便使用なら、発送者情報を取得
                If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
                    Dim company As New cls.Cls_company
                    company.SearchKey(ClsGloval.gs_company)
                    haita.address1 = company.company_add1
                    haita.address2 = company.company_add2
                    haita.fax = company.company_fax
                    haita.id = ""
                    haita.kana = ""
                    haita.name1 = company.daihyo_name
                    haita.tel = company.company_tel
                    haita.yagou = company.company_name
                    haita.zip = company.company_zip
                    company.Dispose()
                ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
                    haita.address1 = ""
                    haita.address2 = ""
                    haita.fax = ""
                    haita.id = ""
                    haita.kana = ""
                    haita.name1 = ""
                    haita.tel = ""
                    haita.yagou = ""
                    haita.zip = ""
                End If

                '小口フラグが立っている伝票なら数量を「1」として印刷する
                If kogutiTyouhyou = "1" Then
                    syohin.suryo = ""
                End If

                Dim st As String = ""

                ' Any return value other than "ok" is shown as the error and stops the loop, and
                ' requests already issued for earlier rows stay issued.
                st = print.mod_den.f_get_print_exe(Convert.ToInt64(is_okurijo).ToString, kyaku, haita, syohin, Convert.ToDecimal(BlankCheckValue(fps_list.Cells(ii, 15).Value, TypeS.Num)), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)

                If st <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & st)
                    Return False
                End If

            End If

        Next

        ' With no ticked rows, KogutiPrint is not started.
        If ib_print_err = False Then
            MessageBox.Show("印刷の対象となるデータはありません。")
            Return False
        End If


        ' The follow-up module runs only once, after every ticked row has been sent without error.
        Dim obj As New KogutiPrint.StartModule
        obj.start("108", ClsGloval)
        obj.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Maps Enter to no action in the spread's input map, so the sheet does not move the cell
    ''' itself and fp_list_KeyDown can apply its own column sequence.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim im As FarPoint.Win.Spread.InputMap

        '入力モードでの「Enter」キーの動作を取得
        im = New FarPoint.Win.Spread.InputMap
        im = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        '操作をなしに設定
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        '=====================================================================
        '	機能	：	ボタンをクリックした
        '	引数	：	sender	：	呼び出し元オブジェクト
        '	　		：	e		：	イベント
        '	戻値	：	無し
        '=====================================================================
        With Me.fp_list.ActiveSheet

            ' The action depends on the sheet's active column, which is the button cell the user
            ' clicked.
            Select Case .ActiveColumnIndex
                Case 0      '選択
                    'Shiftキーの状態を取得するには、Formの「ModifierKeys」プロパティを使う

                    If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then  'Shiftキーが押されていたか調べる

                        If il_lastclickedrow1 > e.Row Then
                            For i1 As Long = il_lastclickedrow1 To e.Row Step -1
                                Me.fps_list.Cells(CInt(i1), 0).Value = True
                            Next
                        Else
                            For i1 As Long = il_lastclickedrow1 To CLng(e.Row)
                                Me.fps_list.Cells(CInt(i1), 0).Value = True
                            Next
                        End If

                    End If
                    ' The anchor moves only when the clicked row ends up ticked, so unticking a
                    ' row keeps the earlier anchor.
                    If CBool(Me.fps_list.Cells(e.Row, 0).Value) = True Then
                        il_lastclickedrow1 = e.Row
                    End If

                    SetSelectKensu()

                Case 12
                    '配達希望日
                    Me.fps_list.ActiveRowIndex = e.Row
                    ' The calendar opens just below the column 11 date cell of the clicked row and
                    ' starts on that cell's current date, if it has one.
                    Dim p As Rectangle = Me.fp_list.GetCellRectangle(0, 0, e.Row, 11)
                    Dim calendar As New cmn.Frm_Calendar
                    calendar.Location = Me.fp_list.PointToScreen(New Point(p.X, p.Bottom))
                    If fps_list.Cells(e.Row, 11).Value Is Nothing Then
                    Else
                        calendar.idt_selectDate = Convert.ToDateTime(fps_list.Cells(e.Row, 11).Value)
                    End If

                    ' The calendar is modeless, so e.Row is captured here and the picked day is
                    ' written to it even if the active row changes while the calendar is open.
                    Dim ln_calrow As Integer = e.Row
                    AddHandler calendar.Click_day, Sub(dt As DateTime) kibodt_select(dt, ln_calrow)
                    calendar.Show()
                ' Each product button opens the lookup with the name already in its slot and tells
                ' it which slot (1 to 3) to fill.
                Case 3
                    '商品選択button
                    Me.fps_list.ActiveRowIndex = e.Row
                    ue_LookupSyohin(CStr(fps_list.Cells(e.Row, 2).Value), 1)
                Case 6
                    '商品選択button
                    Me.fps_list.ActiveRowIndex = e.Row
                    ue_LookupSyohin(CStr(fps_list.Cells(e.Row, 5).Value), 2)
                Case 9
                    '商品選択button
                    Me.fps_list.ActiveRowIndex = e.Row
                    ue_LookupSyohin(CStr(fps_list.Cells(e.Row, 8).Value), 3)
                Case 14
                    ' The fee menu is rebuilt for the active row so that the value matching column
                    ' 13 shows checked, then it opens under the clicked row's column 12 cell.
                    ue_querySoryo()
                    Dim p As Rectangle = Me.fp_list.GetCellRectangle(0, 0, e.Row, 12)
                    cm_soryo.Show(CType(sender, Control), New Point(p.X, p.Bottom))

                Case Else

            End Select

        End With
    End Sub
    ''' <summary>
    ''' Opens the product lookup without blocking. kbn chooses which slot handler is attached; any
    ''' other value attaches none, but the form still opens.
    ''' </summary>
    Private Sub ue_LookupSyohin(Optional ByVal data As String = "", Optional ByVal kbn As Integer = 1)

        Dim frm As New PremiumCmnForm.Frm_lookup_syohin
        frm.is_cd = data
        Select Case kbn
            Case 1
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin1
            Case 2
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin2
            Case 3
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin3
        End Select
        frm.Show()

    End Sub
    ''' <summary>
    ''' Writes to whichever row is active when a product is picked, which is why callers set
    ''' ActiveRowIndex first. It sets the name and a quantity of 1 and ignores code, price and
    ''' weight.
    ''' </summary>
    Private Sub Select_Syohin1(syohincd As String, syohinname As String, syohintanka As Decimal, syohinjuryo As Decimal, frm As PremiumCmnForm.Frm_lookup_syohin)
        With fps_list
            .Cells(.ActiveRowIndex, 2).Value = syohinname
            .Cells(.ActiveRowIndex, 4).Value = 1
        End With

    End Sub
    Private Sub Select_Syohin2(syohincd As String, syohinname As String, syohintanka As Decimal, syohinjuryo As Decimal, frm As PremiumCmnForm.Frm_lookup_syohin)
        With fps_list
            .Cells(.ActiveRowIndex, 5).Value = syohinname
            .Cells(.ActiveRowIndex, 7).Value = 1
        End With

    End Sub
    Private Sub Select_Syohin3(syohincd As String, syohinname As String, syohintanka As Decimal, syohinjuryo As Decimal, frm As PremiumCmnForm.Frm_lookup_syohin)
        With fps_list
            .Cells(.ActiveRowIndex, 8).Value = syohinname
            .Cells(.ActiveRowIndex, 10).Value = 1
        End With

    End Sub
    ''' <summary>
    ''' Stores the date as "yyyy/MM/dd" text in the row captured when the calendar opened; ue_print
    ''' parses it back.
    ''' </summary>
    Private Sub kibodt_select(dt As DateTime, row As Integer)
        fps_list.Cells(row, 11).Value = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Header clicks are ignored; any other click makes the clicked row active so lookups and the
    ''' fee menu target it.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '=====================================================================
        '	機能	：	セルクリック
        '	引数	：	sender	：	呼び出し元オブジェクト
        '	　		：	e		：	イベント
        '	戻値	：	無し
        '=====================================================================

        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        Me.fps_list.ActiveRowIndex = e.Row
    End Sub
    ''' <summary>
    ''' Enter ends editing and jumps along the entry columns: 0→2→4→5→7→8→10→11→13→15, then from 15
    ''' to column 0 of the next row. Other columns keep the active cell where it is.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                fp_list.EditMode = False

                Dim ll_row As Integer = fps_list.ActiveRowIndex
                Dim ll_col As Integer = fps_list.ActiveColumnIndex
                Select Case fps_list.ActiveColumnIndex
                    Case 0
                        ll_col = 2
                    Case 2
                        ll_col = 4
                    Case 5
                        ll_col = 7
                    Case 8
                        ll_col = 10
                    Case 4
                        ll_col = 5
                    Case 7
                        ll_col = 8
                    Case 10
                        ll_col = 11
                    Case 11
                        ll_col = 13
                    Case 13
                        ll_col = 15
                    Case 15
                        ll_row = ll_row + 1
                        ll_col = 0
                End Select
                fps_list.SetActiveCell(ll_row, ll_col)

        End Select
    End Sub
    ''' <summary>
    ''' Removing a new delegate works because delegates built from the same method and target
    ''' compare equal.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        Dim ev As New KeyEventHandler(AddressOf fp_list_KeyDown)
        RemoveHandler fp_list.EditingControl.KeyDown, ev
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim ev As New KeyEventHandler(AddressOf fp_list_KeyDown)
        ' While a cell is in edit mode, keys go to the editing control, so the handler is attached
        ' there to keep Enter navigation working.
        AddHandler fp_list.EditingControl.KeyDown, ev

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex

                Case 0
                    fp_list.EditingControl.ImeMode = ImeMode.Off

                ' Product name cells switch the IME to hiragana; the checkbox, quantity, date, fee
                ' and numeric cells turn it off.
                Case 2, 5, 8
                    fp_list.EditingControl.ImeMode = ImeMode.Hiragana


                Case 4, 7, 10, 11, 13, 15

                    fp_list.EditingControl.ImeMode = ImeMode.Off

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Resets the shared filter state in ClsGloval so the search dialog starts empty, chooses the
    ''' search mode from the INI file, and prepares the grid and the dentype menu.
    ''' </summary>
    Private Sub InitialSetup()
        '*****************************
        '印刷条件
        '*****************************
        '郵便番号クリア
        ClsGloval.rb_custkbn = "1"
        '検索条件クリア
        ClsGloval.gs_data = ""

        '納品データ区分は「0」（登録のみ）
        ClsGloval.dt_kbn = "0"

        '商品区分は「0」（全て）
        ClsGloval.syo_kbn = "0"

        '受注日付範囲クリア
        ClsGloval.ukes = Nothing
        ClsGloval.ukee = Nothing

        '購入回数範囲クリア
        ClsGloval.kaisu = 0

        '金額範囲クリア
        ClsGloval.kingaku = 0

        '何年前クリア
        ClsGloval.beforyear = 0

        '顧客売上　性別区分クリア
        ClsGloval.gskbn = Nothing

        '商品絞込みコードクリア
        ClsGloval.syohin_cd.Clear()

        '品種絞込みコードクリア
        ClsGloval.hinsyu_cd.Clear()

        '顧客の分類絞込みクリア
        ClsGloval.cust_bunrui.Clear()

        '顧客マスタのタグクリア
        ClsGloval.tag1 = "0"
        ClsGloval.tag2 = "0"
        ClsGloval.tag3 = "0"

        ClsGloval.gs_falmily = Nothing

        ClsGloval.cust_bunrui2.Clear()

        Dim SearchFlg As String = "0"
        GetIniFile("TYUMONSYO", "searchflg", SearchFlg)

        ' INI values "0" to "3" map to rb_joken "1" to "4"; a missing or unknown value falls back
        ' to "1".
        Select Case SearchFlg
            Case "0"
                ClsGloval.rb_joken = "1"
            Case "1"
                ClsGloval.rb_joken = "2"
            Case "2"
                ClsGloval.rb_joken = "3"
            Case "3"
                ClsGloval.rb_joken = "4"
            Case Else
                ClsGloval.rb_joken = "1"
        End Select
        '*****************************
        '画面関連
        '*****************************
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor

        fps_list.SelectionForeColor = gs_selectforecolor

        'Enterキーによる移動をOFF
        EnterKeyOff()

        ' Hidden columns 30 to 32 keep the raw id, a zero and the honorific, which are needed for
        ' printing but not for display.
        fps_list.Columns(30).Visible = False
        fps_list.Columns(31).Visible = False
        fps_list.Columns(32).Visible = False

        '送り状
        ue_queryDentype()
        cb_print.Text = ClsGloval.gs_inidenpyoName & " 印刷実行"
        is_okurijo = ClsGloval.gs_inidenpyo
        Dim dtt As New FarPoint.Win.Spread.CellType.DateTimeCellType
        With dtt
            ' An empty date cell offers the day after today as its default in the editor, matching
            ' the value ue_query writes.
            .DateDefault = Date.Today.Date.AddDays(1)
        End With
        fps_list.Columns(11).CellType = dtt


    End Sub


    ''' <summary>
    ''' Fills the dentype menu with two sets: displayable types with denflg set (except 999), and
    ''' types with koguti_flg set that have a default printer. UNION ALL keeps duplicates, so a type
    ''' matching both appears twice. Rows are sorted by sort_no and then code.
    ''' </summary>
    Private Sub ue_queryDentype()
        '送り状
        '-------------------------------------------------------------------------------
        ' コンボボックスに伝票情報をセット
        '-------------------------------------------------------------------------------

        cm_dentype.Items.Clear()
        Dim ls_sql As String = ""

        ' 標準伝票と小発
        ls_sql = "SELECT dentype.dentype, dentype.denname, dentype.sort_no FROM dentype "
        ' The company code is embedded as a literal, with single quotes doubled.
        ls_sql = ls_sql & "WHERE ( dentype.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND "
        ls_sql = ls_sql & "( dentype.hyoji_flg = '1' ) and ( dentype.denflg = '1' ) and ( dentype.dentype <> '999' ) "

        ls_sql = ls_sql & "UNION ALL "
        ls_sql = ls_sql & "SELECT dentype.dentype, dentype.denname, dentype.sort_no FROM dentype "
        ls_sql = ls_sql & "WHERE ( dentype.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND "
        ls_sql = ls_sql & "( dentype.koguti_flg = '1' ) AND ( ISNULL( dentype.default_printer, '' ) <> '' ) "
        ls_sql = ls_sql & "ORDER BY 3, 1"

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then Exit Sub
        For Each r As DataRow In ds.Tables(0).Rows
            Dim ctm As New ToolStripMenuItem
            ' The item text is "code : name" with the code padded to three digits, e.g. "7"
            ' becomes "007 : name"; ToolStripOkuri_Click relies on this format.
            ctm.Text = CStr(r.Item("dentype").ToString.PadLeft(3, "0"c)) & " : " & CStr(r.Item("denname").ToString)
            AddHandler ctm.Click, AddressOf ToolStripOkuri_Click
            If CStr(r.Item("dentype").ToString.PadLeft(3, "0"c)) = is_okurijo Then
                ctm.Checked = True
            End If
            cm_dentype.Items.Add(ctm)

        Next


    End Sub
    ''' <summary>
    ''' Loads every m_soryo fee, unfiltered, into the fee menu and checks the entry equal to the
    ''' active row's column 13.
    ''' </summary>
    Private Sub ue_querySoryo()
        '-------------------------------------------------------------------------------
        ' コンボボックスに配送料のデフォルト値

        cm_soryo.Items.Clear()
        Dim ls_sql As String = ""


        ls_sql += " SELECT m_soryo.soryo  "
        ls_sql += " FROM m_soryo "


        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then Exit Sub
        Dim ll_row As Long = fps_list.ActiveRowIndex
        For Each r As DataRow In ds.Tables(0).Rows
            Dim ctm As New ToolStripMenuItem
            ctm.Text = r.Item("soryo").ToString()
            AddHandler ctm.Click, AddressOf ToolStripSoryo_Click
            If fps_list.Cells(CInt(ll_row), 13).Value = r.Item("soryo").ToString() Then
                ctm.Checked = True
            End If
            cm_soryo.Items.Add(ctm)
        Next


    End Sub
    ''' <summary>
    ''' Ticks every row and then recounts; cb_off_Click does the same with False.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        fp_list.SuspendLayout()
        For ii = 0 To fps_list.RowCount - 1
            fps_list.Cells(ii, 0).Value = True
        Next
        SetSelectKensu()
        fp_list.ResumeLayout(True)

    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        fp_list.SuspendLayout()
        For ii = 0 To fps_list.RowCount - 1
            fps_list.Cells(ii, 0).Value = False
        Next
        SetSelectKensu()
        fp_list.ResumeLayout(True)

    End Sub
    ''' <summary>
    ''' Counts ticked rows and shows "ticked/total", e.g. "3/120".
    ''' </summary>
    Private Sub SetSelectKensu()

        Dim ii_kensu As Integer = 0
        For ii = 0 To fps_list.RowCount - 1
            If CBool(fps_list.Cells(ii, 0).Value) = True Then ii_kensu += 1
        Next

        lbl_kensu.Text = ii_kensu.ToString() & "/" & fps_list.RowCount.ToString

    End Sub

    ''' <summary>
    ''' On OK, the filter dialog replaces both the WHERE fragment and the settings object, and the
    ''' grid is reloaded; on cancel, both stay as they were.
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        '*********************************************
        'シボリコミ条件フォーム
        '*********************************************
        Dim frmS As New kihon.Frm_siborikomi
        frmS.ParentFrm = kihon.EnumParentFrm.Customer

        frmS.CustEnabled = True


        frmS.SetValue(ClsGloval)
        frmS.ShowDialog()
        If frmS.DialogResult <> Windows.Forms.DialogResult.OK Then
            frmS.Dispose()
            Exit Sub
        End If
        is_addwhere = frmS.is_addwhere
        ClsGloval = frmS.GetValue
        frmS.Dispose()
        ue_query()
    End Sub
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub
    Private Sub ToolStripOkuri_Click(sender As Object, e As EventArgs)
        ' Splitting "007 : name" on spaces gives the code at index 0 and the name at index 2, so a
        ' name containing spaces shows only its first word on the button.
        is_okurijo = CStr(CType(sender, ToolStripMenuItem).Text.Split(" "c)(0))
        cb_print.Text = CStr(CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)) & " 印刷実行"

    End Sub
    Private Sub ToolStripSoryo_Click(sender As Object, e As EventArgs)
        ' The menu text is converted to Decimal; a fee value that is not numeric throws.
        fps_list.Cells(fps_list.ActiveRowIndex, 13).Value = Convert.ToDecimal(CType(sender, ToolStripMenuItem).Text)

    End Sub
    Private Sub cb_denprint_Click(sender As Object, e As EventArgs) Handles cb_denprint.Click
        ' Opens the dentype menu directly below the print button.
        cm_dentype.Show(cb_print, New Point(0, cb_print.Height))

    End Sub
    ''' <summary>
    ''' Any key press closes the fee menu and moves to the quantity column 15 of the active row.
    ''' </summary>
    Private Sub cm_soryo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_soryo.KeyPress
        cm_soryo.Hide()
        fps_list.SetActiveCell(fps_list.ActiveRowIndex, 15)

    End Sub
End Class
