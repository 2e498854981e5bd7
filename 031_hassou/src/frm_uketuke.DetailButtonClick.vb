' Drives the button cells of the order-detail grid Uc_detail1, sets defaults on its rows, and
' shows the customer-priority balloon tip. The click handler picks an action by cell name. Some
' buttons open dialogs: mail check, work schedule, the two forms loaded by reflection from
' yoyaku.dll, totals, the customer editor and note entry. Others reset or look up the delivery
' customer of that row. Each row's state is held in two parallel places, kept in step by row
' index: cell values in the grid (including hidden cells such as Cpriority, tipcaption, tiptext,
' tipcolor and ib_Newcust_mode) and the buydetail_ list. ue_detail_load rebuilds the template,
' reloads the lookup lists, then empties the grid and adds one default row.
Imports HtmlAgilityPack
Imports GrapeCity.Win.MultiRow.InputMan
Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.Editors
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports cmn.cmnModule
Imports PremiumCmnForm.MessageBoxEx

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin ' PlugInインターフェース定義

#Region "インスタンス変数"

    '明細エリア

#End Region

    '配送方法
    Private Sub uc_detail1_cellcontentbuttonclick(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles Uc_detail1.CellContentButtonClick
        Dim ls_cellname As String = e.CellName ' For Performance tuning 
        Dim ll_rtn As Long
        Dim frm As Form

        'セル種類によって処理分け
        Select Case ls_cellname

            Case "cb_mail"

                ' The mail check form opens modeless and owned by this form, and it receives the
                ' mailid field of this form.
                Dim mailfrm As New mailimport.Frm_mailcheck
                mailfrm.SetValue(Mod_variable.ClsGloval)
                mailfrm.mailId = mailid
                mailfrm.Show(Me)

            Case "cb_calender"

                ' The work schedule form opens modeless with no owner, so it can stay open while
                ' this form is used.
                Dim sagyofrm As New Frm_SagyoYotei
                sagyofrm.SetValue(Mod_variable.ClsGloval)
                sagyofrm.Show()

            Case "cb_yotei"

                ' The slip is saved first, and nothing opens if the save fails, so the schedule
                ' screen always works on a stored slip number and date.
                If Not ue_save() Then
                    Exit Sub
                End If
                ' The schedule form is created by type name from yoyaku.dll in the startup folder,
                ' and its members are called late-bound through Object. A missing DLL or type
                ' raises an exception here.
                Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\yoyaku.dll")
                Dim plugintype As Type = asm.GetType("yoyaku.FrmHassouYotei")
                Dim yoteifrm As Object = Activator.CreateInstance(plugintype)
                yoteifrm.setvalue(Mod_variable.ClsGloval)
                ' Convert.ToInt64 and Convert.ToDateTime throw if the slip number or date text is
                ' not valid.
                yoteifrm.il_denno = Convert.ToInt64(txt_no.Text)
                yoteifrm.idt_regdt = Convert.ToDateTime(txt_uke_dt.Text)
                yoteifrm.ii_parentkbn = "1"
                yoteifrm.showdialog()
                yoteifrm.dispose()
                ' When the dialog closes, the slip is queried again with il_no and the entry date,
                ' so changes made in the schedule screen show up in this form.
                Call ue_query(il_no, CDate(txt_uke_dt.Text), Mod_variable.ClsGloval.gs_company, 0)

            Case "cb_yoyaku"

                ' The reservation form comes from the same DLL. Unlike cb_yotei, there is no save
                ' first and no re-query afterwards. It gets the reservation number and date held
                ' in il_reserveno and idt_reserveregdt.
                Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\yoyaku.dll")
                Dim plugintype As Type = asm.GetType("yoyaku.FrmReservation")
                Dim reservefrm As Object = Activator.CreateInstance(plugintype)
                reservefrm.setvalue(Mod_variable.ClsGloval)
                reservefrm.ll_denno = il_reserveno
                reservefrm.ldt_uketuke = idt_reserveregdt
                reservefrm.li_entrykbn = 1
                reservefrm.parentkbn = 1
                reservefrm.showdialog()
                reservefrm.dispose()

            Case "cb_gokeisu"

                ' gettotal builds the array of detail rows that the totals dialog shows.
                Dim total() As cls.str_buydetail = gettotal()
                Dim totalfrm As New Frm_uketuke_Total
                totalfrm.buydetail = total
                totalfrm.ShowDialog()
                totalfrm.Dispose()

            Case "cb_cust"

                Dim custfrm As New kihon.Frm_cust
                custfrm.SetValue(Mod_variable.ClsGloval)
                ' The customer editor opens in new mode when the row has no customer_id. Otherwise
                ' it opens in modify mode with the id, converted to Int64 and then to a string.
                If Me.Uc_detail1.GetValue(e.RowIndex, "customer_id") Is Nothing Then
                    custfrm.RowStatus = kihon.EnumRowStatus.NewRow
                Else
                    custfrm.RowStatus = kihon.EnumRowStatus.ModifyRow
                    custfrm.il_custid = CStr(Convert.ToInt64(Me.Uc_detail1.GetValue(e.RowIndex, "customer_id")))
                End If
                custfrm.ParentFrm = kihon.EnumParentFrm.Uketuke
                custfrm.CustKbn = kihon.EnumCustomerKbn.Todoke
                ' Addtodokecustomer receives the customer saved in the dialog through the
                ' Add_After_Customer event.
                AddHandler custfrm.Add_After_Customer, AddressOf Addtodokecustomer
                custfrm.ShowDialog()
                custfrm.Dispose()

            Case "cb_new"

                ' The delivery fields are cleared, the row is flagged as a new-customer entry with
                ' no id, the entry cells are enabled, the priority tip is cleared and the cursor
                ' moves to the phone cell.
                Call ue_detail_todoke_new(e.RowIndex)
                Me.Uc_detail1.SetValue(e.RowIndex, "ib_Newcust_mode", True)
                Me.Uc_detail1.SetValue(e.RowIndex, "customer_id", Nothing)
                Me.Uc_detail1.SetValue(e.RowIndex, "ib_iraidou", False)
                Call ue_detail_enableset(True, e.RowIndex)
                Call detail_resetballoontip(e.RowIndex)
                Me.Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(e.RowIndex, "customer_tel")

            Case "cb_tel"

                ' This test uses = Nothing, not Is Nothing, so a value VB treats as equal to
                ' Nothing, such as an empty string, also stops here.
                If Me.Uc_detail1.GetValue(e.RowIndex, "customer_id") = Nothing Then
                    Exit Sub
                End If
                ' The customer's mobile numbers are loaded for the row. The phone menu then opens
                ' at the left edge and bottom of the customer_tel cell, in the coordinates of the
                ' grid that raised the event.
                Call ue_detail_queryKeitai(Convert.ToInt64(Me.Uc_detail1.GetValue(e.RowIndex, "customer_id")), e.RowIndex)
                Dim rect As Rectangle
                Dim cellindex As Integer = Me.Uc_detail1.Template.Row.Cells("customer_tel").CellIndex
                rect = Me.Uc_detail1.GetCellDisplayRectangle(e.RowIndex, cellindex, False)
                Me.cm_TodokeTel.Show(CType(sender, Control), New Point(rect.X, rect.Bottom))

            Case "cb_name"

                If Me.Uc_detail1.GetValue(e.RowIndex, "customer_id") Is Nothing Then
                    Exit Sub
                End If
                ' The family list is loaded for the row. This menu is anchored under the cb_name
                ' button cell itself.
                Call ue_querytodokeKazoku(Convert.ToInt64(Me.Uc_detail1.GetValue(e.RowIndex, "customer_id")), e.RowIndex)
                Dim rect As Rectangle
                Dim cellindex As Integer = Me.Uc_detail1.Template.Row.Cells("cb_name").CellIndex
                rect = Me.Uc_detail1.GetCellDisplayRectangle(e.RowIndex, cellindex, False)
                Me.cm_TodokeKazoku.Show(CType(sender, Control), New Point(rect.X, rect.Bottom))

            Case "cb_search"

                ' Search mode clears the new-customer and ib_iraidou flags and disables the entry
                ' cells before the customer lookup opens with an empty key.
                Me.Uc_detail1.SetValue(e.RowIndex, "ib_Newcust_mode", False)
                Me.Uc_detail1.SetValue(e.RowIndex, "ib_iraidou", False)
                Call ue_detail_enableset(False, e.RowIndex)
                Call ue_LookupTodokeCust("", PremiumCmnForm.EnumSearchType.IraiTodokeSearch)

            Case "cb_zip"

                ' Reverse zip search runs only for a row in new-customer mode. CBool of an empty
                ' cell gives False, so such a row does nothing.
                If CBool(Me.Uc_detail1.GetValue(e.RowIndex, "ib_Newcust_mode")) Then
                    Call SearchReversetodokeZip()
                End If

            Case "cb_row"

                Dim rect As Rectangle
                Dim cellindex As Integer
                ' The tip is shown only when the hidden Cpriority cell holds a value, which
                ' detail_showballoontip writes. The caption, text and color are rebuilt from the
                ' hidden cells, not from the customer object.
                If Me.Uc_detail1.GetValue(e.RowIndex, "Cpriority") <> "" Then
                    mytipinfo.Caption = CStr(Me.Uc_detail1.GetValue(e.RowIndex, "tipcaption"))
                    mytipinfo.Text = CStr(Me.Uc_detail1.GetValue(e.RowIndex, "tiptext"))
                    If Me.Uc_detail1.GetValue(e.RowIndex, "tipcolor") <> "" Then
                        Try
                            ' A color code that ColorTranslator cannot parse is ignored, and the
                            ' tip keeps whatever BackColor it last had.
                            mytipinfo.BackColor = ColorTranslator.FromHtml(CStr(Me.Uc_detail1.GetValue(e.RowIndex, "tipcolor")))
                        Catch ex As Exception

                        End Try
                    Else
                        ' With no stored color, both the tip and the button go back to their
                        ' default colors.
                        mytipinfo.BackColor = SystemColors.Info
                        Me.Uc_detail1(e.RowIndex, "cb_row").Style.BackColor = Color.White
                    End If
                    cellindex = Me.Uc_detail1.Template.Row.Cells("cb_row").CellIndex
                    rect = Me.Uc_detail1.GetCellDisplayRectangle(e.RowIndex, cellindex, False)
                    ' The tip is placed over the cb_row cell rectangle, with the position given as
                    ' the enum value 4.
                    GcBalloonTip1.Show(Me.Uc_detail1, rect, CType(4, GrapeCity.Win.Components.TipPosition), mytipinfo)
                End If

            Case "cb_syo1"

                ' Each product button passes the code in its own slot and the slot number (1 to 3)
                ' to the product lookup.
                Call ue_LookupSyohin(CStr(Me.Uc_detail1.GetValue(e.RowIndex, "syohin_id1")), 1)

            Case "cb_syo2"

                Call ue_LookupSyohin(CStr(Me.Uc_detail1.GetValue(e.RowIndex, "syohin_id2")), 2)

            Case "cb_syo3"

                Call ue_LookupSyohin(CStr(Me.Uc_detail1.GetValue(e.RowIndex, "syohin_id3")), 3)

            '配送希望時間備考ボタン
            Case "cb_jikan"

                Dim biko_entry As New Frm_kibo_entry
                ' The note is edited in a copy held by the dialog. CurrentRow is marked modified
                ' only if the text changed, but the returned text is always written back.
                biko_entry.is_biko = Me.buydetail_(e.RowIndex).jikan_biko
                biko_entry.is_title = "配達希望時間に関する備考入力"
                biko_entry.ShowDialog()
                If Me.buydetail_(e.RowIndex).jikan_biko <> biko_entry.is_biko Then
                    Me.Uc_detail1.CurrentRow.Modified = True
                End If
                Me.buydetail_(e.RowIndex).jikan_biko = biko_entry.is_biko
                biko_entry.Dispose()

                '企画対応
                If Mod_variable.ClsGloval.ClsUnit.Keikaku Then
                    ' In Keikaku mode, an empty note leaves the button light yellow with black
                    ' text, and a filled one turns it royal blue with white text. For example,
                    ' entering any note turns the button blue.
                    If BlankCheckValue(Me.buydetail_(e.RowIndex).jikan_biko).ToString = "" Then
                    Me.Uc_detail1(e.RowIndex, "cb_jikan").Style.BackColor = Color.FromArgb(255, 255, 128)
                    Me.Uc_detail1(e.RowIndex, "cb_jikan").Style.ForeColor = Color.Black
                    Else
                    Me.Uc_detail1(e.RowIndex, "cb_jikan").Style.BackColor = Color.RoyalBlue
                    Me.Uc_detail1(e.RowIndex, "cb_jikan").Style.ForeColor = Color.White

                    End If
                End If


            '配送希望日備考ボタン
            Case "cb_kibo"

                ' This works the same way as the time note above, but on kibo_biko and the cb_kibo
                ' button.
                Dim biko_entry As New Frm_kibo_entry
                biko_entry.is_biko = Me.buydetail_(e.RowIndex).kibo_biko
                biko_entry.is_title = "配達希望日に関する備考入力"
                biko_entry.ShowDialog()
                If Me.buydetail_(e.RowIndex).kibo_biko <> biko_entry.is_biko Then
                    Me.Uc_detail1.CurrentRow.Modified = True
                End If
                Me.buydetail_(e.RowIndex).kibo_biko = biko_entry.is_biko
                biko_entry.Dispose()

                '企画対応
                If Mod_variable.ClsGloval.ClsUnit.Keikaku Then
                    If BlankCheckValue(Me.buydetail_(e.RowIndex).kibo_biko).ToString = "" Then
                        Me.Uc_detail1(e.RowIndex, "cb_kibo").Style.BackColor = Color.FromArgb(255, 255, 128)
                        Me.Uc_detail1(e.RowIndex, "cb_kibo").Style.ForeColor = Color.Black
                    Else
                        Me.Uc_detail1(e.RowIndex, "cb_kibo").Style.BackColor = Color.RoyalBlue
                        Me.Uc_detail1(e.RowIndex, "cb_kibo").Style.ForeColor = Color.White

                    End If
                End If

            Case "cb_tenki"

                ' The button works on the row above the clicked one. The previous row's grid
                ' values are first copied into its buydetail_ entry, and that entry is handed to
                ' ue_TenkiAndCopy. ue_detail_syohin_new shows this button only when the grid has
                ' two or more rows.
                Call ue_detail_getdata(Me.buydetail_(e.RowIndex - 1), e.RowIndex - 1)
                Call ue_TenkiAndCopy(Me.buydetail_(e.RowIndex - 1))

        End Select

    End Sub

    ''' <summary>
    ''' Copies a customer's priority into a row. The button text turns navy, and the caption, text
    ''' and color code go into hidden cells so the cb_row click can rebuild the tip later. The
    ''' button then becomes selectable. A customer with no priority clears all four hidden cells and
    ''' then calls detail_resetballoontip.
    ''' </summary>
    Private Sub detail_showballoontip(ByVal cust As cls.Cls_customer, ByVal row As Integer)
        ' Any balloon information set on the grid is cleared first.
        GcBalloonTip1.SetBalloonTipInformation(Me.Uc_detail1, "")
        If cust.Cpriority <> "" Then
            Me.Uc_detail1(row, "cb_row").Style.ForeColor = System.Drawing.Color.Navy
            mytipinfo.Caption = cust.Cpriority_name
            mytipinfo.Text = cust.Cpriority_comment


            Me.Uc_detail1.SetValue(row, "Cpriority", cust.Cpriority)
            Me.Uc_detail1.SetValue(row, "tipcaption", cust.Cpriority_name)
            Me.Uc_detail1.SetValue(row, "tiptext", cust.Cpriority_comment)

            If cust.Cpriority_colorcd <> "" Then
                Try
                    ' The tip, the button and the hidden tipcolor cell are set in that order, so
                    ' if the color code fails to parse, none of them change.
                    mytipinfo.BackColor = ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    Me.Uc_detail1(row, "cb_row").Style.BackColor = ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    Me.Uc_detail1.SetValue(row, "tipcolor", cust.Cpriority_colorcd)
                Catch ex As Exception

                End Try

            Else
                mytipinfo.BackColor = SystemColors.Info
                Me.Uc_detail1(row, "cb_row").Style.BackColor = Color.White

            End If

            Me.Uc_detail1(row, "cb_row").Selectable = True
        Else
            Me.Uc_detail1.SetValue(row, "Cpriority", "")
            Me.Uc_detail1.SetValue(row, "tipcaption", "")
            Me.Uc_detail1.SetValue(row, "tiptext", "")
            Me.Uc_detail1.SetValue(row, "tipcolor", "")

            mytipinfo.BackColor = SystemColors.Info
            Me.Uc_detail1(row, "cb_row").Style.BackColor = Color.White

            detail_resetballoontip(row)
        End If
    End Sub
    ''' <summary>
    ''' Empties the four hidden tip cells, resets the colors and makes cb_row unselectable. With
    ''' Cpriority empty, a later cb_row click shows no tip.
    ''' </summary>
    Private Sub detail_resetballoontip(ByVal row As Integer)


        Me.Uc_detail1.SetValue(row, "Cpriority", "")
        Me.Uc_detail1.SetValue(row, "tipcaption", "")
        Me.Uc_detail1.SetValue(row, "tiptext", "")
        Me.Uc_detail1.SetValue(row, "tipcolor", "")


        mytipinfo.BackColor = SystemColors.Info
        Me.Uc_detail1(row, "cb_row").Style.BackColor = Color.White

        Me.Uc_detail1(row, "cb_row").Selectable = False
    End Sub

    '明細エリア赤帯色制御
    Private Sub uc_detail1_cellpainting(sender As Object, e As GrapeCity.Win.MultiRow.CellPaintingEventArgs) Handles Uc_detail1.CellPainting
        ' Header painting (RowIndex -1) is skipped. In a selected row every cell paints with the
        ' selection back color, which hides priority and note colors while the row is selected.
        If e.RowIndex > -1 Then
            Dim multirow As GrapeCity.Win.MultiRow.GcMultiRow = CType(sender, GrapeCity.Win.MultiRow.GcMultiRow)
            If multirow.Rows(e.RowIndex).Selected Then
                e.CellStyle.BackColor = e.CellStyle.SelectionBackColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults of a product row: the font of the three product names, note buttons only
    ''' in Keikaku mode, the default slip type, and the default count for the koguti field. Any
    ''' exception is swallowed, and the steps after the failing one are skipped.
    ''' </summary>
    Private Sub ue_detail_syohin_new(ByVal row As Integer)
        Try
            Me.Uc_detail1(row, "syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, (CByte(128)))
            Me.Uc_detail1(row, "syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, (CByte(128)))
            Me.Uc_detail1(row, "syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, (CByte(128)))

            '企画対応
            If Mod_variable.ClsGloval.ClsUnit.Keikaku Then
                Me.Uc_detail1(row, "cb_kibo").Visible = True
                Me.Uc_detail1(row, "cb_jikan").Visible = True
            Else
                Me.Uc_detail1(row, "cb_kibo").Visible = False
                Me.Uc_detail1(row, "cb_jikan").Visible = False
            End If

            ' With no default slip set, both the slip cell and the denname cell stay empty.
            If Mod_variable.ClsGloval.gs_inidenpyo Is Nothing Then
                Me.Uc_detail1(row, "is_okurijo").Value = ""
                Me.Uc_detail1.SetValue(row, "denname", Nothing)
            Else
                Me.Uc_detail1.SetValue(row, "denname", Mod_variable.ClsGloval.gs_inidenpyo)
                ' The slip code is left-padded with zeros to three characters. For example, "5"
                ' becomes "005", while "12" becomes "012".
                Me.Uc_detail1(row, "is_okurijo").Value = Mod_variable.ClsGloval.gs_inidenpyo.PadLeft(3, "0"c)

            End If
            Me.Uc_detail1(row, "is_koguti").Value = Mod_variable.ClsGloval.gs_iniKoguti

            ' With no default koguti type, the print count is 0 and the cell is greyed out and
            ' unselectable. Otherwise it starts at 1 and can be edited.
            If Mod_variable.ClsGloval.gs_iniKoguti = "" Then
                Me.Uc_detail1(row, "print_su_koguti").Value = 0
                Me.Uc_detail1(row, "print_su_koguti").Selectable = False
                Me.Uc_detail1(row, "print_su_koguti").Style.BackColor = Color.FromArgb(224, 224, 224)
            Else
                Me.Uc_detail1(row, "print_su_koguti").Value = 1
                Me.Uc_detail1(row, "print_su_koguti").Selectable = True
                Me.Uc_detail1(row, "print_su_koguti").Style.BackColor = Color.White
            End If

            '複数明細なら、ボタン可視
            If Me.Uc_detail1.RowCount >= 2 Then
                '配達天気
                Me.Uc_detail1(row, "cb_tenki").Visible = True
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clears the delivery customer of a row in both the grid and buydetail_. At most one entry is
    ''' added, so row must not exceed buydetail_.Count. For example, with Count 2, row 2 adds index
    ''' 2, but row 3 would still fail.
    ''' </summary>
    Private Sub ue_detail_todoke_new(ByVal row As Integer)

        If Me.buydetail_.Count - 1 < row Then
            ' データが存在していなければ追加
            Me.buydetail_.Add(New cls.str_buydetail)
        End If


        '配送クリアー
        Dim dt As DataTable = CType(CType(Me.Uc_detail1(row, "customer_name"), GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell).DataSource, DataTable)
        ' The customer_name combo list is emptied when it has a data source.
        If dt Is Nothing Then
        Else
            dt.Rows.Clear()
        End If
        Me.Uc_detail1.SetValue(row, "customer_name", "")
        Me.Uc_detail1.SetValue(row, "customer_tel", "")
        ' "001" is the first honorific code that ue_Todoke_keisyo builds.
        Me.Uc_detail1.SetValue(row, "keisyo", "001")
        Me.Uc_detail1.SetValue(row, "customer_name2", "")
        Me.Uc_detail1.SetValue(row, "customer_zip", "")
        Me.Uc_detail1.SetValue(row, "customer_add1", "")
        Me.Uc_detail1.SetValue(row, "customer_add2", "")
        Me.Uc_detail1.SetValue(row, "customer_add3", "")
        Me.Uc_detail1.SetValue(row, "customer_fax", "")
        Me.Uc_detail1.SetValue(row, "customer_keitai", "")
        ' Email, kana and the second phone exist only in buydetail_, not as grid cells.
        Me.buydetail_(row).Customer_email = ""
        Me.buydetail_(row).Customer_kana = ""
        Me.buydetail_(row).Customer_tel2 = ""
        Me.Uc_detail1.SetValue(row, "is_todokeKen", "")
        Me.Uc_detail1.SetValue(row, "is_todokeTown", "")
        Me.Uc_detail1.SetValue(row, "is_todokeCity", "")
        ' The address menus for prefecture, town and city are emptied as well.
        Me.cm_TodokeKen.Items.Clear()
        Me.cm_TodokeTown.Items.Clear()
        Me.cm_TodokeCity.Items.Clear()

    End Sub

    ''' <summary>
    ''' Builds the honorific list as code and name pairs. The code column has width 0, so it is
    ''' hidden. The value comes from sub-item 0 (the code) and the text shown from sub-item 1 (the
    ''' name). The template is assigned back so the change takes effect, and any error is shown in a
    ''' message box.
    ''' </summary>
    Private Sub ue_Todoke_keisyo()
        Dim dt As New DataTable("LIST")
        dt.Columns.Add("code", GetType(String))
        dt.Columns.Add("name", GetType(String))
        dt.Rows.Add(New Object() {"001", "様"})
        dt.Rows.Add(New Object() {"002", "御中"})
        dt.Rows.Add(New Object() {"003", "先生"})
        Try
            Dim t_buy_detail As buy_detail = CType(Me.Uc_detail1.Template(), buy_detail)
            t_buy_detail.keisyo.DataSource = dt
            t_buy_detail.keisyo.ListColumns.Clear()
            t_buy_detail.keisyo.ListColumns.Add("code")
            t_buy_detail.keisyo.ListColumns.Add("name")
            t_buy_detail.keisyo.ListColumns(0).DataPropertyName = "code"
            t_buy_detail.keisyo.ListColumns(1).DataPropertyName = "name"
            t_buy_detail.keisyo.ListColumns(0).Width = 0
            t_buy_detail.keisyo.ListColumns(1).AutoWidth = True
            t_buy_detail.keisyo.ValueSubItemIndex = 0
            t_buy_detail.keisyo.TextSubItemIndex = 1
            Me.Uc_detail1.Template = t_buy_detail
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Resets the detail area: it clears buydetail_ and the three breakdown lists, adjusts the
    ''' template and loads the lookup lists. It then empties the grid and adds one default row
    ''' through ue_add_row.
    ''' </summary>
    Private Sub ue_detail_load(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)

        Me.buydetail_.Clear()

        '内訳データをクリアする
        Me.utiwakedata1_.Clear()
        Me.utiwakedata2_.Clear()
        Me.utiwakedata3_.Clear()


        Dim t_buydetail As buy_detail = CType(Me.Uc_detail1.Template(), buy_detail)
        ' When takara.dll is in the application folder, the customer name combo is enabled and can
        ' be selected.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\takara.dll") Then
            t_buydetail.customer_name.Enabled = True
            t_buydetail.customer_name.Selectable = True
            t_buydetail.customer_name.Style.BackColor = Color.White
        End If
        If My.Computer.FileSystem.FileExists("yoyaku.dll") Then
            t_buydetail.cb_yotei.Visible = True
        Else
            '商品予定ボタンはTemplate作成後に表示制御しないと、クリアされてしまう
            t_buydetail.cb_yotei.Visible = False
        End If

        '企画対応
        If Mod_variable.ClsGloval.ClsUnit.Keikaku Then
            ' The final visibility of cb_yotei is set here. In Keikaku mode it depends on
            ' yoyaku.dll being in the startup folder. Otherwise the button is hidden.
            t_buydetail.cb_yotei.Visible = My.Computer.FileSystem.FileExists(Application.StartupPath & "\yoyaku.dll")
        Else
            t_buydetail.cb_yotei.Visible = False
        End If

        'Template作成後に表示制御しないと、クリアされてしまう
        Me.Uc_detail1.Template = t_buydetail

        ' The honorific list is set only after the adjusted template has been assigned, and it
        ' assigns the template again itself.
        Call ue_Todoke_keisyo()

        ' The lookup lists are loaded with the caller's connection and transaction, which may both
        ' be Nothing.
        Call ue_queryNoshi(con, tx)
        Call ue_queryOkuri(con, tx)
        Call ue_queryTekiyo(con, tx)
        Call ue_querySoryo(con, tx)


        '実行段階でCLICKEVENTが起こる現象を回避
        Me.Uc_detail1.RowCount = 0

        '最初の行へデフォルトデータ設定
        Call ue_add_row()

    End Sub

End Class
