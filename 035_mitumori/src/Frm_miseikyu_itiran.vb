''' <summary>
''' A maximized plugin form that lists, for the logged-in company, the orders whose invoice has not
''' been printed, grouped by customer with a subtotal row after each customer and a grand-total row
''' at the end. On load it applies the shared selection colours, turns off the Enter key in the
''' grid, and calls ue_query, which rebuilds the whole grid from one SQL query. Each order row
''' carries a button with the order number, and pressing it opens Frm_jutyu for that order using the
''' number and registration date kept in columns 5 and 6. The plugin interface hands the shared
''' ClsGloval object in and out.
''' </summary>
Public Class Frm_miseikyu_itiran
    Implements cls.If_plugin
    ''' <summary>
    ''' Both colours are passed to GetSelectionColor on load and then applied as the grid's
    ''' selection colours, so the whole selected cell range is drawn in them.
    ''' </summary>
    Dim gs_selectforecolor As Color = New System.Drawing.Color()
    Dim gs_selectbackcolor As Color = New System.Drawing.Color()

    Private Sub Frm_miseikyu_itiran_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The gs_zoom flag from the shared settings decides whether GcResize1 rescales the form's
        ' controls.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        WindowState = FormWindowState.Maximized
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        'セル範囲全体が色つきの表示にする
        With fps_list
            .SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
            .SelectionBackColor = gs_selectbackcolor
            .SelectionForeColor = gs_selectforecolor
        End With
        ' Enter is disabled before the first query, so the grid never reacts to that key.
        EnterKeyOff()
        ue_query()
    End Sub


    ''' <summary>
    ''' Clears the grid and reloads it. Each order row is followed by its customer's subtotal row,
    ''' and a grand-total row is appended only when the query returned rows.
    ''' </summary>
    Private Sub ue_query()
        Dim ls_sql As String
        ' The first branch gives one row per order (union_no 1), priced as the sum of its detail
        ' amounts plus the header tax taken once through max(). Only headers with seikyu_print_flg
        ' '0' are included.
        ls_sql = "SELECT 1 union_no, t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name, " & vbCrLf
        ls_sql = ls_sql & "t_jutyu_h.kenmei, t_jutyu_h.seikyu_yotei_dt, sum(t_jutyu_d.amount) + max(t_jutyu_h.tax) kingaku " & vbCrLf
        ls_sql = ls_sql & "FROM t_jutyu_h LEFT OUTER JOIN Customer ON t_jutyu_h.company_cd = Customer.company_cd and " & vbCrLf
        ls_sql = ls_sql & "t_jutyu_h.Customer_id = Customer.Customer_id, t_jutyu_d " & vbCrLf
        ls_sql = ls_sql & "WHERE ( t_jutyu_h.company_cd = t_jutyu_d.company_cd ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.company_cd = ? ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.seikyu_print_flg = '0' ) " & vbCrLf
        ls_sql = ls_sql & "GROUP BY t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name, " & vbCrLf
        ls_sql = ls_sql & "t_jutyu_h.kenmei, t_jutyu_h.seikyu_yotei_dt " & vbCrLf
        ls_sql = ls_sql & "UNION ALL " & vbCrLf
        ' The second branch (union_no 2) adds one row per customer, labelled '小計', whose amount
        ' sums the same per-order totals, so a subtotal always equals the order rows above it.
        ls_sql = ls_sql & "SELECT 2, NULL, NULL, x.Customer_id, '小計', " & vbCrLf
        ls_sql = ls_sql & "'', NULL, sum(x.kingaku) " & vbCrLf
        ls_sql = ls_sql & "FROM (SELECT t_jutyu_h.Customer_id, sum(t_jutyu_d.amount) + max(t_jutyu_h.tax) kingaku " & vbCrLf
        ls_sql = ls_sql & "FROM t_jutyu_h LEFT OUTER JOIN Customer ON t_jutyu_h.company_cd = Customer.company_cd and " & vbCrLf
        ls_sql = ls_sql & "t_jutyu_h.Customer_id = Customer.Customer_id, t_jutyu_d " & vbCrLf
        ls_sql = ls_sql & "WHERE ( t_jutyu_h.company_cd = t_jutyu_d.company_cd ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.company_cd = ? ) and " & vbCrLf
        ls_sql = ls_sql & "( t_jutyu_h.seikyu_print_flg = '0' ) " & vbCrLf
        ls_sql = ls_sql & "GROUP BY t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name) x " & vbCrLf
        ls_sql = ls_sql & "GROUP BY x.Customer_id " & vbCrLf
        ' Sorting by column 4 (Customer_id) and then 1 (union_no) puts each customer's orders
        ' before that customer's subtotal row, which the row-span logic below relies on.
        ls_sql = ls_sql & "ORDER BY 4, 1, 2, 3"


        Dim dCn As New OleDb.OleDbConnection

        ' If the connection cannot be prepared the method leaves before the cursor changes, so the
        ' grid keeps its old contents.
        If Not cmn.modMSSSql.MSSSqlConnect(dCn, True) Then
            Exit Sub
        End If

        'カーソルを待機にする
        Me.Cursor = Cursors.WaitCursor

        Try
        Using cmd As New OleDb.OleDbCommand()
            cmd.Connection = dCn
            dCn.Open()
            cmd.CommandText = ls_sql
            ' OleDb binds ? placeholders by position, so these two values must be added in this
            ' order, one for each branch of the UNION.
            cmd.Parameters.AddWithValue("@company_cd1", ClsGloval.gs_company & "")
            cmd.Parameters.AddWithValue("@company_cd2", ClsGloval.gs_company & "")

            'fpのデータを初期化する
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Setting RowCount to 0 empties the grid, so a rerun never leaves rows from an earlier
            ' load.
            fps_list.RowCount = 0

            Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                Dim li_cnt As Integer = 0
                Dim li_group_st As Integer = 0
                Dim ldr_total_kinngaku As Decimal = 0

                ' With an empty result the grid stays empty and no total row is added.
                If dr.HasRows Then
                    fp_list.SuspendLayout()
                    Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    While dr.Read

                        model.AddRows(li_cnt, 1)
                        model.SetValue(li_cnt, 0, cmn.cmnModule.BlankCheckValue(dr.Item("Customer_name"), cmn.cmnModule.TypeS.Str)) 'お客様
                        ' A NULL jutyu_no turns into an empty string, which VB treats as equal to
                        ' Nothing, so subtotal rows get no button and leave columns 1, 5 and 6
                        ' blank.
                        If dr.Item("jutyu_no").ToString <> Nothing Then
                            Dim celltype As New FarPoint.Win.Spread.CellType.ButtonCellType
                            ' The order number is zero-padded to six digits, so 42 is shown as
                            ' "000042".
                            celltype.Text = Convert.ToInt64(dr.Item("jutyu_no")).ToString("000000")
                            celltype.ShadowSize = 3
                            fps_list.Cells(li_cnt, 1).CellType = celltype
                            model.SetValue(li_cnt, 1, Convert.ToInt64(dr.Item("jutyu_no")).ToString("000000"))
                            fps_list.Cells(li_cnt, 1).Locked = False
                        End If
                        If dr.Item("seikyu_yotei_dt").ToString <> Nothing Then
                            model.SetValue(li_cnt, 2, dr.Item("seikyu_yotei_dt"))
                        End If
                        model.SetValue(li_cnt, 3, cmn.cmnModule.BlankCheckValue(dr.Item("kenmei"), cmn.cmnModule.TypeS.Str)) '件名
                        model.SetValue(li_cnt, 4, Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(dr.Item("kingaku"), cmn.cmnModule.TypeS.Num))) '受注金額
                        If dr.Item("jutyu_no").ToString <> Nothing Then
                            model.SetValue(li_cnt, 5, dr.Item("jutyu_no"))
                        End If
                        If dr.Item("jutyu_reg_dt").ToString <> Nothing Then
                            model.SetValue(li_cnt, 6, dr.Item("jutyu_reg_dt"))
                        End If
                        '小計行
                        If dr.Item("union_no").ToString = "2" Then
                            ' Subtotal rows are shaded and bold, and the '小計' label in column 0
                            ' spans the four text columns, aligned right.
                            fps_list.Rows(li_cnt).BackColor = Color.WhiteSmoke
                            fps_list.Rows(li_cnt).Font = New Font("ＭＳ ゴシック", 11, FontStyle.Bold)
                            fps_list.Cells(li_cnt, 0).ColumnSpan = 4
                            fps_list.Cells(li_cnt, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                            ' The customer name cell at the group's first row is merged down over
                            ' that customer's order rows. For example, with orders in rows 0 and 1
                            ' and the subtotal in row 2, the span is 2 - 0 = 2.
                            fps_list.Cells(li_group_st, 0).RowSpan = li_cnt - li_group_st

                            ' The next customer's group starts on the row right after this
                            ' subtotal.
                            li_group_st = li_cnt + 1
                            '合計の更新
                            ldr_total_kinngaku = ldr_total_kinngaku + Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(dr.Item("kingaku"), cmn.cmnModule.TypeS.Num))
                        End If
                        li_cnt = li_cnt + 1
                    End While
                    ' The grand total is the sum of the subtotal amounts only, so each order is
                    ' counted exactly once.
                    model.AddRows(li_cnt, 1)
                    model.SetValue(li_cnt, 0, "合計")
                    model.SetValue(li_cnt, 4, ldr_total_kinngaku)

                    fps_list.Rows(li_cnt).BackColor = Color.Gainsboro
                    fps_list.Rows(li_cnt).Font = New Font("ＭＳ ゴシック", 11, FontStyle.Bold)
                    fps_list.Cells(li_cnt, 0).ColumnSpan = 4
                    fps_list.Cells(li_cnt, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        '後始末
        If dCn.State = ConnectionState.Open Then
            ' The Finally block closes and disposes the connection and restores the cursor, even
            ' if the query or the grid filling throws.
            dCn.Close()
        End If

        dCn.Dispose()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same full reload as on load.
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        ue_query()

    End Sub

    ''' <summary>
    ''' The mapping is registered for WhenAncestorOfFocused, so it applies while focus is anywhere
    ''' inside fp_list.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim map As New FarPoint.Win.Spread.InputMap
        'InputMapのインスタンスを取得
        map = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        'Enterキーに「動作なし」を登録
        map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Only the button in column 1 opens anything. The order key is read from the row's columns 5
    ''' and 6, not from the padded button text.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim index As Integer
        Dim ll_jutyu_no As Long
        Dim ldt_jutyu_reg_dt As Date

        index = e.Column
        Select Case index
            Case 1 '受注№
                ll_jutyu_no = Convert.ToInt64(fps_list.Cells(e.Row, 5).Value)
                ldt_jutyu_reg_dt = Convert.ToDateTime(fps_list.Cells(e.Row, 6).Value)

                ' The order form is shown modally and disposed once it closes. The list is not
                ' requeried afterwards.
                Dim frm As New Frm_jutyu
                frm.il_denno = ll_jutyu_no
                frm.idt_regdt = ldt_jutyu_reg_dt
                frm.ShowDialog()
                frm.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Clicks on row or column headers are ignored. Any other click makes the clicked row the
    ''' active row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Exit Sub
        ElseIf e.ColumnHeader = True Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hands the shared ClsGloval object out through the plugin interface.
    ''' </summary>
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the shared ClsGloval object with the value passed in by the plugin host.
    ''' </summary>
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

End Class
