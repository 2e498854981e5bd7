' Runs the order-intake screen: it sets up the form on load, resets it for a new entry, saves the
' current entry and prints an entry check list. ue_save drives a save. ue_preupdate validates
' first and fills idt_dt. Then the header update, the detail update and an optional quantity
' update run inside one OleDb transaction, and the form re-queries the saved record.
' ue_check_print calls ue_save first and then fills a Crystal report from the saved number and
' date. Both ue_new and ue_save suspend layout on the header and detail grids and resume it on
' their exit paths. Several controls and steps are turned on only when a named file exists in the
' application folder.
Imports GrapeCity.Win.MultiRow
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


    ''' <summary>
    ''' Prints the entry check list for the current record. It saves first, so the report reads
    ''' committed data, and returns without printing when ue_save returns False.
    ''' </summary>
    Private Sub ue_check_print()


        If ue_save() = False Then Exit Sub

        ' txt_no now holds the number that ue_save wrote in six-digit form, for example "000042",
        ' which converts back to 42.
        Dim ll_no As Long = Convert.ToInt64(Me.txt_no.Text)
        Dim ldt_dt As Date = Convert.ToDateTime(Me.txt_uke_dt.Text)

        Dim pd As New PrintDialog
        Dim rep As rpt_entrycheck
        rep = New rpt_entrycheck
        Dim adp As Ds_hassouTableAdapters.entryCheckListTableAdapter
        adp = New Ds_hassouTableAdapters.entryCheckListTableAdapter
        Dim ds As Ds_hassou
        ds = New Ds_hassou
        ' A CommandTimeout of 0 lets the fill query wait with no time limit.
        adp.CommandTimeout = 0
        GetSQLCLIConnection(adp.Connection, True)
        ' With constraints off, Fill can load rows without the dataset's keys and relations being
        ' checked.
        ds.EnforceConstraints = False
        Try
        ' Fill takes its arguments in the order record number, reception date, company code. Any
        ' exception from here on is not caught in this method: the Finally block cleans up the
        ' report and the exception goes to the caller.
        adp.Fill(ds.entryCheckList, ll_no, ldt_dt, ClsGloval.gs_company)
        rep.SetDataSource(ds)
        Dim number As Integer
        Try
            ' Report parameter 0 is "1" only when dmf.dll exists in the application directory. If
            ' the file check itself throws, the parameter falls back to "0".
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dmf.dll") = True Then
                rep.SetParameterValue(0, "1")
            Else
                rep.SetParameterValue(0, "0")
            End If
        Catch ex As Exception
            rep.SetParameterValue(0, "0")
        End Try

        rep.PrintOptions.PaperOrientation = PaperOrientation.Portrait

        With pd
            Try
                ' Fresh PrinterSettings start on the default printer, and the report's own print
                ' options are then copied in, so the dialog opens with the report's paper
                ' settings.
                .PrinterSettings = New Printing.PrinterSettings
                rep.PrintOptions.CopyTo(pd.PrinterSettings, pd.PrinterSettings.DefaultPageSettings)
                .PrinterSettings.PrintRange = PrintRange.SomePages
                ' Asking for the last page number makes the engine paginate the report. For a
                ' 3-page report the range becomes 1 to 3, with FromPage 1 and ToPage 3, so the
                ' dialog preselects every page.
                number = rep.FormatEngine.GetLastPageNumber(New CrystalDecisions.Shared.ReportPageRequestContext)
                .PrinterSettings.MaximumPage = number
                .PrinterSettings.MinimumPage = 1
                .PrinterSettings.FromPage = .PrinterSettings.MinimumPage
                .PrinterSettings.ToPage = .PrinterSettings.MaximumPage

                .PrintToFile = False
                .AllowSelection = True
                .AllowSomePages = True 'If set to True, enables the Select print range 

                .PrinterSettings.Copies = 1
                .ShowHelp = True
                .UseEXDialog = True

                If .ShowDialog() = DialogResult.OK Then
                    ' DoEvents lets the form repaint after the dialog closes and before the print
                    ' job starts.
                    Application.DoEvents()
                    rep.PrintOptions.PrinterName = pd.PrinterSettings.PrinterName
                    Try
                        ' Copies the user's choices back into the report. If any of these three
                        ' assignments throws, the error is ignored and printing still goes ahead
                        ' with the printer name set just above.
                        rep.PrintOptions.CopyFrom(pd.PrinterSettings, pd.PrinterSettings.DefaultPageSettings)

                        rep.ReportClientDocument.PrintOutputController.GetPrintOptions().PrinterName = pd.PrinterSettings.PrinterName

                        rep.PrintOptions.CustomPaperSource = pd.PrinterSettings.DefaultPageSettings.PaperSource
                    Catch ex As Exception
                        '@非表示エラー
                    End Try
                    ' Copies, collation and the page range all come from what the user chose in
                    ' the dialog.
                    rep.PrintToPrinter(CType(.PrinterSettings.Copies, Integer), _
                       .PrinterSettings.Collate, .PrinterSettings.FromPage, .PrinterSettings.ToPage)

                End If
            Finally
                ' The dialog is disposed whether the user printed or cancelled.
                .Dispose()
            End Try
        End With
        Finally
        ' Close and Dispose each have their own Try, so a failure in Close does not skip Dispose.
        ' This cleanup also runs when Fill throws.
        Try
            rep.Close()
        Catch ex As Exception
            '@非表示エラー
        End Try
        Try
            rep.Dispose()
        Catch ex As Exception
            '@非表示エラー
        End Try
        End Try
    End Sub
    ''' <summary>
    ''' Double buffering with user paint reduces flicker on this large form. Whether resizing is
    ''' allowed depends on gs_zoom at load time; ue_new rewrites gs_zoom from the ini file.
    ''' </summary>
    Private Sub frm_uketuke_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        If ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If

        '最大化2010/04/14
        Me.WindowState = FormWindowState.Maximized

        'enterタブキーの設定
        Me.Uc_header1.ShortcutKeyManager.Unregister(System.Windows.Forms.Keys.Return)
        ' The header maps Return to both next-cell actions, while the detail grid below maps it
        ' only to MoveToNextCell.
        Me.Uc_header1.ShortcutKeyManager.Register(SelectionActions.MoveToNextCell, System.Windows.Forms.Keys.Return)
        Me.Uc_header1.ShortcutKeyManager.Register(SelectionActions.MoveToNextCellThenControl, System.Windows.Forms.Keys.Return)
        Me.Uc_detail1.ShortcutKeyManager.Unregister(System.Windows.Forms.Keys.Return)
        Me.Uc_detail1.ShortcutKeyManager.Register(SelectionActions.MoveToNextCell, System.Windows.Forms.Keys.Return)


        ' cb_list is shown only when peltavio.dll exists in the startup folder.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\peltavio.dll") = True Then
            Me.cb_list.Visible = True
        Else
            Me.cb_list.Visible = False
        End If

        '配送伝票ボタンの見た目を納品日に
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\galvodor.dll") = True Or My.Computer.FileSystem.FileExists(Application.StartupPath & "\bellerex.dll") = True Then
            ' When either galvodor.dll or bellerex.dll exists, the picking button is shown and
            ' Label2 is relabelled. When neither exists, Label2 keeps its designer text.
            Me.cb_picking.Visible = True
            Me.Label2.Text = "納品日"
        Else
            Me.cb_picking.Visible = False
        End If
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dordatra.exe") = True Then
            ' Button1 is shown only when dordatra.exe exists in the startup folder.
            Me.Button1.Visible = True
        Else
            Me.Button1.Visible = False
        End If
    End Sub


#Region "新規入力(コントロールなどの初期処理)"
    ''' <summary>
    ''' Puts the form into new-entry state. It clears the number, sets il_no to 0 and idt_dt to
    ''' Nothing, sets the date to today and re-enables the date controls that ue_save disables after
    ''' a save.
    ''' </summary>
    Public Sub ue_new()
        Me.txt_no.Text = ""
        il_no = 0
        idt_dt = Nothing
        Me.txt_uke_dt.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        Me.txt_uke_dt.Enabled = True
        Me.cb_ukedt.Enabled = True

        'ヘッダー・明細両方描画停止
        Me.Uc_header1.SuspendLayout()
        Me.Uc_detail1.SuspendLayout()

        Dim ls_tyumonsyo As String
        ls_tyumonsyo = ""
        ' An empty or missing setting is treated as "0", and only "1" turns gs_zoom on.
        Call cmn.cmnModule.GetIniFile("tyumonsyo", "resize", ls_tyumonsyo)

        If ls_tyumonsyo = "" Or ls_tyumonsyo = Nothing Then
            ls_tyumonsyo = "0"
        End If

        If ls_tyumonsyo = "1" Then
            ClsGloval.gs_zoom = True
        Else
            ClsGloval.gs_zoom = False
        End If

        Me.txt_uke_dt.Select()
        Me.txt_uke_dt.Focus()

        '明細フォーマット変更
        Dim ld_plugin As buy_detail
        ' Hides the reservation and mail cells in the detail template. The template is assigned
        ' back so the grid picks up the change.
        ld_plugin = CType(Uc_detail1.Template, buy_detail)
        ld_plugin.cb_yoyaku.Visible = False
        ld_plugin.cb_mail.Visible = False
        Uc_detail1.Template = ld_plugin

        ' Clears every detail row before the empty detail and header are loaded below.
        Me.Uc_detail1.RowCount = 0
        Dim lo_con As OleDb.OleDbConnection
        lo_con = New OleDb.OleDbConnection
        ' Each early exit resumes layout on both grids. Without that, they would stay suspended
        ' after the method returns.
        If MSSSqlConnect(lo_con, True) = False Then
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
            Exit Sub
        End If
        Try
            lo_con.Open()
        Catch ex As Exception
            If lo_con.State = ConnectionState.Open Then
                lo_con.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
            Exit Sub
        End Try

        Dim lo_tx As OleDb.OleDbTransaction
        ' The transaction only frames the two load calls. If either one throws, the transaction is
        ' rolled back, the message is shown, and the method exits before the modified flags are
        ' reset.
        lo_tx = lo_con.BeginTransaction

        Try
            Call ue_detail_load(Nothing, Nothing)
            Call ue_header_new(Nothing, Nothing)
            lo_tx.Commit()
        Catch ex As Exception
            lo_tx.Rollback()
            MessageBox.Show(ex.Message())
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
            Exit Sub
        Finally
            If lo_con.State = ConnectionState.Open Then
                lo_con.Close()
            End If
        End Try

        lo_con.Dispose()

        '請求対象の色が表示変わっちゃってるかもなので再度設定
        Call uc_header1_seikyucheck(buy_.seikyu_taisyo_flg, buy_.seikyu_print_flg, buy_.nyukin_kakutei_flg)


        '保存後チェック初期化
        Me.Uc_header1.Modified = False
        ' Resetting both flags makes the blank form count as unchanged, so ue_preupdate and
        ' ue_header_insertcustomer skip their change-dependent work until the user edits.
        Me.Uc_detail1.Modified = False

        '再度描画許可
        Me.Uc_header1.ResumeLayout()
        Me.Uc_detail1.ResumeLayout()
    End Sub
#End Region

#Region "保存(メインメソッド)"
    ''' <summary>
    ''' Returns True only after validation passes and the header, detail and optional quantity
    ''' updates have committed together. On success it reloads the saved record, shows it with its
    ''' six-digit number and locks the date fields.
    ''' </summary>
    Private Function ue_save() As Boolean

        '保存前にチェック
        'ヘッダー・明細両方描画停止
        Me.Uc_header1.SuspendLayout()
        Me.Uc_detail1.SuspendLayout()

        If ue_preupdate() = False Then
            '再度描画許可
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()

            Return False
        End If


        Dim ls_updsql() As cls.str_buydetail = {New cls.str_buydetail}

        ' idt_dt was parsed from the date box by ue_preupdate just above, so this assignment
        ' depends on that call coming first.
        buy_.den_toroku_dt = Me.idt_dt.ToString("yyyy/MM/dd")
        buy_.entry_kbn = "1"

        ' An empty number marks a new entry. A number that is not numeric aborts the save before
        ' any connection is opened.
        If txt_no.Text = "" Then
            buy_.Denno = Nothing
        Else
            Try
                buy_.Denno = Convert.ToInt64(Me.txt_no.Text)
            Catch ex As Exception
                MessageBox.Show("受付番号が不正です。")
                '再度描画許可
                Me.Uc_header1.ResumeLayout()
                Me.Uc_detail1.ResumeLayout()
                Return False
            End Try
        End If

        buy_.company_cd = ClsGloval.gs_company


        Dim lo_con As OleDb.OleDbConnection
        lo_con = New OleDb.OleDbConnection
        If MSSSqlConnect(lo_con, True) = False Then
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
            Return False
        End If
        Try
            lo_con.Open()
        Catch ex As Exception
            If lo_con.State = ConnectionState.Open Then
                lo_con.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
            Return False
        End Try

        Dim lo_tx As OleDb.OleDbTransaction
        lo_tx = lo_con.BeginTransaction
        Try
            ' The header is written before the details. A False from either step rolls back the
            ' whole transaction, so neither part is kept on its own.
            If ue_header_update(lo_con, lo_tx) = False Then
                lo_tx.Rollback()

                If lo_con.State = ConnectionState.Open Then
                    lo_con.Close()
                End If
                Me.Uc_header1.ResumeLayout()
                Me.Uc_detail1.ResumeLayout()

                Return False
            End If


            If Me.ue_detail_update(lo_con, lo_tx) = False Then
                lo_tx.Rollback()

                If lo_con.State = ConnectionState.Open Then
                    lo_con.Close()
                End If
                Me.Uc_header1.ResumeLayout()
                Me.Uc_detail1.ResumeLayout()

                Return False
            End If


            '在庫-数量1管理 2013/10/07
            Try
                ' Any exception inside this block is passed on to the outer handler, which rolls
                ' back the whole order.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                    ' This quantity step runs only when brabevik.dll exists in the application
                    ' directory. A False result rolls back everything, just as a header or detail
                    ' failure does.
                    If updatesu1flg(buy_, lo_con, lo_tx) = False Then
                        lo_tx.Rollback()
                        If lo_con.State = ConnectionState.Open Then
                            lo_con.Close()
                        End If
                        Me.Uc_header1.ResumeLayout()
                        Me.Uc_detail1.ResumeLayout()

                        Return False
                    End If
                End If
            Catch ex As Exception
                Me.Uc_header1.ResumeLayout()
                Me.Uc_detail1.ResumeLayout()
                Throw
            End Try

            ' The commit happens only after every step above has succeeded.
            lo_tx.Commit()
        Catch ex As Exception
            ' Any exception from the steps above is rolled back, shown and returned as False. The
            ' Finally block closes the connection and resumes layout on every path, including the
            ' early False returns.
            lo_tx.Rollback()
            MessageBox.Show(ex.Message())
            Return False
        Finally
            If lo_con.State = ConnectionState.Open Then
                lo_con.Close()
            End If
            Me.Uc_header1.ResumeLayout()
            Me.Uc_detail1.ResumeLayout()
        End Try

        lo_con.Dispose()

        '再度描画許可
        Me.Uc_header1.ResumeLayout()
        Me.Uc_detail1.ResumeLayout()


        '再検索
        il_no = Convert.ToInt64(buy_.Denno)
        ' The number is read back from buy_.Denno, so for a new entry the header update must leave
        ' the assigned number there. For example, 42 is shown as "000042".
        Me.txt_no.Text = il_no.ToString("000000")
        ' Reloads the saved record by number, date text and company, so the screen shows what the
        ' database now holds.
        ue_query(il_no, Me.txt_uke_dt.Text, ClsGloval.gs_company, 0)
        ' The date controls stay locked until ue_new re-enables them.
        Me.txt_uke_dt.Enabled = False
        Me.cb_ukedt.Enabled = False

        '保存後チェックリセット
        Me.Uc_header1.Modified = False
        Me.Uc_detail1.Modified = False

        Call cmn.cmnModule.sWaitTime(1000, "保存しました")

        Try
            ' After saving, the cursor goes to customer_id when the entry mode is "bar", and to
            ' tel4 otherwise. A failure to place the cursor is ignored.
            If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
                Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_id")
            Else
                Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "tel4")
            End If
        Catch ex As Exception

        End Try

        Return True
    End Function
#End Region

    ''' <summary>
    ''' Runs checks in a fixed order: the trial limit, date present, date parsable into idt_dt, then
    ''' the header and the detail checks. The first failure returns False. The invoice messages at
    ''' the end only warn; they never block the save.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim ll_cnt As Long
        Dim lo_cmn As ExTextBoxs.Cls_Cmn

        '体験版?
        If ClsGloval.gs_taiken = True Then
            Dim ls_sql As String
            Dim ds As New DataSet

            ' The trial limit counts every row in buy. A count of 40 still allows the save, while
            ' 41 refuses it. A missing or unconvertible count is treated as 0.
            ls_sql = "Select count(*) As kensu from buy"
            If MySqlSelect(ls_sql, ds, True) = False Then Return False
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    Try
                        ll_cnt = Convert.ToInt64(dr.Item("kensu"))
                    Catch ex As Exception
                        ll_cnt = 0
                    End Try
                Next
            End If
            If ll_cnt > 40 Then
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If

        If Me.txt_uke_dt.Text = "" Then
            MessageBox.Show("受付日が指定されていません。")
            Me.txt_uke_dt.Select()
            Return False
        End If

        lo_cmn = New ExTextBoxs.Cls_Cmn
        Try
            ' idt_dt is set here, and ue_save then uses it as the registration date.
            idt_dt = Convert.ToDateTime(lo_cmn.RestoreFormatText(Me.txt_uke_dt.Text, "yyyy/MM/dd", CType(160, ExTextBoxs.Cls_Cmn.EnumAvailableType), 10))
        Catch ex As Exception
            MessageBox.Show("受付日の指定が間違っています。")
            Me.txt_uke_dt.Select()
            Return False
        End Try

        If ue_header_preupdate() = False Then
            Me.Uc_header1.Select()
            Return False
        End If

        If ue_detail_preupdate() = False Then
            Me.Uc_detail1.Focus()
            Me.Uc_detail1.Select()
            Return False
        End If

        ' Warns only when a grid has changed, after ue_header_getdata has refreshed buy_. A
        ' billing target with print flag Nothing or "0" returns silently. Print flags "1" and "2"
        ' show different reprint instructions. Any other combination also returns True with no
        ' message.
        If Me.Uc_detail1.Modified OrElse Me.Uc_header1.Modified Then
            ue_header_getdata()
            Dim ls_taisyo As String = buy_.seikyu_taisyo_flg
            Dim ls_print As String = buy_.seikyu_print_flg
            If buy_.seikyu_taisyo_flg = "1" Then
                If ls_print Is Nothing OrElse ls_print = "0" Then
                    Return True
                End If
            End If
            If ls_taisyo = "1" Then
                If ls_print = "1" Then
                    MessageBox.Show("請求書がすでに印刷されています。変更を行うと請求書の内容も変更されます。" & vbCrLf & "再度、請求書印刷ボタンから請求書を印刷してください。")
                ElseIf ls_print = "2" Then
                    MessageBox.Show("請求書がすでに印刷されています。変更を行うと請求書の内容も変更されます。" & vbCrLf & "再度、請求書一覧から請求書を印刷してください。")
                End If
            End If
        End If

        Return True
    End Function

#Region "更新(マスタへの反映)(新規顧客が入力されていた場合は登録)"
    ''' <summary>
    ''' Does nothing unless the header changed. In new-customer mode it creates the customer within
    ''' the caller's transaction and writes the new id back to the header. When the trial limit is
    ''' hit, Exit Function returns the Boolean default, False.
    ''' </summary>
    Private Function ue_header_insertcustomer(ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean

        '変更なし(確かに)
        If Me.Uc_header1.Modified = False Then
            Return True
        End If

        If ib_Newcust_mode Then

            '体験版?
            If ClsGloval.gs_taiken = True Then
                Dim ls_sql As String
                Dim ds As DataSet
                Dim ll_cnt As Long

                ds = New DataSet
                ls_sql = "Select count(*) As kensu from customer"
                If MySqlSelectTransaction(ls_sql, ds, con, tx, True) = False Then Return False
                If ds.Tables(0).Rows.Count > 0 Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        Try
                            ll_cnt = Convert.ToInt64(dr.Item("kensu"))
                        Catch ex As Exception
                            ll_cnt = 0
                        End Try
                    Next
                End If
                ' The customer table is limited like buy: more than 40 rows refuses the insert.
                If ll_cnt > 40 Then
                    MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                    Exit Function
                End If
            End If

            Dim mo_customer As New cls.Cls_customer
            Dim ll_cusid As Long

            ue_header_getdata()
            mo_customer.Cname = BlankCheckValue(buy_.Customer_name, TypeS.Str).ToString
            mo_customer.Cname2 = BlankCheckValue(buy_.Customer_name2, TypeS.Str).ToString
            mo_customer.Cadd1 = BlankCheckValue(buy_.Customer_add1, TypeS.Str).ToString
            mo_customer.Cadd2 = BlankCheckValue(buy_.Customer_add2, TypeS.Str).ToString
            mo_customer.Cadd3 = BlankCheckValue(buy_.Customer_add3, TypeS.Str).ToString
            mo_customer.Ctel = BlankCheckValue(buy_.Customer_tel, TypeS.Str).ToString

            Try
                ' Removes the ASCII hyphen and both long-mark variants from the postcode, so
                ' "123-4567" becomes "1234567". If this throws, the postcode is left empty.
                mo_customer.Czip = BlankCheckValue(buy_.Customer_zip, TypeS.Str).ToString.Replace("-", "").Replace("ー", "").Replace("ｰ", "")
            Catch ex As Exception
                mo_customer.Czip = ""
            End Try
            mo_customer.Cfax = BlankCheckValue(buy_.Customer_fax, TypeS.Str).ToString
            mo_customer.Ckeitai = BlankCheckValue(buy_.Customer_keitai, TypeS.Str).ToString
            mo_customer.Ckeisyo = BlankCheckValue(buy_.keisyo, TypeS.Str).ToString
            mo_customer.Ckana = BlankCheckValue(buy_.Customer_kana, TypeS.Str).ToString
            mo_customer.Cemail = BlankCheckValue(buy_.Customer_email, TypeS.Str).ToString
            mo_customer.Ctel2 = BlankCheckValue(buy_.Customer_tel2, TypeS.Str).ToString

            ' Every customer created from this screen gets these fixed flag defaults and an empty
            ' memo.
            mo_customer.Cmemo = ""
            mo_customer.Crecflg = "0"
            mo_customer.Cseikyuflg = "0"
            mo_customer.Csendflg = "1"
            mo_customer.CBun = Nothing

            ' The new customer number is drawn inside the same transaction, so a later rollback
            ' also undoes the insert.
            If cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", ll_cusid,
                           ClsGloval.gs_company, "2", con, tx) = False Then Return False

            If mo_customer.InsertCustomer(ll_cusid, ClsGloval.gs_company,
                                 ClsGloval.gs_inidenpyo, con, tx) = False Then Return False

            mo_customer.Dispose()

            ' The new id becomes both the customer and the billing code. The header cell is padded
            ' to six digits, so 123 shows as "000123", while seikyu_cd gets the raw number.
            buy_.Customer_id = ll_cusid.ToString
            buy_.seikyu_cd = ll_cusid.ToString
            Me.Uc_header1.SetValue(0, "customer_id", ll_cusid.ToString.PadLeft(6, "0"c))
            Me.Uc_header1.SetValue(0, "seikyu_cd", ll_cusid)

            ib_Newcust_mode = False
            '請求先表示モード
            ue_header_enableset(True)

            ue_custmodify()

        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dmf.dll") = True Then

            '入金先のお客様を修正
            Dim ls_updsql As String
            ' OleDb binds "?" placeholders by position, so the parameters must be added in the
            ' SQL's order; their names are not used. An error in this update does not stop the
            ' method from returning True.
            Dim ls_nyukin As String = Convert.ToString(Me.Uc_header1.GetValue(0, "siharai_name"))
            Dim ls_cusid As String = BlankCheckValue(buy_.seikyu_cd, TypeS.Num).ToString
            ls_updsql = ""
            ls_updsql = "update customer Set customer_nyukin = ?"
            ls_updsql = ls_updsql & " where customer.customer_id = ? and"
            ls_updsql = ls_updsql & " customer.company_cd = ? "
            Try
                Using lo_cmd As New OleDb.OleDbCommand(ls_updsql, con, tx)
                    lo_cmd.Parameters.AddWithValue("@customer_nyukin", ls_nyukin)
                    lo_cmd.Parameters.AddWithValue("@customer_id", ls_cusid)
                    lo_cmd.Parameters.AddWithValue("@company_cd", Convert.ToString(ClsGloval.gs_company))
                    lo_cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
        End If

        Return True
    End Function

#End Region

#Region "入力チェック"


    ''' <summary>
    ''' Checks only a modified header. New-customer mode requires customer_name, and otherwise a
    ''' non-blank customer_id is required. The billing target fails only when seikyu_cd is Nothing
    ''' and seikyu_name is also blank.
    ''' </summary>
    Public Function ue_header_preupdate() As Boolean

        '変更あり
        If Me.Uc_header1.Modified Then

            If ib_Newcust_mode Then

                If Me.Uc_header1.GetValue(0, "customer_name") Is Nothing Then
                    MessageBox.Show("お客様名が入力されていません。")
                    Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_name")
                    Return False
                End If
                ' A value of Nothing is already handled by the check above, so this one catches an
                ' empty string.
                If Me.Uc_header1.GetValue(0, "customer_name") = "" Then
                    MessageBox.Show("お客様名が入力されていません。")
                    Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_name")
                    Return False
                End If

            Else
                If Me.Uc_header1.GetValue(0, "customer_id") Is Nothing Then
                    MessageBox.Show("お客様が指定されていません。")
                    Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_id")
                    Return False
                End If
                If BlankCheckValue(Me.Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString = "" Then
                    MessageBox.Show("お客様が指定されていません。")
                    Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_id")
                    Return False
                End If
            End If

            '請求先名
            If Me.Uc_header1.GetValue(0, "seikyu_cd") Is Nothing And BlankCheckValue(Me.Uc_header1.GetValue(0, "seikyu_name"), TypeS.Str) = "" Then
                MessageBox.Show("請求先が指定されていません。")

                Me.Uc_header1.CurrentCellPosition = New CellPosition(0, "seikyu_cd")
                Return False
            End If

        End If

        Return True

    End Function
#End Region


End Class
