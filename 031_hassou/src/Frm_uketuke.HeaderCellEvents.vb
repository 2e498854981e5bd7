' Handles the order-entry header's editing, validation and button events, and fills the honorific
' list. An edited combo value is matched to a row of the combo's data table, and that row index
' picks the values copied from TelDataIrai or from the editing control's items. Flag edits update
' buy_, ask for confirmation where needed, and switch cell selectability. After validation, the
' value is compared with heder_beforeval and the matching lookup or ue_custmodify is run.
' ib_querymode and ib_Newcust_mode are form state shared by these handlers and the routines they
' call.
Option Strict Off
Imports cmn.cmnModule
Imports cmn.cmnModule.TypeS
Imports cmn.cmnModule.TypeF
Imports cmn.cmnModule.TypeL
Imports cmn.cmnModule.TypeM
Imports System.Data.OleDb
Imports GrapeCity.Win.MultiRow
Imports cls
Imports Mod_variable
Imports System.Web
Imports GrapeCity.Win.Editors
Imports cmn
Imports GrapeCity.Win.MultiRow.InputMan

Imports GrapeCity.Win.Components
Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Runs when the edited value of the current header cell changes and dispatches on the cell's
    ''' name, so cells not listed here are ignored. EditedFormattedValue is the value still being
    ''' edited, not the committed cell value.
    ''' </summary>
    Private Sub Uc_header1_CellEditedFormattedValueChanged(sender As Object, e As GrapeCity.Win.MultiRow.CellEditedFormattedValueChangedEventArgs) Handles Uc_header1.CellEditedFormattedValueChanged
        Select Case Uc_header1.CurrentCell.Name
            Case "customer_name"

                With Uc_header1
                    If TypeOf .CurrentCell Is GcComboBoxCell Then
                        Dim cbo As GcComboBoxCell = TryCast(.CurrentCell, GcComboBoxCell)
                        Dim newValue As Object = Uc_header1.CurrentCell.EditedFormattedValue
                        Dim SelectedIndex As Integer = -1
                        If newValue IsNot Nothing And cbo.DataSource IsNot Nothing Then
                            Dim index As Integer = 0
                            ' The first row whose name equals the edited text wins, so duplicate
                            ' names go to the earliest row. For example, with rows "A", "B", "B"
                            ' and text "B", the index is 1.
                            For Each drv As DataRow In CType(cbo.DataSource, DataTable).Rows
                                If drv("name") = newValue Then
                                    SelectedIndex = index
                                    Exit For
                                End If
                                index += 1
                            Next
                        End If
                        If SelectedIndex < 0 Then Exit Sub
                        ' The first TelDataIrai index selects the field (1 to 5 here, 0 for the
                        ' phone) and the second selects the matched row, so TelDataIrai's rows
                        ' must be in the same order as the combo's table rows.
                        Uc_header1.SetValue(0, "customer_name2", TelDataIrai(1, SelectedIndex))
                        Uc_header1.SetValue(0, "customer_zip", TelDataIrai(2, SelectedIndex))
                        Uc_header1.SetValue(0, "customer_add1", TelDataIrai(3, SelectedIndex))
                        Uc_header1.SetValue(0, "customer_add2", TelDataIrai(4, SelectedIndex))
                        Uc_header1.SetValue(0, "customer_add3", TelDataIrai(5, SelectedIndex))

                        Try
                            ' The phone is overwritten only when the current value has no hyphen,
                            ' so a value such as "03-1234-5678" is kept. Any exception from
                            ' reading or converting it is swallowed, so the later clears still
                            ' run.
                            If BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString.IndexOf("-") < 0 Then
                                Uc_header1.SetValue(0, "customer_tel", TelDataIrai(0, SelectedIndex))
                            End If
                        Catch ex As Exception

                        End Try
                        ' Fax and mobile are blanked on every successful match rather than copied.
                        Uc_header1.SetValue(0, "customer_fax", "")
                        Uc_header1.SetValue(0, "customer_keitai", "")
                    End If
                End With
            Case "seikyu_taisyo_flg"
                ' The edited flag is assigned after ue_header_getdata, so it takes precedence over
                ' whatever that call put in buy_.seikyu_taisyo_flg.
                ue_header_getdata()
                buy_.seikyu_taisyo_flg = Uc_header1.CurrentCell.EditedFormattedValue
                ' Confirmation is asked only when the flag goes from "0" (held in heder_beforeval)
                ' to "1". The default button is No, and the message warns that the current billing
                ' number will be discarded.
                If heder_beforeval = "0" And buy_.seikyu_taisyo_flg = "1" Then
                    Dim result As DialogResult = MessageBox.Show("請求書印刷を変更すると、現在の請求№は破棄されます。" & vbCrLf & "よろしいですか？", "確認",
                             MessageBoxButtons.YesNo,
                             MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    ' On No, the cell is put back to "0" and committed, and the billing deletion
                    ' below is not reached.
                    If result = DialogResult.No Then
                        Uc_header1.SetValue(0, "seikyu_taisyo_flg", "0")
                        EditingActions.CommitRow.Execute(Uc_header1)
                        Exit Sub
                    End If
                End If
                ' The row is committed before ue_delete_seikyu runs, so the grid already holds the
                ' new flag.
                EditingActions.CommitRow.Execute(Uc_header1)
                ' If the deletion reports failure, the flag cell is reset to "0". The commit
                ' before and after the reset makes the reset value the stored one. Enabling and
                ' the billing check are then skipped.
                If Not ue_delete_seikyu() Then
                    EditingActions.CommitRow.Execute(Uc_header1)
                    Uc_header1.SetValue(0, "seikyu_taisyo_flg", "0")
                    EditingActions.CommitRow.Execute(Uc_header1)
                    Exit Sub
                End If
                ue_seikyu_enableset()
                uc_header1_seikyucheck(buy_.seikyu_taisyo_flg, buy_.seikyu_print_flg, buy_.nyukin_kakutei_flg)

            ' Same index search as for customer_name, but matching on the table's customer_id
            ' column.
            Case "seikyu_cd"

                With Uc_header1
                    If TypeOf .CurrentCell Is GcComboBoxCell Then
                        Dim cbo As GcComboBoxCell = TryCast(.CurrentCell, GcComboBoxCell)
                        Dim newValue As Object = Uc_header1.CurrentCell.EditedFormattedValue
                        Dim SelectedIndex As Integer = -1
                        If newValue IsNot Nothing And cbo.DataSource IsNot Nothing Then
                            Dim index As Integer = 0
                            For Each drv As DataRow In CType(cbo.DataSource, DataTable).Rows
                                If drv("customer_id") = newValue Then
                                    SelectedIndex = index
                                    Exit For
                                End If
                                index += 1
                            Next
                        End If
                        If SelectedIndex < 0 Then Exit Sub
                        Dim il_row As Integer
                        Dim combo_mr As GcComboBoxEditingControl
                        ' The billing name is read from the editing control's item at the same
                        ' index (sub item 1), so its item list must follow the data table's row
                        ' order. The method exits when headerControl is Nothing.
                        combo_mr = TryCast(headerControl, GcComboBoxEditingControl)
                        If IsNothing(headerControl) Then Exit Sub
                        il_row = SelectedIndex
                        Uc_header1.SetValue(0, "seikyu_name", combo_mr.Items(il_row).SubItems(1).Value)
                    End If
                End With

            Case "nyukin_kakutei_flg"
                ue_header_getdata()
                ' The display texts map to "0" and "1". Any other text leaves
                ' buy_.nyukin_kakutei_flg as it was, and the Select below then works on that old
                ' value.
                Select Case Uc_header1.CurrentCell.EditedFormattedValue
                    Case "未入金"
                        buy_.nyukin_kakutei_flg = "0"
                    Case "入金済"
                        buy_.nyukin_kakutei_flg = "1"
                End Select
                Select Case buy_.nyukin_kakutei_flg
                    Case "0"
                        ' When il_no is 0, the billing flag stays editable. Otherwise it is greyed
                        ' out (224,224,224) unless it is set and not yet printed, or unset and
                        ' unpaid. In the "1" branch below the payment flag is "1", so that second
                        ' exception cannot apply there.
                        If il_no = 0 Then
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                        Else
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = False
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
                            If buy_.seikyu_taisyo_flg = "1" And buy_.seikyu_print_flg = "0" Then
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                            End If
                            If buy_.seikyu_taisyo_flg = "0" And buy_.nyukin_kakutei_flg = "0" Then
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                            End If
                        End If
                        ' Going back to unpaid clears the payment date and name in both buy_ and
                        ' the grid, then re-runs the billing check with the new flags.
                        buy_.snyukindt = Nothing
                        Uc_header1.SetValue(0, "snyukindt", Nothing)

                        Uc_header1.SetValue(0, "nyukin_name", Nothing)
                        uc_header1_seikyucheck(buy_.seikyu_taisyo_flg, buy_.seikyu_print_flg, buy_.nyukin_kakutei_flg)

                    Case "1"
                        If il_no = 0 Then
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                        Else
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = False
                            Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.FromArgb(224, 224, 224)
                            If buy_.seikyu_taisyo_flg = "1" And buy_.seikyu_print_flg = "0" Then
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                            End If
                            If buy_.seikyu_taisyo_flg = "0" And buy_.nyukin_kakutei_flg = "0" Then
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Selectable = True
                                Uc_header1.Item(0, "seikyu_taisyo_flg").Style.BackColor = Color.White
                            End If
                        End If
                        ' Marking as paid stamps today's date as year/month/day text and takes the
                        ' payment code and displayed name from ClsGloval.gs_nyukin. Unlike the "0"
                        ' branch, it does not re-run uc_header1_seikyucheck.
                        buy_.snyukindt = Today.ToString("yyyy/MM/dd")
                        Uc_header1.SetValue(0, "snyukindt", Today.ToString("yyyy/MM/dd"))
                        buy_.nyukin_cd = Mod_variable.ClsGloval.gs_nyukin
                        Uc_header1.SetValue(0, "nyukin_name", Mod_variable.ClsGloval.gs_nyukin)

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Empty, so no header value is rejected here. All checks happen after validation.
    ''' </summary>
    Private Sub Uc_header1_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles Uc_header1.CellValidating
    End Sub


    ''' <summary>
    ''' Skipped while ib_querymode is True, so values written by a running lookup do not start
    ''' further lookups. The cell is read by row and cell index from the event.
    ''' </summary>
    Private Sub uc_header1_cellvalidated(sender As Object, e As CellEventArgs) Handles Uc_header1.CellValidated
        Dim bln_chg As Boolean
        If ib_querymode Then Exit Sub
        Dim str_val As Object
        str_val = Uc_header1.GetValue(e.RowIndex, e.CellIndex)
        bln_chg = False
        ' Xor flags a change when exactly one side is Nothing. When both are set, they are
        ' compared as strings, so 123 and "123" count as equal, and two Nothing values count as
        ' unchanged.
        If heder_beforeval Is Nothing Xor str_val Is Nothing Then
            bln_chg = True
        ElseIf heder_beforeval IsNot Nothing And str_val IsNot Nothing Then
            If heder_beforeval.ToString <> str_val.ToString Then bln_chg = True
        End If

        If bln_chg Then
            Select Case e.CellName
                Case "customer_id"

                    ' Each case repeats an equality check against heder_beforeval with Option
                    ' Strict Off comparison before doing any work.
                    If heder_beforeval = Uc_header1.GetValue(0, e.CellName) Then
                        Exit Select
                    End If
                    Dim cls_cust As New cls.Cls_customer
                    ' An empty id is treated as a new customer. The billing name is copied from
                    ' customer_name before that cell is blanked, and the honorific is reset to
                    ' "001", the first entry built by ue_Irai_keisyo.
                    If Uc_header1.GetValue(0, "customer_id") Is Nothing Then
                        '新規扱い
                        Uc_header1.SetValue(0, "seikyu_cd", Nothing)
                        Uc_header1.SetValue(0, "seikyu_name", Uc_header1.GetValue(0, "customer_name"))
                        Uc_header1.SetValue(0, "customer_id", Nothing)
                        Uc_header1.SetValue(0, "customer_name", "")
                        Uc_header1.SetValue(0, "keisyo", "001")
                        Uc_header1.SetValue(0, "customer_name2", "")
                        Uc_header1.SetValue(0, "customer_zip", "")
                        Uc_header1.SetValue(0, "customer_add1", "")
                        Uc_header1.SetValue(0, "customer_add2", "")
                        Uc_header1.SetValue(0, "customer_add3", "")
                        Uc_header1.SetValue(0, "customer_fax", "")
                        Uc_header1.SetValue(0, "customer_keitai", "")
                        Uc_header1.SetValue(0, "customer_tel", "")
                        buy_.Customer_email = ""
                        buy_.Customer_kana = ""
                        buy_.Customer_tel2 = ""
                    Else
                        ' An existing id must pass ue_irai_querycust and then SearchKeyCustomer
                        ' for the company in gs_company. If either returns False, ue_custmodify is
                        ' skipped.
                        If ue_irai_querycust(CType(Uc_header1.GetValue(0, "customer_id"), Long)) = False Then
                            Exit Select
                        End If
                        If cls_cust.SearchKeyCustomer(CType(Uc_header1.GetValue(0, "customer_id"), Long), Mod_variable.ClsGloval.gs_company, CType(Nothing, OleDbConnection), CType(Nothing, OleDbTransaction)) = False Then
                            Exit Select
                        End If

                    End If
                    ' Reached after the new-customer reset or after both lookups succeed.
                    ue_custmodify()
                Case "customer_name"
                    If heder_beforeval = Uc_header1.GetValue(0, e.CellName) Then
                        Exit Select
                    End If
                    ' In new-customer mode, the billing name follows each customer name change.
                    If ib_Newcust_mode Then
                        Uc_header1.SetValue(0, "seikyu_name", Uc_header1.GetValue(0, "customer_name"))
                    End If
                    ue_custmodify()
                Case "customer_name2", "keisyo", "customer_add1", "customer_add2", "customer_add3", "customer_keitai", "customer_fax"
                    If heder_beforeval = Uc_header1.GetValue(0, e.CellName) Then
                        Exit Select
                    End If
                    ue_custmodify()
                ' A changed zip runs SearchIraiZip instead of ue_custmodify.
                Case "customer_zip"
                    If heder_beforeval = Uc_header1.GetValue(0, "customer_zip") Then
                        Exit Select
                    End If
                    SearchIraiZip()
                Case "seikyu_cd"
                    ' Billing code changes have no extra equality check beyond bln_chg and go
                    ' straight to the billing lookup, with no connection or transaction.
                    ue_seikyu_querycust(Uc_header1.GetValue(0, "seikyu_cd"), CType(Nothing, OleDbConnection), CType(Nothing, OleDbTransaction))
                Case "customer_tel"
                    If heder_beforeval = Uc_header1.GetValue(0, "customer_tel") Then
                        Exit Select
                    End If
                    ' Raising ib_querymode around SearchIraiTel makes the cell writes it causes
                    ' return early from this handler. ue_custmodify runs after the flag is
                    ' cleared.
                    ib_querymode = True
                    SearchIraiTel()
                    ib_querymode = False

                    ue_custmodify()
                Case "tel4"
                    If heder_beforeval = Uc_header1.GetValue(0, e.CellName) Then
                        Exit Select
                    End If
                    ' A four-digit phone search runs on any change, and the cell is then blanked
                    ' so the next entry starts empty.
                    If heder_beforeval <> Uc_header1.GetValue(0, "tel4") Then
                        Serch4IraiTel()
                    End If
                    Uc_header1.SetValue(0, "tel4", "")
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Handles clicks on header buttons, dispatching on the button cell's name.
    ''' </summary>
    Private Sub Uc_header1_CellContentButtonClick(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles Uc_header1.CellContentButtonClick

        Select Case e.CellName
            Case "cb_cust"
                ' The customer dialog opens in modify mode with the current id, or in new mode
                ' without one. AddIraicustomer is attached only while the modal dialog is open, so
                ' repeated clicks do not stack handlers. The form is disposed afterwards.
                Dim f As New kihon.Frm_cust
                f.SetValue(Mod_variable.ClsGloval)

                If Uc_header1.GetValue(0, "customer_id") Is Nothing Then
                    f.RowStatus = kihon.EnumRowStatus.NewRow
                Else
                    f.RowStatus = kihon.EnumRowStatus.ModifyRow
                    f.il_custid = Convert.ToInt64(Uc_header1.GetValue(0, "customer_id"))
                End If
                f.ParentFrm = kihon.EnumParentFrm.Uketuke
                f.CustKbn = kihon.EnumCustomerKbn.Irai
                AddHandler f.Add_After_Customer, AddressOf AddIraicustomer
                f.ShowDialog()
                RemoveHandler f.Add_After_Customer, AddressOf AddIraicustomer
                f.Dispose()
            Case "cb_new"
                ' Clears the header, enters new-customer mode, enables the fields, removes tips
                ' and puts the cursor on the phone cell.
                ue_header_new((Nothing), CType(Nothing, OleDb.OleDbTransaction))

                ib_Newcust_mode = True
                Uc_header1.SetValue(0, "customer_id", Nothing)
                ue_header_enableset(True)
                header_resetballoontip()
                Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_tel")
            Case "cb_tel"

                ' Requires a customer id. The phone menu opens under the customer_tel cell of row
                ' 0, whose index is taken from the template row.
                If Uc_header1.GetValue(0, "customer_id") Is Nothing Then
                    Exit Sub
                End If
                ue_Header_queryKeitai(Convert.ToInt64(Uc_header1.GetValue(0, "customer_id")))
                Dim r As Rectangle
                Dim il_row As Integer = CType(Uc_header1.Template.Row, GrapeCity.Win.MultiRow.Section).Cells.Item("customer_tel").CellIndex
                r = Uc_header1.GetCellDisplayRectangle(0, il_row, False)
                cms_iraitel.Show(DirectCast(sender, Control), New Point(r.X, r.Bottom))
            Case "cb_name"     '過去依頼主
                ' Like cb_tel, but loads previous requesters (per the existing comment) and places
                ' cms_iraikazoku under the cb_name cell.
                If Uc_header1.GetValue(0, "customer_id") Is Nothing Then
                    Exit Sub
                End If
                ue_queryIraiKazoku(Convert.ToInt64(Uc_header1.GetValue(0, "customer_id")))
                Dim r As Rectangle
                Dim il_row As Integer = CType(Uc_header1.Template.Row, GrapeCity.Win.MultiRow.Section).Cells.Item("cb_name").CellIndex
                r = Uc_header1.GetCellDisplayRectangle(0, il_row, False)
                cms_iraikazoku.Show(DirectCast(sender, Control), New Point(r.X, r.Bottom))
            Case "cb_search"

                ' Leaves new-customer mode and disables the fields before opening the requester
                ' lookup with an empty key.
                ib_Newcust_mode = False
                ue_header_enableset(False)
                ue_LookupIraiCust("", 0)
            Case "cb_zip"
                ' The reverse zip search is available only in new-customer mode.
                If ib_Newcust_mode Then
                    SearchReverseIraiZip()
                End If
            Case "cb_seikyu"
                ue_LookupSeikyuCust("", 2)

            Case "cb_row"
                ' The tip is shown only when Cpriority is not empty. An unparseable tipcolor is
                ' ignored and keeps the previous BackColor. An empty tipcolor uses the system Info
                ' color and also turns the button white.
                If Uc_header1.GetValue(e.RowIndex, "Cpriority") <> "" Then
                    mytipinfo.Caption = Uc_header1.GetValue(e.RowIndex, "tipcaption")
                    mytipinfo.Text = Uc_header1.GetValue(e.RowIndex, "tiptext")
                    If Uc_header1.GetValue(e.RowIndex, "tipcolor") <> "" Then
                        Try
                            mytipinfo.BackColor = ColorTranslator.FromHtml(Uc_header1.GetValue(e.RowIndex, "tipcolor"))
                        Catch ex As Exception

                        End Try
                    Else
                        mytipinfo.BackColor = System.Drawing.SystemColors.Info
                        Uc_header1.Item(e.RowIndex, "cb_row").Style.BackColor = Color.White
                    End If
                    Dim r As Rectangle
                    Dim il_row As Integer = CType(Uc_header1.Template.Row, GrapeCity.Win.MultiRow.Section).Cells.Item("cb_row").CellIndex
                    r = Uc_header1.GetCellDisplayRectangle(0, il_row, False)
                    GcBalloonTip1.Show(Uc_header1, r, CType(4, GrapeCity.Win.Components.TipPosition), mytipinfo)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Builds the fixed three-row honorific list. The code column is hidden by width 0 but used as
    ''' the value, with the name as the displayed text, so a stored "001" shows the first entry.
    ''' Assigning the template back applies the changes, and any error is only shown in a message
    ''' box.
    ''' </summary>
    Private Sub ue_Irai_keisyo()
        Dim dt As New DataTable("LIST")
        dt.Columns.Add("code", GetType(String))
        dt.Columns.Add("name", GetType(String))
        dt.Rows.Add(New Object() {"001", "様"})
        dt.Rows.Add(New Object() {"002", "御中"})
        dt.Rows.Add(New Object() {"003", "先生"})
        Try
            Dim tpl As buy = CType(Uc_header1.Template, buy)
            With tpl

                .keisyo.DataSource = dt
                .keisyo.ListColumns.Clear()
                .keisyo.ListColumns.Add("code")
                .keisyo.ListColumns.Add("name")
                .keisyo.ListColumns(0).DataPropertyName = "code"
                .keisyo.ListColumns(1).DataPropertyName = "name"
                .keisyo.ListColumns(0).Width = 0
                .keisyo.ListColumns(1).AutoWidth = True
                .keisyo.ValueSubItemIndex = 0
                .keisyo.TextSubItemIndex = 1
                Uc_header1.Template = tpl

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
