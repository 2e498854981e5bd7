' Builds a form that totals customers, sales quantity, sales amount and flagged customers for a
' date range, either per KEN_DATA row or per BUNRUI_NAME group. It shows the totals in a
' spreadsheet grid with share formulas and a totals row, and draws a bar or pie graph from that
' grid. Date boxes, calendar popups, query radio buttons and tab switches all lead into ue_query.
' ue_query picks one of four SQL builders, runs the query, fills fps_tiku or fps_ken and then
' calls CreateGraph_GradientByZBars. Graph-option radios and grid clicks only call
' CreateGraph_GradientByZBars, which reads its values back from the grid, so the grid must be
' filled first. The module-level DataSet ds holds the last query result for the print button, and
' ClsGloval, set through the plugin interface, supplies the company code and season date.
Imports System.Text
Imports cmn
Imports ZedGraph

Public Class frm_kenbetu_syukei

    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Holds the last result loaded by ue_query. It starts with no tables, and cb_print_Click uses
    ''' that empty state to tell that nothing has been fetched yet.
    ''' </summary>
    Dim ds As DataSet = New DataSet

    ''' <summary>
    ''' Maximizes the form, switches the tabs to owner drawing, wires handlers onto child controls,
    ''' then sets the starting dates and runs the first query. InitialSetup must come before
    ''' ue_query, because ue_query parses the two date boxes and returns silently if they do not
    ''' hold dates.
    ''' </summary>
    Private Sub frm_kenbetu_syukei_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'フォームの大きさ設定
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        '******************************************************
        '対象TabのDrawModeプロパティをOwnerDrawFixedに設定する
        '******************************************************

        TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed


        'フォーム＞パネル＞コントロールに対するイベント追加
        Dim obj As Object
        Dim Type_name As String

        ' Controls are matched by the exact name of their runtime type, so a control whose class
        ' has any other name, even a subclass, gets no handler. Only direct children of the
        ' container are visited, which is why each group box gets its own loop.
        For Each obj In Me.Panel1.Controls

            Type_name = obj.GetType.Name

            Select Case Type_name

                Case "ExTextBox"

                    ' Edit boxes move focus on Enter and rerun the query once their value has been
                    ' validated, so a changed date refreshes both the grid and the graph.
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, AddressOf Me.conKeyPress
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).Validated, AddressOf Me.ExTextBox_Validated

                Case "DateTimePicker"

                    AddHandler DirectCast(obj, DateTimePicker).KeyPress, AddressOf Me.conKeyPress

                Case "Button"

                    AddHandler DirectCast(obj, Button).KeyPress, AddressOf Me.conKeyPress

                Case "RadioButton"

                    ' Radio buttons in Panel1 and grb_kijun change what is queried, so they go to
                    ' SetSearchButton, which goes back to the database.
                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf Me.SetSearchButton

            End Select

        Next

        'フォーム＞パネル＞グループボックス内コントロールに対するイベント追加

        For Each obj In Me.grb_kijun.Controls

            Type_name = obj.GetType.Name

            Select Case Type_name

                Case "ExTextBox"

                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, AddressOf Me.conKeyPress
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).Validated, AddressOf Me.ExTextBox_Validated

                Case "DateTimePicker"

                    AddHandler DirectCast(obj, DateTimePicker).KeyPress, AddressOf Me.conKeyPress

                Case "Button"

                    AddHandler DirectCast(obj, Button).KeyPress, AddressOf Me.conKeyPress

                Case "RadioButton"

                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf Me.SetSearchButton

            End Select

        Next

        ' Radio buttons in grb_graph, grb_okyaku and grb_tyumon only change how the loaded grid is
        ' drawn. They go to ChangeGraph, which redraws without querying.
        For Each obj In Me.grb_graph.Controls

            Type_name = obj.GetType.Name

            Select Case Type_name

                Case "RadioButton"

                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf Me.ChangeGraph

            End Select

        Next

        For Each obj In Me.grb_okyaku.Controls

            Type_name = obj.GetType.Name

            Select Case Type_name

                Case "RadioButton"

                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf Me.ChangeGraph

            End Select

        Next

        For Each obj In Me.grb_tyumon.Controls

            Type_name = obj.GetType.Name

            Select Case Type_name

                Case "RadioButton"

                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf Me.ChangeGraph

            End Select

        Next

        InitialSetup()

        ue_query()

    End Sub

    ''' <summary>
    ''' Turns Enter into forward tab navigation. SelectNextControl follows tab order, includes
    ''' nested controls and wraps past the last control, and the newly active edit or combo box then
    ''' has all its text selected so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        'エンターキー押下でタブする
        If e.KeyChar = ControlChars.Cr Then

            Dim r As Boolean = SelectNextControl(Me.ActiveControl, True, True, True, True)

            Dim type As String = Me.ActiveControl.GetType.Name

            'TextBoxの時は文末選択
            If type = "ExTextBox" Then

                DirectCast(Me.ActiveControl, TextBox).SelectAll()

            ElseIf type = "ComboBox" Then

                DirectCast(Me.ActiveControl, ComboBox).SelectAll()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Validated is raised when focus leaves an edit box, so a typed date is queried once when the
    ''' user moves on, not on every keystroke.
    ''' </summary>
    Private Sub ExTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        ue_query()

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio being cleared and for the one being set. Acting only when
    ''' the sender is checked runs one query per switch instead of two.
    ''' </summary>
    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As System.EventArgs)

        If DirectCast(sender, RadioButton).Checked Then

            ue_query()

        End If

    End Sub


    ''' <summary>
    ''' Redraws the graph from the grid without touching the database. Count and amount views set
    ''' both grids to ReadOnly, while share and ratio views use RowMode so a whole row can be
    ''' picked. The picked row decides which pie slice CreateGraph_GradientByZBars pulls out.
    ''' </summary>
    Private Sub ChangeGraph(ByVal sender As Object, ByVal e As System.EventArgs)

        If DirectCast(sender, RadioButton).Checked Then


            ' Only the sub-option that matches the chosen measure group changes the operation
            ' mode. The repeat view always uses RowMode because it is always drawn as a pie.
            If rb_tyumon.Checked Then

                If rb_tyumon_nin.Checked Or rb_tyumon_uri.Checked Then

                    fps_tiku.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                    fps_ken.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

                ElseIf rb_tyumon_nin_ritu.Checked Or rb_tyumon_uri_ritu.Checked Then

                    fps_tiku.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
                    fps_ken.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode

                End If


            ElseIf rb_okyaku.Checked Then

                If rb_okyaku_nin.Checked Then

                    fps_tiku.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                    fps_ken.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

                ElseIf rb_okyaku_nin_ritu.Checked Then

                    fps_tiku.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
                    fps_ken.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode

                End If

            ElseIf rb_repeat.Checked Then

                fps_tiku.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
                fps_ken.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode

            End If

            CreateGraph_GradientByZBars()
        End If

    End Sub

    ''' <summary>
    ''' Paints each tab header itself, since DrawMode is set to OwnerDrawFixed in Load. Each header
    ''' gets a filled background and its text centred both ways in the tab's bounds.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        'e.DrawItemは、対象のTabPage
        Dim tc As TabControl = DirectCast(sender, TabControl)


        'TabPageのテキストを取得する
        Dim s As String = tc.TabPages(e.Index).Text

        '文字列の描画に使うブラシを決定する 
        Dim foreBrush As System.Drawing.Brush
        Dim backBrush As System.Drawing.Brush
        ' The selected tab is drawn white on royal blue and the others gray on mint cream. These
        ' brushes come from the shared Brushes set and are not disposed here.
        If (e.State = DrawItemState.Selected) Then

            '選択されているタブページ
            foreBrush = System.Drawing.Brushes.White
            backBrush = System.Drawing.Brushes.RoyalBlue

        Else
            '選択されていないタブページ
            foreBrush = System.Drawing.Brushes.Gray
            backBrush = System.Drawing.Brushes.MintCream

        End If


        '文字列を描画する際のStringFormatオブジェクトを作成
        Dim sf As New System.Drawing.StringFormat()

        'Center
        sf.Alignment = System.Drawing.StringAlignment.Center

        '垂直方向中央揃え
        sf.LineAlignment = System.Drawing.StringAlignment.Center

        'TabPageの背景を塗りつぶす
        e.Graphics.FillRectangle(backBrush, e.Bounds)

        'TabPageの文字を描画するためのRectangleFオブジェクトを作成
        Dim rc As RectangleF = New RectangleF( _
                    e.Bounds.X, _
                    e.Bounds.Y, _
                    e.Bounds.Width, _
                    e.Bounds.Height)


        'TabPageの文字列を描画する
        e.Graphics.DrawString( _
            s, _
            e.Font, _
            foreBrush, _
            rc, _
            sf)


        'TabControlの最後のタブの右側の部分をコントロールの背景色で塗りつぶす
        Dim gr As Graphics = e.Graphics
        ' After the last tab is drawn, the strip from its right edge to the control's right edge
        ' is filled with the standard control colour. For example, with a 600-pixel-wide control
        ' and the last tab ending at 240, a 360-pixel-wide band of tab height is filled. The
        ' Graphics taken from the control handle and the solid brush are created here, so both are
        ' disposed right after use.
        If (e.Index = tc.TabCount - 1) Then

            Dim br As New System.Drawing.SolidBrush(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))

            Dim rct As System.Drawing.Rectangle = tc.GetTabRect(e.Index)
            gr = System.Drawing.Graphics.FromHwnd(tc.Handle)

            gr.FillRectangle(br, rct.Right, rct.Top, tc.Width - rct.Right, rct.Height)
            gr.Dispose()
            br.Dispose()

        End If


    End Sub

    ''' <summary>
    ''' This is the central refresh path. It parses the date range and builds SQL for the current
    ''' tab and data-source choice. It then loads the result into ds, rebuilds the matching grid
    ''' with per-row values, share formulas and a totals row, and redraws the graph.
    ''' </summary>
    Private Sub ue_query()

        Dim sqlbr As New StringBuilder

        ' Converts the formatted date box text back into a plain date string before CDate parses
        ' it.
        Dim cmn As New ExTextBoxs.Cls_Cmn
        Dim sdt As DateTime
        Dim edt As DateTime


        ' If either box does not yield a date, the exception ends the refresh quietly and the grid
        ' and graph keep their previous contents.
        Try
            sdt = CDate(cmn.RestoreFormatText(txt_sdt.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            edt = CDate(cmn.RestoreFormatText(txt_edt.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))

        Catch ex As Exception
            Return
        End Try

        ' Tab 0 lists BUNRUI_NAME groups into fps_tiku and tab 1 lists KEN_NAME rows into fps_ken.
        ' rb_irai selects the queries built on Buy, and otherwise the queries built on
        ' v_syohin_detail are used. On tab 0 the v_syohin_detail query also needs rb_todoke
        ' checked, while tab 1 takes it whenever rb_irai is off.
        Select Case TabControl1.SelectedIndex
            Case 0
                If rb_irai.Checked Then

                    ue_tikuSQL(sqlbr, sdt, edt)

                ElseIf rb_todoke.Checked Then

                    ue_tikuSQLTodoke(sqlbr, sdt, edt)

                End If

            Case 1
                If rb_irai.Checked Then

                    ue_KenSQL(sqlbr, sdt, edt)

                Else

                    ue_KenSQLTodoke(sqlbr, sdt, edt)

                End If

        End Select


        'データセット作成
        ds = New DataSet()

        Dim r As Boolean
        ' ds has just been replaced, so the previous result is gone before this query runs. A
        ' False result from MySqlSelect ends the refresh with the grid untouched.
        r = modMSSSql.MySqlSelect(sqlbr.ToString, ds, True)

        If r = False Then

            Return

        End If

        'データセット数
        Dim ncount As Long
        ncount = ds.Tables(0).Rows.Count

        ' With no rows the method exits before the grid is cleared, so the grid keeps its previous
        ' rows and the graph is not redrawn.
        If ncount <= 0 Then
            Exit Sub
        End If

        Dim sheet As New FarPoint.Win.Spread.SheetView

        ' The same tab index chooses the grid here and the name column below. It must match the
        ' tab the SQL was built for, because KEN_NAME is only selected by the tab 1 queries.
        Select Case TabControl1.SelectedIndex
            Case 0
                sheet = fps_tiku
            Case 1
                sheet = fps_ken
        End Select

        ' Moves the active cell back to the first row, which also decides the pie slice pulled out
        ' later. Setting RowCount to 0 then drops the previous rows before refilling.
        sheet.ActiveRowIndex = 0
        sheet.ActiveColumnIndex = 0
        sheet.RowCount = 0

        Dim rno As Long = 0

        For Each dr As DataRow In ds.Tables(0).Rows

            ' Rows are appended one at a time at index rno, so grid row rno (counting from 0) is
            ' spreadsheet row rno+1 in the formulas below.
            sheet.AddRows(CInt(rno), 1)

            Select Case TabControl1.SelectedIndex
                Case 0
                    sheet.Cells(CInt(rno), 0).Value = dr.Item("BUNRUI_NAME")
                Case 1
                    sheet.Cells(CInt(rno), 0).Value = dr.Item("KEN_NAME")
            End Select

            sheet.Cells(CInt(rno), 1).Value = dr.Item("ninzu")
            ' Column 2 holds this row's share of the total customer count. With 3 data rows, the
            ' first row gets "B1 / SUM(B1:B3)", and if B holds 10, 30 and 60 that gives 0.1. The
            ' range stops at ncount, which leaves out the totals row added after the loop. Columns
            ' 5 and 7 do the same for amount (E) and tokuninzu (G).
            sheet.Cells(CInt(rno), 2).Formula = "B" & (rno + 1).ToString() & " / SUM(B1:B" & ncount.ToString() & ")"
            sheet.Cells(CInt(rno), 3).Value = dr.Item("su")
            sheet.Cells(CInt(rno), 4).Value = dr.Item("amount")
            sheet.Cells(CInt(rno), 5).Formula = "E" & (rno + 1).ToString() & " / SUM(E1:E" & ncount.ToString() & ")"
            sheet.Cells(CInt(rno), 6).Value = dr.Item("tokuninzu")
            sheet.Cells(CInt(rno), 7).Formula = "G" & (rno + 1).ToString() & " / SUM(G1:G" & ncount.ToString() & ")"


            ' Column 8 holds the customer count divided by tokuninzu. When tokuninzu is 0, a plain
            ' 0 is stored instead of the formula so no division by zero is placed in the grid. For
            ' example, 12 customers over 48 gives 0.25, which the repeat pie shows as 25.
            If sheet.Cells(CInt(rno), 6).Value = 0 Then

                sheet.Cells(CInt(rno), 8).Value = 0

            Else
                sheet.Cells(CInt(rno), 8).Formula = "B" & (rno + 1).ToString() & " / G" & (rno + 1).ToString()

            End If

            rno += 1

        Next

        'データ行追加
        sheet.AddRows(CInt(rno), 1)


        '合計数式設定
        sheet.Cells(CInt(rno), 0).Value = "合計"
        ' After the loop rno equals the number of data rows, so the totals row sits at index
        ' ncount and sums rows 1 through ncount. With 3 data rows it is row index 3 holding
        ' "SUM(B1:B3)", and the share columns then total 1 whenever their column total is nonzero.
        sheet.Cells(CInt(rno), 1).Formula = "SUM(B1:B" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 2).Formula = "SUM(C1:C" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 3).Formula = "SUM(D1:D" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 4).Formula = "SUM(E1:E" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 5).Formula = "SUM(F1:F" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 6).Formula = "SUM(G1:G" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 7).Formula = "SUM(H1:H" & rno.ToString & ")"
        sheet.Cells(CInt(rno), 8).Formula = "SUM(I1:I" & rno.ToString & ")"

        ' The graph reads values back from the grid, so it can only be drawn after the rows and
        ' formulas above are in place.
        CreateGraph_GradientByZBars()


    End Sub

    ''' <summary>
    ''' Shows rb_hasou only when ClsGloval.ClsUnit.Hassou allows it. It starts the range at the
    ''' season date, ends it today, and empties both grids so nothing is graphed before the first
    ''' query.
    ''' </summary>
    Private Sub InitialSetup()
        '出荷表示するかどうか
        rb_hasou.Visible = ClsGloval.ClsUnit.Hassou
        'グローバル値を格納

        txt_sdt.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        txt_edt.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")

        fps_tiku.ActiveRowIndex = 0
        fps_tiku.ActiveColumnIndex = 0
        fps_tiku.RowCount = 0
        fps_ken.ActiveRowIndex = 0
        fps_ken.ActiveColumnIndex = 0
        fps_ken.RowCount = 0

    End Sub

    ''' <summary>
    ''' Builds the per-KEN_NAME query on Buy. Each KEN_DATA row gets four correlated subqueries
    ''' matched on KEN_NAME = Customer_add1: distinct customers (ninzu), summed syohin_amount1
    ''' (amount), summed syohin_su1 (su), and customers with send_flg '1' (tokuninzu). isnull turns
    ''' "no matching rows" into 0, so every grid cell is numeric.
    ''' </summary>
    Private Sub ue_KenSQL(ByRef sqlbr As StringBuilder, ByVal sdt As DateTime, ByVal edt As DateTime)
        ' Single quotes in the company code are doubled because the code is pasted inside SQL
        ' string literals.
        Dim company As String = Replace(ClsGloval.gs_company, "'", "''")
        sqlbr.AppendLine("    Select ID, KEN_NAME , BUNRUI_NAME, SORTNO, ")
        sqlbr.AppendLine("  isnull(( SELECT Count(distinct buy.customer_id)  ")
        sqlbr.AppendLine("   FROM Buy ")
        ' With rb_hasou checked, the customer count joins v_syohin_detail on Denno, den_toroku_dt
        ' and company_cd and filters on hasou_dt; otherwise it filters Buy on den_toroku_dt alone.
        ' The same switch is repeated for amount and su, so every figure in a row uses the same
        ' date column.
        If rb_hasou.Checked Then

            sqlbr.AppendLine("  , v_syohin_detail")
            sqlbr.AppendLine(" WHERE ( KEN_NAME = buy.Customer_add1 )  and ")

            sqlbr.AppendLine(" ( v_syohin_detail.Denno = Buy.Denno ) and   ")
            sqlbr.AppendLine(" ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
            sqlbr.AppendLine(" (v_syohin_detail.company_cd = buy.company_cd ) and ")
            ' Both dates are written as yyyy/MM/dd, and BETWEEN includes both ends of the range.
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') AND ")
        Else
            sqlbr.AppendLine("  WHERE ( KEN_NAME = buy.Customer_add1 )  and ")

            sqlbr.AppendLine(" 	(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') AND ")
        End If
        sqlbr.AppendLine(" 	(buy.company_cd = '" & company & "' )  ")
        sqlbr.AppendLine(" ),0) as ninzu,")

        sqlbr.AppendLine(" isnull(( SELECT Sum(syohin_amount1)  ")
        sqlbr.AppendLine("  FROM v_syohin_detail, Buy ")
        sqlbr.AppendLine("  WHERE (KEN_NAME = Buy.Customer_add1 ) and ")

        sqlbr.AppendLine(" ( v_syohin_detail.Denno = Buy.Denno ) and  ")
        sqlbr.AppendLine("  ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = buy.company_cd ) and ")
        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine(" 	(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")

        End If
        sqlbr.AppendLine(" ),0) as amount, ")

        sqlbr.AppendLine(" isnull(( SELECT Sum(syohin_su1)  ")
        sqlbr.AppendLine("   FROM v_syohin_detail, Buy ")
        sqlbr.AppendLine(" WHERE (KEN_NAME = Buy.Customer_add1 ) and ")

        sqlbr.AppendLine(" ( v_syohin_detail.Denno = Buy.Denno ) and  ")
        sqlbr.AppendLine(" ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
        sqlbr.AppendLine(" (v_syohin_detail.company_cd = buy.company_cd ) and")
        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = '" & company & "' ) and ")

        If rb_hasou.Checked Then
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine(" 	(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If

        sqlbr.AppendLine(" ),0) as su,")

        sqlbr.AppendLine(" isnull(( SELECT Count(*)  ")
        sqlbr.AppendLine("  FROM Customer ")
        sqlbr.AppendLine("  WHERE (KEN_NAME = Customer.Customer_add1 ) and ")

        sqlbr.AppendLine(" 	(customer.company_cd = '" & company & "' )  and ")

        sqlbr.AppendLine(" 	(customer.send_flg = '1' ) ")
        sqlbr.AppendLine(" ),0) as tokuninzu, m_company.company_name ")

        ' KEN_DATA is cross-joined with the m_company rows for the company so that company_name
        ' can be carried into each result row. company_name is in the GROUP BY so it can be
        ' selected next to the grouping columns.
        sqlbr.AppendLine("  FROM KEN_DATA, m_company ")

        sqlbr.AppendLine(" WHERE ( m_company.company_cd = '" & company & "' ) ")

        sqlbr.AppendLine(" GROUP BY KEN_NAME, ID, BUNRUI_NAME, SORTNO, m_company.company_name ")
        ' This ordering fixes the grid's row order, and through the grid the order of the bars and
        ' pie slices.
        sqlbr.AppendLine(" ORDER BY ID, SORTNO")

    End Sub

    ''' <summary>
    ''' Builds the per-BUNRUI_NAME query on Buy. KEN_DATA appears twice: the outer copy supplies the
    ''' groups, and each subquery's alias K gathers every KEN_DATA row with the same BUNRUI_NAME. A
    ''' group with two KEN_NAME rows therefore counts customers whose Customer_add1 matches either
    ''' of them.
    ''' </summary>
    Private Sub ue_tikuSQL(ByRef sqlbr As StringBuilder, ByVal sdt As DateTime, ByVal edt As DateTime)

        Dim company As String = Replace(ClsGloval.gs_company, "'", "''")
        sqlbr.AppendLine(" Select SORTNO, BUNRUI_NAME, ")
        sqlbr.AppendLine(" isnull(( SELECT Count(distinct buy.customer_id)   ")
        sqlbr.AppendLine("  FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("     Buy  ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine("  ,v_syohin_detail ")
            sqlbr.AppendLine(" WHERE ( K.KEN_NAME = Buy.Customer_add1 ) and ")
            ' This condition ties K to the outer group. Without it, each subquery would range over
            ' all of KEN_DATA and every group would show the grand total.
            sqlbr.AppendLine(" (K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

            sqlbr.AppendLine(" ( v_syohin_detail.Denno = Buy.Denno ) and   ")
            sqlbr.AppendLine(" ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
            sqlbr.AppendLine(" ( v_syohin_detail.company_cd = buy.company_cd) and ")
            sqlbr.AppendLine(" (v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') and ")

        Else
            sqlbr.AppendLine("  WHERE ( K.KEN_NAME = Buy.Customer_add1 ) and ")
            sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

            sqlbr.AppendLine("		(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') and ")

        End If
        sqlbr.AppendLine("		(buy.company_cd = '" & company & "') ")
        sqlbr.AppendLine(" ),0) as ninzu, ")

        sqlbr.AppendLine("isnull(( SELECT Sum(syohin_amount1)   ")
        sqlbr.AppendLine("  FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("      Buy  , ")
        sqlbr.AppendLine("     v_syohin_detail  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = Buy.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("		( v_syohin_detail.Denno = Buy.Denno ) and   ")
        sqlbr.AppendLine("      ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
        sqlbr.AppendLine("		( v_syohin_detail.company_cd = buy.company_cd) and ")
        sqlbr.AppendLine("		( buy.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine("		(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine("		(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If
        sqlbr.AppendLine("),0) as amount, ")

        sqlbr.AppendLine("isnull(( SELECT Sum(syohin_su1)   ")
        sqlbr.AppendLine("    FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("        Buy  , ")
        sqlbr.AppendLine("       v_syohin_detail  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = Buy.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("			( v_syohin_detail.Denno = Buy.Denno ) and   ")
        sqlbr.AppendLine("        ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and ")
        sqlbr.AppendLine("			( v_syohin_detail.company_cd = buy.company_cd) and ")
        sqlbr.AppendLine("			( buy.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine("			(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine("			(buy.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If
        sqlbr.AppendLine(" ),0) as su, ")

        sqlbr.AppendLine("isnull(( SELECT Count(*)   ")
        sqlbr.AppendLine("   FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("       Customer  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = Customer.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("		(customer.company_cd = '" & company & "' ) and ")

        sqlbr.AppendLine("		(customer.send_flg = '1' ) ")
        sqlbr.AppendLine("),0) as tokuninzu, m_company.company_name ")

        sqlbr.AppendLine("       FROM KEN_DATA, m_company  ")

        sqlbr.AppendLine(" WHERE ( m_company.company_cd = '" & company & "' ) ")
        ' This gives one row per group as long as a group's KEN_DATA rows share a single SORTNO.
        ' Differing SORTNO values give one row per pair, and each of those rows carries the whole
        ' group's figures.
        sqlbr.AppendLine("GROUP BY BUNRUI_NAME, SORTNO, m_company.company_name ")
        sqlbr.AppendLine("ORDER BY SORTNO ")

    End Sub

    ''' <summary>
    ''' Same shape as ue_KenSQL, but it reads v_syohin_detail alone, using its own Customer_add1,
    ''' customer_id and company_cd. tokuninzu counts customers with receive_flg '1' instead of
    ''' send_flg.
    ''' </summary>
    Private Sub ue_KenSQLTodoke(ByRef sqlbr As StringBuilder, ByVal sdt As DateTime, ByVal edt As DateTime)
        Dim company As String = Replace(ClsGloval.gs_company, "'", "''")
        sqlbr.AppendLine("    Select ID, KEN_NAME , BUNRUI_NAME, SORTNO, ")
        sqlbr.AppendLine("  isnull(( SELECT Count(distinct v_syohin_detail.customer_id)  ")
        sqlbr.AppendLine("   FROM v_syohin_detail ")

        sqlbr.AppendLine(" WHERE ( KEN_NAME = v_syohin_detail.Customer_add1 )  and ")

        ' rb_hasou switches the filter between the hasou_dt and den_toroku_dt columns of
        ' v_syohin_detail, with no join to Buy in either case.
        If rb_hasou.Checked Then
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') AND ")
        Else
            sqlbr.AppendLine(" 	(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') AND ")
        End If
        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = '" & company & "' )  ")
        sqlbr.AppendLine(" ),0) as ninzu,")

        sqlbr.AppendLine(" isnull(( SELECT Sum(syohin_amount1)  ")
        sqlbr.AppendLine("  FROM v_syohin_detail ")
        sqlbr.AppendLine("  WHERE (KEN_NAME = v_syohin_detail.Customer_add1 ) and ")

        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine(" 	(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")

        End If
        sqlbr.AppendLine(" ),0) as amount, ")

        sqlbr.AppendLine(" isnull(( SELECT Sum(syohin_su1)  ")
        sqlbr.AppendLine("   FROM v_syohin_detail ")
        sqlbr.AppendLine(" WHERE (KEN_NAME = v_syohin_detail.Customer_add1 ) and ")

        sqlbr.AppendLine(" 	(v_syohin_detail.company_cd = '" & company & "' ) and ")

        If rb_hasou.Checked Then
            sqlbr.AppendLine(" 	(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine(" 	(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If

        sqlbr.AppendLine(" ),0) as su,")

        sqlbr.AppendLine(" isnull(( SELECT Count(*)  ")
        sqlbr.AppendLine("  FROM Customer ")
        sqlbr.AppendLine("  WHERE (KEN_NAME = Customer.Customer_add1 ) and ")

        sqlbr.AppendLine(" 	(customer.company_cd = '" & company & "' )  and ")

        sqlbr.AppendLine(" 	(customer.receive_flg = '1' ) ")
        sqlbr.AppendLine(" ),0) as tokuninzu, m_company.company_name ")

        sqlbr.AppendLine("  FROM KEN_DATA, m_company ")

        sqlbr.AppendLine(" WHERE ( m_company.company_cd = '" & company & "' ) ")

        sqlbr.AppendLine(" GROUP BY KEN_NAME, ID, BUNRUI_NAME, SORTNO, m_company.company_name")
        sqlbr.AppendLine(" ORDER BY ID, SORTNO")

    End Sub

    ''' <summary>
    ''' Group version of ue_KenSQLTodoke. It uses the same K self-match on BUNRUI_NAME as
    ''' ue_tikuSQL, so each group sums all of its KEN_NAME rows.
    ''' </summary>
    Private Sub ue_tikuSQLTodoke(ByRef sqlbr As StringBuilder, ByVal sdt As DateTime, ByVal edt As DateTime)

        Dim company As String = Replace(ClsGloval.gs_company, "'", "''")
        sqlbr.AppendLine(" Select SORTNO, BUNRUI_NAME, ")
        sqlbr.AppendLine(" isnull(( SELECT Count(distinct v_syohin_detail.customer_id)   ")
        sqlbr.AppendLine("  FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("     v_syohin_detail ")
        sqlbr.AppendLine(" WHERE ( K.KEN_NAME = v_syohin_detail.Customer_add1 ) and ")

        sqlbr.AppendLine(" (K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine(" (v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') and ")
        Else
            sqlbr.AppendLine("		(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') and ")
        End If
        sqlbr.AppendLine("		(v_syohin_detail.company_cd = '" & company & "') ")
        sqlbr.AppendLine(" ),0) as ninzu, ")

        sqlbr.AppendLine("isnull(( SELECT Sum(syohin_amount1)   ")
        sqlbr.AppendLine("  FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("     v_syohin_detail  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = v_syohin_detail.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("		( v_syohin_detail.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine("		(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine("		(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If
        sqlbr.AppendLine("),0) as amount, ")

        sqlbr.AppendLine("isnull(( SELECT Sum(syohin_su1)   ")
        sqlbr.AppendLine("    FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("       v_syohin_detail  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = v_syohin_detail.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("			( v_syohin_detail.company_cd = '" & company & "' ) and ")
        If rb_hasou.Checked Then
            sqlbr.AppendLine("			(v_syohin_detail.hasou_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        Else
            sqlbr.AppendLine("			(v_syohin_detail.den_toroku_dt between '" & sdt.ToString("yyyy/MM/dd") & "' and '" & edt.ToString("yyyy/MM/dd") & "') ")
        End If
        sqlbr.AppendLine(" ),0) as su, ")

        sqlbr.AppendLine("isnull(( SELECT Count(*)   ")
        sqlbr.AppendLine("   FROM KEN_DATA as K,    ")
        sqlbr.AppendLine("       Customer  ")
        sqlbr.AppendLine("  WHERE ( K.KEN_NAME = Customer.Customer_add1 ) and ")
        sqlbr.AppendLine("		(K.BUNRUI_NAME = KEN_DATA.BUNRUI_NAME ) and ")

        sqlbr.AppendLine("		(customer.company_cd = '" & company & "' ) and ")

        sqlbr.AppendLine("		(customer.receive_flg = '1' ) ")
        sqlbr.AppendLine("),0) as tokuninzu, m_company.company_name ")

        sqlbr.AppendLine("       FROM KEN_DATA, m_company  ")

        sqlbr.AppendLine(" WHERE ( m_company.company_cd = '" & company & "' ) ")
        sqlbr.AppendLine("GROUP BY BUNRUI_NAME, SORTNO, m_company.company_name ")
        sqlbr.AppendLine("ORDER BY SORTNO ")

    End Sub


    '**********************************************************
    ' [2グラフ操作]
    'グラデーションまるい軸
    '**********************************************************

    Private Sub CreateGraph_GradientByZBars()


        pnl_graph.ResumeLayout(False)

        ' Builds a new chart control on every call. The panel's old controls are copied into an
        ' array, the panel is cleared, and each old control is disposed, so disposal never runs
        ' while the live collection is being walked. With an empty panel the array has no elements
        ' and nothing is disposed.
        Dim oldCtrls(pnl_graph.Controls.Count - 1) As Control
        pnl_graph.Controls.CopyTo(oldCtrls, 0)
        pnl_graph.Controls.Clear()
        For Each oldCtrl As Control In oldCtrls
            oldCtrl.Dispose()
        Next

        Dim zg1 As ZedGraphControl = New ZedGraphControl()
        Dim myPane As GraphPane = zg1.GraphPane


        '/////////////////////////////////////////////////////////////////////////////////////

        ' Remove all previous simbols
        '--------------------------------------------------------------------------------------
        myPane.GraphObjList.Clear()

        ' Remove all the lines
        myPane.CurveList.Clear()

        ' Disabilita la visualizzazione del titolo
        myPane.Title.IsVisible = False


        '軸の仕様
        '----------------------------------------------
        If rb_tyumon.Checked Then

            ' The Y-axis title follows the chosen measure: a count, a sales amount, or a
            ' percentage for every share or ratio view.
            If rb_tyumon_nin.Checked Then

                myPane.YAxis.Title.Text = "人数"


            ElseIf rb_tyumon_nin_ritu.Checked Or rb_tyumon_uri_ritu.Checked Then

                myPane.YAxis.Title.Text = "パーセント"

            ElseIf rb_tyumon_uri.Checked Then

                myPane.YAxis.Title.Text = "売上金額"

            End If


        ElseIf rb_okyaku.Checked Then

            If rb_okyaku_nin.Checked Then

                myPane.YAxis.Title.Text = "人数"


            ElseIf rb_okyaku_nin_ritu.Checked Then

                myPane.YAxis.Title.Text = "パーセント"

            End If

        ElseIf rb_repeat.Checked Then

            myPane.YAxis.Title.Text = "パーセント"

        End If

        ' The X-axis title follows the tab, matching whether the rows are groups or single
        ' KEN_NAME entries.
        Select Case TabControl1.SelectedIndex
            Case 0
                myPane.XAxis.Title.Text = "地区"
            Case 1
                myPane.XAxis.Title.Text = "県"

        End Select



        ' The chart area shades from white to light blue and the outer pane from white to light
        ' yellow, both at 45 degrees.
        myPane.Chart.Fill = New Fill(Color.White, Color.FromArgb(220, 220, 255), 45.0F)

        ' 軸の背景に白からアクアへのグラデーション
        ' ペインに白から黄色へのグラデーション
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        Dim xlist As New PointPairList
        Dim y As Double
        Dim i As Integer
        Dim ylist As List(Of Double) = New List(Of Double)
        Dim ylabellist As List(Of String) = New List(Of String)
        Dim p() As PieItem = Nothing

        'データグリッドのデータを入れる

        Dim rowcount As Long = 0

        Select Case TabControl1.SelectedIndex
            Case 0
                ' Values are read from the grid rather than from ds, and the totals row is skipped
                ' because RowCount - 2 is the last data row index. With 3 data rows plus totals,
                ' RowCount is 4, rowcount is 2 and i runs from 0 to 2. An empty grid gives -2, so
                ' the loop does not run.
                rowcount = fps_tiku.RowCount - 2
            Case 1
                rowcount = fps_ken.RowCount - 2
        End Select
        For i = 0 To CInt(rowcount)

            ' Each point is placed at x = i + 1, so data row 0 sits at x 1, which lines up with
            ' the text labels set later.
            y = CDbl(i + 1)
            Dim value As Double

            Select Case TabControl1.SelectedIndex
                Case 0

                    Try

                        ' The grid column depends on the view: customer count 1, its share 2,
                        ' amount 4, amount share 5, tokuninzu 6, its share 7, repeat ratio 8.
                        ' Share and ratio cells hold fractions and are scaled by 100, so 0.25
                        ' becomes 25.
                        If rb_tyumon.Checked Then
                            If rb_tyumon_nin.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 1).Value)
                            ElseIf rb_tyumon_nin_ritu.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 2).Value * 100)
                            ElseIf rb_tyumon_uri.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 4).Value)
                            ElseIf rb_tyumon_uri_ritu.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 5).Value * 100)
                            End If
                        ElseIf rb_okyaku.Checked Then
                            If rb_okyaku_nin.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 6).Value)
                            ElseIf rb_okyaku_nin_ritu.Checked Then
                                value = CDbl(fps_tiku.Cells(i, 7).Value * 100)
                            End If
                        ElseIf rb_repeat.Checked Then
                            value = CDbl(fps_tiku.Cells(i, 8).Value * 100)

                        End If
                    Catch ex As Exception
                        ' A cell that cannot be multiplied or converted to Double is plotted as 0
                        ' instead of stopping the redraw.
                        value = 0
                    End Try

                    ' The row's name cell becomes both the x-axis text label and the pie slice
                    ' label, kept in the same order as the values.
                    ylabellist.Add(CStr(fps_tiku.Cells(i, 0).Value))

                Case 1

                    Try

                        If rb_tyumon.Checked Then
                            If rb_tyumon_nin.Checked Then
                                value = CDbl(fps_ken.Cells(i, 1).Value)
                            ElseIf rb_tyumon_nin_ritu.Checked Then
                                value = CDbl(fps_ken.Cells(i, 2).Value * 100)
                            ElseIf rb_tyumon_uri.Checked Then
                                value = CDbl(fps_ken.Cells(i, 4).Value)
                            ElseIf rb_tyumon_uri_ritu.Checked Then
                                value = CDbl(fps_ken.Cells(i, 5).Value * 100)
                            End If
                        ElseIf rb_okyaku.Checked Then
                            If rb_okyaku_nin.Checked Then
                                value = CDbl(fps_ken.Cells(i, 6).Value)
                            ElseIf rb_okyaku_nin_ritu.Checked Then
                                value = CDbl(fps_ken.Cells(i, 7).Value * 100)
                            End If
                        ElseIf rb_repeat.Checked Then
                            value = CDbl(fps_ken.Cells(i, 8).Value * 100)

                        End If
                    Catch ex As Exception
                        value = 0
                    End Try

                    ylabellist.Add(CStr(fps_ken.Cells(i, 0).Value))

            End Select

            xlist.Add(y, value)
            ylist.Add(value)
        Next

        'グラデーションを行う色を設定する
        Dim c() As System.Drawing.Color = _
            New System.Drawing.Color() _
            {Color.Red, Color.Yellow, Color.Green, _
                          Color.Blue, Color.Purple}

        '５段階チャートパターン（３種類）


        ''棒グラフ追加
        If rb_tyumon.Checked Then


            ' Count and amount views draw bars, while share and ratio views draw pie slices from
            ' the same value and label lists. A view with no matching radio adds no curve at all.
            If rb_tyumon_nin.Checked Or rb_tyumon_uri.Checked Then

                Dim bar As BarItem = myPane.AddBar("", xlist, Color.Blue)
                ' The five colours are blended along the x axis. With RangeMin 0 and RangeMax 49,
                ' each bar's x position is mapped onto the red-to-purple scale, so bar 1 is near
                ' red and a bar at x 25 lands near the middle colour.
                bar.Bar.Fill = New Fill(c)

                '5段階のパターン（塗り潰し）
                bar.Bar.Fill.Type = FillType.GradientByX
                bar.Bar.Fill.RangeMin = 0
                bar.Bar.Fill.RangeMax = 49

            ElseIf rb_tyumon_nin_ritu.Checked Or rb_tyumon_uri_ritu.Checked Then

                ' Create some pie slices
                p = myPane.AddPieSlices(ylist.ToArray, ylabellist.ToArray)

            End If


        ElseIf rb_okyaku.Checked Then


            If rb_okyaku_nin.Checked Then

                Dim bar As BarItem = myPane.AddBar("", xlist, Color.Blue)

                bar.Bar.Fill = New Fill(c)


                '5段階のパターン（塗り潰し）
                bar.Bar.Fill.Type = FillType.GradientByX


                bar.Bar.Fill.RangeMin = 0
                bar.Bar.Fill.RangeMax = 49


            ElseIf rb_okyaku_nin_ritu.Checked Then

                p = myPane.AddPieSlices(ylist.ToArray, ylabellist.ToArray)

            End If

        ElseIf rb_repeat.Checked Then

            p = myPane.AddPieSlices(ylist.ToArray, ylabellist.ToArray)

        End If


        ' p is set only when pie slices were added, so bar views skip this block.
        If Not p Is Nothing Then

            ' Move the first slice from the center
            Select Case TabControl1.SelectedIndex
                Case 0
                    ' The grid's active row chooses the slice pushed 30 out from the centre. The
                    ' length check skips this when the active row is past the last slice, such as
                    ' the totals row at index n with only n slices.
                    If fps_tiku.ActiveRowIndex < p.Length Then p(fps_tiku.ActiveRowIndex).Displacement = 30
                Case 1
                    If fps_ken.ActiveRowIndex < p.Length Then p(fps_ken.ActiveRowIndex).Displacement = 30
            End Select

            For Each myCurve As PieItem In p

                ' Each slice is filled with a gradient along x instead of a flat colour.
                myCurve.Fill.Type = FillType.GradientByX

            Next

        End If

        ' Refine the axis style
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        ' The axis is switched to text so the bar positions 1 to n show the row names from
        ' ylabellist instead of numbers.
        myPane.XAxis.Scale.TextLabels = ylabellist.ToArray
        myPane.XAxis.Type = AxisType.Text


        myPane.Legend.IsVisible = False

        ' AxisChange recalculates the axis ranges from the curves just added, so the scales fit
        ' the new data before the control is docked into the panel.
        zg1.AxisChange()

        zg1.Dock = DockStyle.Fill
        pnl_graph.Controls.Add(zg1)


        pnl_graph.ResumeLayout(True)

    End Sub


    ''' <summary>
    ''' ユーザープロパティ(読取)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue

        Get

            ' Returns the shared settings object held by the form, so the plugin host can read
            ' back what SetValue supplied.
            Return ClsGloval

        End Get

    End Property

    ''' <summary>
    ''' ユーザープロパティ(書込)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue

        ' DirectCast throws InvalidCastException if the host passes anything other than a
        ' cls.Cls_GlovalValiable. InitialSetup and every query read ClsGloval, so the value set
        ' here decides their company code, season date and the visibility of rb_hasou.
        ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)


    End Sub

    ''' <summary>
    ''' Opens a new calendar window, not modal, under the start date box. When the box text parses
    ''' as a date, the calendar starts on it; a parse failure is ignored and the calendar keeps its
    ''' own default. The chosen day comes back through Click_day into ukedates.
    ''' </summary>
    Private Sub cb_dts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_dts.Click


        Dim mform As New cmn.Frm_Calendar

        If txt_sdt.Text <> "" Then
            Try
                mform.idt_selectDate = CDate(txt_sdt.Text)
            Catch ex As Exception
            End Try
        End If

        ' The point (0, 25) is in the box's own coordinates; converted to screen coordinates, it
        ' puts the popup 25 pixels below the box's top-left corner.
        mform.Location = txt_sdt.PointToScreen(New Point(0, 25))
        AddHandler mform.Click_day, AddressOf Me.ukedates
        mform.Show()

    End Sub

    Private Sub ukedates(ByVal dt As Date)

        ' Setting Text from code does not raise Validated, so the query is rerun here directly.
        txt_sdt.Text = dt.ToString("yyyy/MM/dd")
        ue_query()

    End Sub


    ''' <summary>
    ''' End-date counterpart of cb_dts_Click: the chosen day comes back through ukedatee into
    ''' txt_edt.
    ''' </summary>
    Private Sub cb_dte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_dte.Click

        Dim mform As New cmn.Frm_Calendar

        If txt_edt.Text <> "" Then
            Try
                mform.idt_selectDate = CDate(txt_edt.Text)
            Catch ex As Exception
            End Try
        End If

        mform.Location = txt_edt.PointToScreen(New Point(0, 25))
        AddHandler mform.Click_day, AddressOf Me.ukedatee
        mform.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As Date)

        ' As in ukedates, the text is written in yyyy/MM/dd form and the query is rerun directly,
        ' since no Validated event follows.
        txt_edt.Text = dt.ToString("yyyy/MM/dd")
        ue_query()

    End Sub

    Private Sub rb_tyumon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_tyumon.CheckedChanged

        ' Only the sub-option group for the chosen measure is enabled. These handlers change
        ' Enabled only and leave redrawing to ChangeGraph.
        If rb_tyumon.Checked Then
            Me.grb_okyaku.Enabled = False
            Me.grb_tyumon.Enabled = True
        End If

    End Sub

    Private Sub rb_okyaku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_okyaku.CheckedChanged

        If rb_okyaku.Checked Then
            Me.grb_okyaku.Enabled = True
            Me.grb_tyumon.Enabled = False
        End If

    End Sub

    Private Sub rb_repeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_repeat.CheckedChanged
        ' The repeat view has no sub-options, so both sub-option groups are disabled.
        If rb_repeat.Checked Then
            Me.grb_okyaku.Enabled = False
            Me.grb_tyumon.Enabled = False
        End If

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Sends the last query result to a preview form. The check relies on ds having no tables until
    ''' ue_query has loaded it. The preview gets ClsGloval, a fixed title, a list name for the
    ''' current tab and ds, and is shown modally and disposed after it closes.
    ''' </summary>
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click


        'データを取得してないときは処理を抜ける
        If ds.Tables.Count <= 0 Then
            Exit Sub
        End If


        Dim Form2 As New Frm_Preview

        Form2.SetValue(ClsGloval)
        Form2.w_title = "県別発送者一覧表"
        ' The list name follows the current tab. Switching tabs reruns ue_query, so ds is normally
        ' loaded for the tab being shown.
        Select Case TabControl1.SelectedIndex
            Case 0
                Form2.list_name = "KenbetuBunrui"
            Case 1
                Form2.list_name = "KenbetuKen"

        End Select

        Form2.ds = ds

        Form2.ShowDialog()

        Form2.Dispose()

    End Sub

    ''' <summary>
    ''' Header clicks are ignored. A data cell click makes its row the active row of fps_tiku, and
    ''' the redraw then pushes that row's pie slice out from the centre.
    ''' </summary>
    Private Sub FpSpread1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick


        'ヘッダーが選択された場合何もしない
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub

        fps_tiku.ActiveRowIndex = e.Row

        CreateGraph_GradientByZBars()


    End Sub

    ''' <summary>
    ''' Same as FpSpread1_CellClick, but for fps_ken.
    ''' </summary>
    Private Sub FpSpread2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread2.CellClick


        'ヘッダーが選択された場合何もしない
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub

        fps_ken.ActiveRowIndex = e.Row

        CreateGraph_GradientByZBars()


    End Sub
    'スプレッドの選択が変わった時に実行
    Private Sub FpSpread1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpSpread1.SelectionChanged, FpSpread2.SelectionChanged

        ' Any selection change in either grid triggers a redraw. The graph always follows the
        ' current tab, whichever grid raised the event.
        CreateGraph_GradientByZBars()

    End Sub


    ''' <summary>
    ''' Switching tabs reruns the query, so the newly shown grid and the graph reflect the current
    ''' date range and options.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ue_query()

    End Sub


End Class
