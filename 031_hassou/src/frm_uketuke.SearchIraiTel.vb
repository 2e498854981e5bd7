' Fills the requester part of the order-taking header, Uc_header1, from two sources. A full phone
' number is looked up in the phone-number dictionary M_TelDB, and the trailing digits typed in
' tel4 are searched in the Customer table. On entering an address cell, or pressing F4 in one, a
' prefecture, city or town pick-list menu opens, or the zip lookup form. When a customer carries a
' priority code, the balloon tip and the cb_row cell show it. State is shared through form fields:
' TelDataIrai, is_IraiKen, mae_ken, is_IraiCity, is_IraiTown, ib_Newcust_mode and the m_KenList,
' m_CityList and m_TownList arrays.
Imports cmn
Imports cmn.defGrid
Imports cmn.defSmwComRec
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports cmn.cmnPrint
Imports cmn.cmnModulePrint
Imports cmn.modSmwComRec
Imports cmn.ZipCode
Imports cmn.modUtil
Imports cmn.GridUtil
Imports cmn.modEigyou_excel
Imports cmn.modGridcombo
Imports cmn.ConsInfoUty
Imports cmn.modGridEigyou
Imports cmn.modUtility
Imports cmn.modTrim
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.MultiRow.InputMan
Imports GrapeCity.Win.MultiRow
Imports System.Data.OleDb
Imports GallaNo.TalsaNex
Imports PremiumCmnForm.Require_CmnForm
Imports PremiumCmnForm
Imports print.Mod_print

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form

#Region "依頼主関連"

    ''' <summary>
    ''' 依頼主DB関数
    ''' 【作成日】10/7/27 ▼160804
    ''' ↓
    ''' 【作成日】2016/11/07 変更 お届け先とロジック変更
    ''' </summary>
    Private Sub SearchIraiTel()
        ' The dictionary lookup only runs in new-customer mode, so a requester already loaded into
        ' the header is not overwritten.
        If ib_Newcust_mode = False Then
            Exit Sub
        End If
        '【2016.11.09】データが null の場合  IF条件違いのため修正
        Dim tel As String = ""
        ' A Nothing cell value leaves tel as an empty string, so the Replace call further down
        ' never runs on Nothing.
        If Uc_header1.GetValue(0, "customer_tel") Is Nothing = True Then
        Else
            tel = Uc_header1.GetValue(0, "customer_tel")
        End If
        '【2016.11.07】ここから変更
        If ue_checkIraiCust(tel) > 0 Then
            Exit Sub
        End If

        Dim i As Integer
        Dim cnt As Integer
        Dim info1 As String
        Dim telNo As String
        Dim custName As String
        Dim custName2 As String
        Dim zip As String
        Dim ken As String
        Dim city1 As String
        Dim city2 As String
        Dim town1 As String
        Dim town2 As String
        Dim info11 As String
        Dim names() As String

        ' Only the license and open-error statuses show a message. Any other status goes straight
        ' on to the search.
        Select Case M_TelDB.Open()
            Case TdbOpenStatus.LicenseError
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
            Case TdbOpenStatus.OpenError
                MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
        End Select

        i = 0
        cnt = 0
        info1 = ""
        telNo = ""
        custName = ""
        custName2 = ""
        zip = ""
        ken = ""
        city1 = ""
        city2 = ""
        town1 = ""
        town2 = ""
        info11 = ""

        ' Hyphens are removed before the search, so "03-1234-5678" is looked up as "0312345678".
        ' The return value is the number of matching entries, and zero leaves the header
        ' unchanged.
        cnt = M_TelDB.FindTelNo2(tel.Replace("-", ""))
        If cnt = 0 Then
            Exit Sub
        End If

        ' TelDataIrai is a form-level 6 x cnt array indexed (field, match): 0 phone, 1 second
        ' name, 2 zip, 3 prefecture, 4 city parts joined, 5 town parts joined. ReDim discards
        ' whatever the previous search left in it. The primary names are kept apart in names for
        ' the drop-down list.
        ReDim TelDataIrai(5, cnt - 1)
        ReDim names(cnt - 1)
        For i = 0 To cnt - 1
            ' GetInfo2 writes entry i into the ByRef variables, which are reused on each pass.
            ' Each value is copied into the arrays before the next call.
            M_TelDB.GetInfo2(i, info1, telNo, custName, custName2, zip, ken, city1, city2, town1, town2, info11)
            TelDataIrai(0, i) = telNo
            TelDataIrai(1, i) = custName2
            names(i) = custName
            TelDataIrai(2, i) = zip
            TelDataIrai(3, i) = ken
            ' The two parts are joined with no separator, so "A" and "B" become "AB".
            TelDataIrai(4, i) = city1 & city2
            TelDataIrai(5, i) = town1 & town2
        Next

        ' With several matches, the customer_name cell becomes a two-column drop-down. The code
        ' column holds the match position k as text and has width 0, so only names show. Each
        ' item's value is its position in names and TelDataIrai.
        If cnt > 1 Then
            Dim dt As New DataTable("LIST")
            dt.Columns.Add("code", GetType(String))
            dt.Columns.Add("name", GetType(String))
            For k As Integer = 0 To cnt - 1
                dt.Rows.Add(k.ToString(), names(k))
            Next
            ' A failure while binding the list is only shown as a message. The header is still
            ' filled from the first match below.
            Try
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).DataSource = dt
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns.Clear()
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns.Add("code")
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns.Add("name")
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns(0).DataPropertyName = "code"
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns(1).DataPropertyName = "name"
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns(0).Width = 0
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ListColumns(1).AutoWidth = True
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).ValueSubItemIndex = 0
                CType(Uc_header1(0, "customer_name"), GcComboBoxCell).TextSubItemIndex = 1
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' The first match, column 0, is copied into the header. The billing name gets the same
            ' name as the requester.
            Uc_header1.SetValue(0, "customer_name", names(0))
            Uc_header1.SetValue(0, "seikyu_name", names(0))
            Uc_header1.SetValue(0, "customer_name2", TelDataIrai(1, 0))
            Uc_header1.SetValue(0, "customer_zip", TelDataIrai(2, 0))
            Uc_header1.SetValue(0, "customer_add1", TelDataIrai(3, 0))
            Uc_header1.SetValue(0, "customer_add2", TelDataIrai(4, 0))
            Uc_header1.SetValue(0, "customer_add3", TelDataIrai(5, 0))
            Try
                ' The typed phone is replaced by the dictionary form only when it has no hyphen.
                ' For example, "0312345678" is swapped for the dictionary telNo, while
                ' "03-1234-5678" is kept as typed. Any exception here is ignored.
                If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString.IndexOf("-") < 0 Then
                    Uc_header1.SetValue(0, "customer_tel", TelDataIrai(0, 0))
                End If
            Catch ex As Exception
            End Try
            ' Fax and mobile are cleared because the dictionary entry supplies neither.
            ' ue_custmodify then runs once all fields are set.
            Uc_header1.SetValue(0, "customer_fax", "")
            Uc_header1.SetValue(0, "customer_keitai", "")
            ue_custmodify()
        Else
            ' With a single match, rows bound by an earlier multi-match search are cleared so
            ' stale candidates don't stay in the drop-down. The Nothing test skips this when no
            ' list was ever bound.
            If CType(CType(Uc_header1(0, "customer_name"), GcComboBoxCell).DataSource, DataTable) Is Nothing Then
            Else
                CType(CType(Uc_header1(0, "customer_name"), GcComboBoxCell).DataSource, DataTable).Rows.Clear()
            End If
            ' Same header fill as the multi-match branch, using the only match, column 0.
            Uc_header1.SetValue(0, "customer_name", names(0))
            Uc_header1.SetValue(0, "seikyu_name", names(0))
            Uc_header1.SetValue(0, "customer_name2", TelDataIrai(1, 0))
            Uc_header1.SetValue(0, "customer_zip", TelDataIrai(2, 0))
            Uc_header1.SetValue(0, "customer_add1", TelDataIrai(3, 0))
            Uc_header1.SetValue(0, "customer_add2", TelDataIrai(4, 0))
            Uc_header1.SetValue(0, "customer_add3", TelDataIrai(5, 0))
            Try
                If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString.IndexOf("-") < 0 Then
                    Uc_header1.SetValue(0, "customer_tel", TelDataIrai(0, 0))
                End If
            Catch ex As Exception
            End Try
            Uc_header1.SetValue(0, "customer_fax", "")
            Uc_header1.SetValue(0, "customer_keitai", "")
            ue_custmodify()
        End If
    End Sub

    ''' <summary>
    ''' 依頼主DBを下4桁で検索
    ''' 【作成日】10/7/27 ▼160804
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Serch4IraiTel()
        '3の後ろ4桁のtel検索

        Dim 下4桁 As String = ""
        ' Both Nothing and an empty string count as no input, and the method then returns without
        ' querying.
        If Uc_header1.GetValue(0, "tel4") Is Nothing = True Then
            下4桁 = ""
        ElseIf Uc_header1.GetValue(0, "tel4") = "" Then
            下4桁 = ""
        Else
            下4桁 = Uc_header1.GetValue(0, "tel4")
        End If

        If 下4桁 = "" Then
            Exit Sub
        End If
        ' Single quotes are doubled so the digits can sit inside an SQL string literal.
        Dim 下4桁sql As String = 下4桁.Replace("'", "''")
        '依頼主DB検索
        Dim sql As String = ""
        Dim ds As DataSet

        Dim 該当件数 As Long

        sql = ""
        ' The count query compares the rightmost N characters of tel, tel2 and mobile, with
        ' hyphens removed, where N is the input length, within the current company. For input
        ' "5678", "03-1234-5678" matches because "0312345678" ends in "5678".
        sql = " SELECT count(*) as kensu "
        sql &= " FROM Customer "
        sql &= "WHERE (right(replace(Customer.Customer_tel,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "' or "
        sql &= " right(replace(Customer.Customer_tel2,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "'  or "
        sql &= " right(replace(Customer.Customer_keitai,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "' ) and "
        sql &= " customer.company_cd = '" & ClsGloval.gs_company & "'  ;"
        ds = New DataSet
        ' If the query fails, the DataSet is disposed and the method returns with no message.
        If Not MySqlSelect(sql, ds, True) Then
            ds.Dispose()
            Return
        End If

        If ds.Tables(0).Rows.Count < 1 Then
            該当件数 = 0
        Else
            ' The count query yields one row; if more came back, the last row's kensu would be
            ' used.
            For Each dr As DataRow In ds.Tables(0).Rows
                該当件数 = Convert.ToInt64(dr("kensu"))
            Next
        End If

        ' Exactly one hit loads that customer directly. More than one opens the lookup list, and
        ' zero shows a not-registered message.
        If 該当件数 = 1 Then
            'マッチするデータが一件
            'Select文
            sql = ""
            sql = " SELECT Customer.Customer_id "
            sql &= " FROM Customer "
            sql &= "WHERE (right(replace(Customer.Customer_tel,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "' or "
            sql &= " right(replace(Customer.Customer_tel2,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "'  or "
            sql &= " right(replace(Customer.Customer_keitai,'-',''), " & 下4桁.Length.ToString() & ") = '" & 下4桁sql & "' ) and "
            sql &= " customer.company_cd = '" & ClsGloval.gs_company & "'  ;"
            ' Same WHERE clause as the count, now selecting Customer_id. The DataSet from the
            ' count is reused.
            If Not MySqlSelect(sql, ds, True) Then
                ds.Dispose()
                Return
            End If
            Dim NewCust_id As Long
            ' The last row read supplies NewCust_id.
            For Each dr As DataRow In ds.Tables(0).Rows
                NewCust_id = Convert.ToInt64(dr("Customer_id"))
            Next

            Dim cust_id1 As String

            If Uc_header1.GetValue(0, "customer_id") Is Nothing = True Then
                cust_id1 = ""
            Else
                cust_id1 = Uc_header1.GetValue(0, "customer_id")
            End If

            ' When a customer_id is already in the header, the user is asked before replacing it.
            ' No disposes the DataSet and leaves the header as it was.
            If cust_id1 <> "" Then
                '既に依頼主が登録されている場合
                Dim ret1 As DialogResult = MessageBox.Show("依頼主を置き換えますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ret1 = Windows.Forms.DialogResult.No Then
                    ds.Dispose()
                    Exit Sub
                End If
                ue_irai_querycust(NewCust_id)
            Else
                '依頼主
                ue_irai_querycust(NewCust_id)
            End If
            ' After a direct load, new-customer mode is turned off, so SearchIraiTel no longer
            ' acts, and ue_header_enableset is called with False.
            ib_Newcust_mode = False
            ue_header_enableset(False)
        Else
            ' Several hits pass the typed digits to ue_LookupIraiCust with the IraiTelSearch type.
            If 該当件数 > 1 Then
                '複数件該当
                ue_LookupIraiCust(下4桁, EnumSearchType.IraiTelSearch)
            ElseIf 該当件数 = 0 Then
                MessageBox.Show("電話番号下4桁【" & 下4桁 & "】の依頼主は登録されていません。")
                ds.Dispose()
                Exit Sub
            End If
        End If
    End Sub

#End Region

    '''<summary>
    ''' 依頼主表示処理
    ''' 【2017.07.25】カーソルがセットされても行わない仕様になった為、カーソルが入った時とPREPAREEDITにて実施すれば
    ''' 手入力とLOOKUP結果が同じコーリングメソッドが使える　VB.NETのMOVEFOCUSがおかしい為
    ''' </summary>
    Private Sub header_showballoontip(cust As cls.Cls_customer)

        ' The tip text is cleared first, so an earlier customer's tip does not linger.
        GcBalloonTip1.SetBalloonTipInformation(Uc_header1, "")

        ' A non-empty priority code paints cb_row navy, fills the tip caption and text, and stores
        ' code, caption and text in header cells.
        If cust.Cpriority <> "" Then

            Uc_header1(0, "cb_row").Style.ForeColor = System.Drawing.Color.Navy
            mytipinfo.Caption = cust.Cpriority_name
            mytipinfo.Text = cust.Cpriority_comment
            Uc_header1.SetValue(0, "Cpriority", cust.Cpriority)
            Uc_header1.SetValue(0, "tipcaption", cust.Cpriority_name)
            Uc_header1.SetValue(0, "tiptext", cust.Cpriority_comment)

            If cust.Cpriority_colorcd <> "" Then
                Try
                    ' FromHtml accepts strings such as "#FF0000". If it cannot parse the code it
                    ' throws, and the empty catch leaves the tip and row colors as they were.
                    mytipinfo.BackColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    Uc_header1(0, "cb_row").Style.BackColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    Uc_header1.SetValue(0, "tipcolor", cust.Cpriority_colorcd)
                Catch ex As Exception

                End Try

            Else
                mytipinfo.BackColor = System.Drawing.SystemColors.Info
                Uc_header1(0, "cb_row").Style.BackColor = System.Drawing.Color.White
            End If
            ' cb_row becomes selectable only when a priority exists. header_resetballoontip sets
            ' it back to not selectable.
            Uc_header1(0, "cb_row").Selectable = True
        Else
            ' With no priority code, the stored values and colors return to their defaults, and
            ' the reset also makes cb_row unselectable.
            Uc_header1.SetValue(0, "Cpriority", "")
            Uc_header1.SetValue(0, "tipcaption", "")
            Uc_header1.SetValue(0, "tiptext", "")
            Uc_header1.SetValue(0, "tipcolor", "")
            mytipinfo.BackColor = System.Drawing.SystemColors.Info
            Uc_header1(0, "cb_row").Style.BackColor = System.Drawing.Color.White
            header_resetballoontip()

        End If

    End Sub

    ''' <summary>
    ''' Returns cb_row, the stored tip values and the tip color to their no-priority defaults.
    ''' </summary>
    Private Sub header_resetballoontip()

        Uc_header1(0, "cb_row").Selectable = False
        Uc_header1.SetValue(0, "Cpriority", "")
        Uc_header1.SetValue(0, "tipcaption", "")
        Uc_header1.SetValue(0, "tiptext", "")
        Uc_header1.SetValue(0, "tipcolor", "")
        mytipinfo.BackColor = System.Drawing.SystemColors.Info
        Uc_header1(0, "cb_row").Style.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub uc_header1_cellenter(sender As Object, e As CellEventArgs) Handles Uc_header1.CellEnter
        Dim row As Integer
        Dim col As Integer
        ' The cell's value on entry is kept in heder_beforeval, whatever cell is entered.
        heder_beforeval = Uc_header1.GetValue(e.RowIndex, e.CellIndex)
        Select Case e.CellName
            Case "customer_add1"     '依頼主
                ' The prefecture picker opens only when a phone is entered and both zip and
                ' prefecture are still empty.
                If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString <> "" And
                   cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_zip")).ToString = "" And
                   cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString = "" Then

                    Dim mysizeDetailPanelHead As Rectangle
                    cm_Iraiken.Items.Clear()
                    Dim human As Short = 1
                    Get_Iraiken(human)

                    ' When m_KenList has a second dimension of length 1 after Get_Iraiken, the
                    ' single candidate is applied directly instead of opening the menu.
                    If m_KenList.GetLength(1) = 1 Then
                        If cm_Iraiken.Items.Count > 0 Then
                            ' Menu item text is split on spaces. The first token is the index kept
                            ' in is_IraiKen and the third is the prefecture written to the cell.
                            ' An empty first token stops here.
                            If cm_Iraiken.Items(0).Text.Split(" "c)(0) = "" Then
                                Exit Sub
                            Else
                                is_IraiKen = cm_Iraiken.Items(0).Text.Split(" "c)(0)
                                Uc_header1.SetValue(0, "customer_add1", cm_Iraiken.Items(0).Text.Split(" "c)(2))
                                ' mae_ken records the applied prefecture, so the city picker can
                                ' tell whether customer_add1 was edited afterwards.
                                mae_ken = cmnModule.BlankCheckValue(cm_Iraiken.Items(0).Text.Split(" "c)(2)).ToString
                                ue_custmodify()
                            End If
                        End If
                    Else
                        ' Otherwise the menu opens just below the customer_add1 cell, at its
                        ' display rectangle's bottom-left corner.
                        row = 0
                        col = Uc_header1.Template.Row.Cells("customer_add1").CellIndex
                        mysizeDetailPanelHead = Uc_header1.GetCellDisplayRectangle(row, col, False)
                        Call cm_Iraiken.Show(DirectCast(sender, Control), New Point(mysizeDetailPanelHead.X, mysizeDetailPanelHead.Bottom))
                    End If

                End If
            Case "customer_add2"     '依頼主
                ' The city picker needs a phone and a prefecture present, with zip and city still
                ' empty.
                If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString <> "" And
                   cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_zip")) = "" And
                   cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString <> "" And
                   cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add2")).ToString = "" Then

                    Dim current_ken As String
                    Dim mysizeDetailPanelHead As Rectangle
                    cm_Iraicity.Items.Clear()

                    ' The city list is only built when the prefecture came from the picker and
                    ' customer_add1 still equals it.
                    If is_IraiKen <> "" And mae_ken = cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString Then

                        ' The first two characters of the chosen m_KenList entry are turned into
                        ' an integer and back to text, so "01" becomes "1". A non-numeric value
                        ' there would throw.
                        current_ken = CType(Mid(m_KenList(0, CType(is_IraiKen, Integer)), 1, 2), Integer).ToString
                        Dim human As Short = 1
                        Get_IraiCity(current_ken, human)

                        row = 0
                        col = Uc_header1.Template.Row.Cells("customer_add2").CellIndex
                        mysizeDetailPanelHead = Uc_header1.GetCellDisplayRectangle(row, col, False)
                        Call cm_Iraicity.Show(DirectCast(sender, Control), New Point(mysizeDetailPanelHead.X, mysizeDetailPanelHead.Bottom))
                    End If
                End If
        End Select
    End Sub

    Private Sub Uc_header1_EditingControlShowing(sender As Object, e As EditingControlShowingEventArgs) Handles Uc_header1.EditingControlShowing

        Dim current_cell As String
        current_cell = Uc_header1.CurrentCell.Name
        Select Case current_cell
            Case "customer_add2", "customer_add3"
                ' The handler is removed before it is added, so repeated edit sessions attach it
                ' only once and F4 is not handled twice.
                RemoveHandler e.Control.KeyDown, AddressOf Editor_KeyPress
                AddHandler e.Control.KeyDown, AddressOf Editor_KeyPress
        End Select

        headerControl = e.Control ' テンプレート終了時に紐づけを解除するため保持する
    End Sub

    Private Sub Editor_KeyPress(sender As Object, e As KeyEventArgs)
        ' Only F4 does anything; the handler is attached to KeyDown.
        If e.KeyData = Keys.F4 Then
            'FORM画面で行う為、問題ない
            Dim current_cell As String
            current_cell = Uc_header1.CurrentCell.Name

            Select Case current_cell
                Case "customer_add3"
                    ' With no town chosen yet, is_IraiTown empty, the town list is built from the
                    ' city chosen earlier. Otherwise the zip lookup form is opened.
                    If is_IraiTown = "" Then
                        If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString <> "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_zip")).ToString = "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString <> "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add2")).ToString <> "" Then

                            Dim mysizeDetailPanelHead As Rectangle
                            cm_Iraitown.Items.Clear()
                            ' is_IraiCity must hold a numeric index into m_CityList; CType throws
                            ' on anything else.
                            Dim current_city As String = m_CityList(0, CType(is_IraiCity, Integer))
                            Dim human As Short = 1
                            Get_IraiTown(current_city, human)

                            ' A single town candidate fills customer_add3 with the third token of
                            ' the menu text and the zip with the trimmed m_TownList(0, 0). Several
                            ' candidates open the menu below the cell.
                            If m_TownList.GetLength(1) = 1 Then
                                If cm_Iraitown.Items.Count > 0 Then
                                    Uc_header1.SetValue(0, "customer_add3", cm_Iraitown.Items(0).Text.Split(" "c)(2))
                                    Uc_header1.SetValue(0, "customer_zip", Trim(m_TownList(0, 0)))
                                End If
                            ElseIf m_TownList.GetLength(1) > 1 Then
                                Dim row As Integer
                                Dim col As Integer
                                row = 0
                                col = Uc_header1.Template.Row.Cells("customer_add3").CellIndex
                                mysizeDetailPanelHead = Uc_header1.GetCellDisplayRectangle(row, col, False)
                                Call cm_Iraitown.Show(Uc_header1, New Point(mysizeDetailPanelHead.X, mysizeDetailPanelHead.Bottom))
                            End If

                        End If
                    Else
                        If cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_tel")).ToString <> "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_zip")).ToString = "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString <> "" And
                           cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add2")).ToString <> "" Then
                            ' The zip lookup form receives the current zip, the prefecture and the
                            ' joined prefecture and city text. Its pick comes back through the
                            ' SelectZip event to SelectIraiZip.
                            Dim new_frm As New PremiumCmnForm.frm_lookupzip
                            new_frm.SetValue(ClsGloval)
                            new_frm.is_zip = Uc_header1.GetValue(0, "customer_zip")
                            new_frm.is_ken = Uc_header1.GetValue(0, "customer_add1")
                            If Uc_header1.GetValue(0, "customer_add2") Is Nothing = True Then
                                new_frm.is_add1 = ""
                            ElseIf Uc_header1.GetValue(0, "customer_add2") = "" Then
                                new_frm.is_add1 = ""
                            Else
                                ' Prefecture and city are joined with no separator, so "A" and "B"
                                ' become "AB".
                                new_frm.is_add1 = cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add1")).ToString & cmnModule.BlankCheckValue(Uc_header1.GetValue(0, "customer_add2")).ToString
                            End If
                            AddHandler new_frm.SelectZip, AddressOf SelectIraiZip
                            ' Show is modeless, so this handler returns at once and the header is
                            ' only updated when SelectZip fires.
                            new_frm.Show()
                        End If
                    End If
            End Select
        End If
    End Sub

End Class
