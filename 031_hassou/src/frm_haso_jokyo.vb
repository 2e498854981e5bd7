' Shows a shipping-status summary for a date range, either per product grouped by category or per
' requester. Load wires Enter-key navigation, fills the dates and category combo through
' InitialSetup, then runs ue_query. ue_query checks the dates, builds SQL in CreateSQL, fills the
' shared ds and lays out the grid with category subtotals and a frozen grand-total row. Count
' cells drawn as buttons open a detail form through fp_list_ButtonClicked, and cb_print_Click
' hands the same ds to a print preview. Switching the radio buttons changes the column layout and
' empties both the grid and ds, so the user must search again.
Imports System.Text
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports cmn
''' <summary>
''' Implements the host's plugin interface, through which the host hands in and reads back the
''' shared ClsGloval object.
''' </summary>
Public Class frm_haso_jokyo
    Implements cls.If_plugin
    ''' <summary>
    ''' Filled in Load by GetSelectionColor and applied to the grid's selection colors.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color()
    Dim gs_selectbackcolor As Color = New Color()
    ''' <summary>
    ''' Category codes kept in the same order as the cmb_syobun items, so a combo index picks its
    ''' code here; index 0 is the blank "no filter" entry.
    ''' </summary>
    Private SyobunList As New List(Of String)
    ''' <summary>
    ''' Result of the last ue_query run; cb_print_Click reads it, and both radio handlers clear it.
    ''' </summary>
    Dim ds As DataSet
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' InitialSetup must run before ue_query, because the query reads the date boxes and the
    ''' category combo that InitialSetup fills.
    ''' </summary>
    Private Sub frm_haso_jokyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If


        WindowState = FormWindowState.Maximized
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        '入力項目にキーイベント追加
        For Each con As Object In Panel2.Controls
            ' Dispatches on the exact runtime type name, so only controls whose type is named
            ' exactly one of these three get the Enter handler.
            Select Case con.GetType().Name
                Case "ExTextBox"
                    Dim dam As ExTextBoxs.ExTextBox = CType(con, ExTextBoxs.ExTextBox)
                    AddHandler dam.KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    Dim dam As DateTimePicker = CType(con, DateTimePicker)
                    AddHandler dam.KeyPress, AddressOf conKeyPress
                Case "Button"
                    Dim dam As Button = CType(con, Button)
                    AddHandler dam.KeyPress, AddressOf conKeyPress
            End Select
        Next

        InitialSetup()
        ue_query()

        txt_dts.Select()

    End Sub
    ''' <summary>
    ''' On Enter, moves focus to the next tab stop, wrapping past the last one and including nested
    ''' controls. It then selects all text in the new control so that typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'エンターキーだったら
        If e.KeyChar = Chr(13) Then
            'エンターキーで移動
            Dim mov As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            'すべて選択
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
            End Select
        End If

    End Sub

    Private Sub InitialSetup()

        ' #12:00:00 AM# is the default Date value; when the season date is unset, both date boxes
        ' keep whatever text they already hold.
        If ClsGloval.gdt_season = #12:00:00 AM# Then
        Else
            txt_dts.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            txt_dte.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        '隠し列
        fps_list.Columns(5).Visible = False
        ' Hidden columns: 5 holds the code used by the button handler, and 6 to 8 hold raw counts
        ' that the subtotal SUM formulas read as columns G, H and I.
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False

        '商品分類コンボ
        GetSyohin_bun()
    End Sub

    ''' <summary>
    ''' Parses both dates, stopping with a message and focus on the bad box if either fails. It then
    ''' queries, and writes one row per record with a count above zero, a subtotal row at each
    ''' category change, and a grand total.
    ''' </summary>
    Private Sub ue_query()
        Dim ldt_s As DateTime
        Dim ldt_e As DateTime
        Dim lo_cmn As New ExTextBoxs.Cls_Cmn
        Try
            ' Any exception from RestoreFormatText or the DateTime conversion counts as an invalid
            ' date.
            ldt_s = Convert.ToDateTime(lo_cmn.RestoreFormatText(txt_dts.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.None Or ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
        Catch ex As Exception
            MessageBox.Show("日付の指定が正しくありません。")
            txt_dts.Select()
            Exit Sub
        End Try
        Try
            ldt_e = Convert.ToDateTime(lo_cmn.RestoreFormatText(txt_dte.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.None Or ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
        Catch ex As Exception
            MessageBox.Show("日付の指定が正しくありません。")
            txt_dte.Select()
            Exit Sub
        End Try

        Dim lsb_sql As New StringBuilder
        '品種別商品ごとのデータ
        lsb_sql = CreateSQL(ldt_s, ldt_e)


        fps_list.RowCount = 0
        ' A new DataSet is made on every search, so ds never mixes results from two searches.
        ds = New DataSet
        'データ取得
        If MySqlSelect(lsb_sql.ToString, ds, True) = False Then Exit Sub
        ' The grid is emptied before the query, so an empty or failed search leaves it empty.
        If ds.Tables(0).Rows.Count <= 0 Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        ' idx is the next grid row, ls_bun the current category name, Idx_bun the first grid row
        ' of that category, li_count its data rows, and ll_c, ll_d, ll_e the grand totals.
        Dim idx As Integer = 0
        Dim ls_bun As String = ""
        Dim Idx_bun As Integer = 0
        Dim li_count As Integer = 0
        Dim ll_c As Long = 0
        Dim ll_d As Long = 0
        Dim ll_e As Long = 0
        fp_list.SuspendLayout()
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim ll_a As Long = 0
            Dim ll_b As Long = 0
            Dim ll_f As Long = 0
            ' A SUM over no rows comes back as DBNull, which CLng cannot convert; the Catch turns
            ' that, or any bad value, into 0.
            Try
                ll_a = CLng(dr.Item("print_mae"))
            Catch ex As Exception
                ll_a = 0
            End Try

            Try
                ll_b = CLng(dr.Item("print_ato"))
            Catch ex As Exception
                ll_b = 0
            End Try
            Try
                ll_f = CLng(dr.Item("hasouzumi"))
            Catch ex As Exception
                ll_f = 0
            End Try
            ' Totals are added before the zero check, but a skipped row adds only zeros.
            ll_c = ll_a + ll_c
            ll_d = ll_b + ll_d
            ll_e = ll_f + ll_e
            'ゼロ除外
            If ll_b = 0 And ll_a = 0 And ll_f = 0 Then
                Continue For
            End If

            ' Each kept record first gets one new row at idx.
            fps_list.AddRows(idx, 1)
            If idx = 0 Then
                fps_list.Cells(idx, 0).Value = BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str).ToString
                ls_bun = BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str).ToString
                Idx_bun = 0
                li_count = (li_count + 1)
            Else
                ' On a category change, a second row is inserted at idx, pushing the just-added
                ' data row down to idx+1. The previous category's subtotal goes in row idx, then
                ' idx moves on and a new group starts with li_count 1. In requester mode the SQL
                ' gives every row the same constant hinsyu_name, so this branch never runs.
                If ls_bun <> BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str).ToString Then
                    fps_list.AddRows(idx, 1)
                    ' The category name cell is merged down over its data rows plus the subtotal
                    ' row.
                    fps_list.Cells(Idx_bun, 0).RowSpan = li_count + 1
                    fps_list.Rows(idx).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
                    fps_list.Rows(idx).BackColor = Color.LightSkyBlue
                    fps_list.Cells(idx, 1).Value = ls_bun.ToString + " 計"
                    ' Formula rows are 1-based. Example: a group in rows 0 to 2 with its subtotal
                    ' at idx 3 gives SUM(G1:G3), summing hidden column 6 for those three rows.
                    fps_list.Cells(idx, 2).Formula = "SUM(G" + (Idx_bun + 1).ToString + ":G" + idx.ToString + ")"
                    fps_list.Cells(idx, 3).Formula = "SUM(H" + (Idx_bun + 1).ToString + ":H" + idx.ToString + ")"
                    fps_list.Cells(idx, 4).Formula = "SUM(I" + (Idx_bun + 1).ToString + ":I" + idx.ToString + ")"
                    fps_list.Rows(idx).Locked = True
                    idx = idx + 1
                    fps_list.Cells(idx, 0).Value = BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str).ToString
                    li_count = 1
                    Idx_bun = idx

                Else
                    li_count = (li_count + 1)
                End If
                ls_bun = BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str).ToString
            End If
            fps_list.Cells(idx, 1).Value = dr.Item("syohin_name")
            ' Nonzero counts are shown as buttons whose text is the formatted number, and zero
            ' cells are locked. The cell's own value is never set, so the sums read the hidden raw
            ' columns instead.
            If Convert.ToDecimal(BlankCheckValue(dr.Item("print_mae"), TypeS.Num)) <> 0 Then
                Dim bst_button As ButtonCellType = New ButtonCellType()
                bst_button.Text = Convert.ToDecimal(BlankCheckValue(dr.Item("print_mae"), TypeS.Num)).ToString("#,##0")
                bst_button.ShadowSize = 3
                fps_list.Cells(idx, 2).CellType = bst_button
            Else
                fps_list.Cells(idx, 2).Locked = True
            End If
            If Convert.ToDecimal(BlankCheckValue(dr.Item("print_ato"), TypeS.Num)) <> 0 Then
                Dim bst_button As ButtonCellType = New ButtonCellType()
                bst_button.Text = Convert.ToDecimal(BlankCheckValue(dr.Item("print_ato"), TypeS.Num)).ToString("#,##0")
                bst_button.ShadowSize = 3
                fps_list.Cells(idx, 3).CellType = bst_button
            Else
                fps_list.Cells(idx, 3).Locked = True
            End If

            ' In product mode the shipped count is a plain locked value, so it cannot be clicked;
            ' in requester mode a nonzero count becomes a button that opens the detail form.
            If rb_syohin.Checked = True Then
                fps_list.Cells(idx, 4).Value = dr.Item("hasouzumi")
                fps_list.Cells(idx, 4).Locked = True
            Else
                If Convert.ToDecimal(BlankCheckValue(dr.Item("hasouzumi"), TypeS.Num)) <> 0 Then
                    Dim bst_button As ButtonCellType = New ButtonCellType()
                    bst_button.Text = Convert.ToDecimal(BlankCheckValue(dr.Item("hasouzumi"), TypeS.Num)).ToString("#,##0")
                    bst_button.ShadowSize = 3
                    fps_list.Cells(idx, 4).CellType = bst_button
                    fps_list.Cells(idx, 4).Locked = False
                Else
                    fps_list.Cells(idx, 4).Locked = True
                End If
            End If


            ' Raw copies that the formulas and the click handler read back.
            fps_list.Cells(idx, 5).Value = dr.Item("syohin_cd")
            fps_list.Cells(idx, 6).Value = dr.Item("print_mae")
            fps_list.Cells(idx, 7).Value = dr.Item("print_ato")
            fps_list.Cells(idx, 8).Value = dr.Item("hasouzumi")

            idx = idx + 1
        Next
        ' If every record was skipped, the grid stays empty and no total rows are added.
        If fps_list.RowCount > 0 Then
            ' Closes the last category group, which the loop never closes because it only writes a
            ' subtotal when the next category starts.
            If rb_syohin.Checked = True Then
                fps_list.AddRows(idx, 1)
                fps_list.Cells(Idx_bun, 0).RowSpan = li_count + 1
                fps_list.Cells(idx, 1).Value = ls_bun.ToString + " 計"
                fps_list.Cells(idx, 2).Formula = "SUM(G" + (Idx_bun + 1).ToString + ":G" + idx.ToString + ")"
                fps_list.Cells(idx, 3).Formula = "SUM(H" + (Idx_bun + 1).ToString + ":H" + idx.ToString + ")"
                fps_list.Cells(idx, 4).Formula = "SUM(I" + (Idx_bun + 1).ToString + ":I" + idx.ToString + ")"
                fps_list.Rows(idx).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
                fps_list.Rows(idx).BackColor = Color.LightSkyBlue
                fps_list.Rows(idx).Locked = True
                idx = idx + 1
            End If

            ' The grand total uses the totals built up in the loop, as formatted text rather than
            ' formulas. It spans the first two columns and is frozen as a trailing row, so it
            ' stays visible while scrolling.
            fps_list.AddRows(idx, 1)
            fps_list.Cells(idx, 0).Value = "合　　計"
            fps_list.Cells(idx, 0).ColumnSpan = 2
            fps_list.Cells(idx, 2).Value = ll_c.ToString("#,##0")
            fps_list.Cells(idx, 3).Value = ll_d.ToString("#,##0")
            fps_list.Cells(idx, 4).Value = ll_e.ToString("#,##0")
            fps_list.Rows(idx).BackColor = Color.SkyBlue
            fps_list.Rows(idx).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            fps_list.FrozenTrailingRowCount = 1
        End If
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Returns the SQL for the current mode. Both branches yield the same column names (syohin_cd,
    ''' syohin_name, print_mae, print_ato, hasouzumi, hinsyu_name) that ue_query reads.
    ''' </summary>
    Private Function CreateSQL(ByVal sdt As DateTime, ByVal edt As DateTime) As StringBuilder

        Dim lsb_sql As New StringBuilder

        If rb_syohin.Checked = True Then
            lsb_sql.AppendLine("  SELECT m_syohin.syohin_cd, ")
            lsb_sql.AppendLine("  m_syohin.syohin_name, ")
            lsb_sql.AppendLine(" m_syohin.hinsyu_cd, ")
            ' Three correlated subqueries sum quantities per product: not shipped with print_flg
            ' '0', not shipped with print_flg '1', and shipped with any flag. Both date bounds are
            ' inclusive and compared as 'yyyy/MM/dd' strings.
            lsb_sql.AppendLine(" (  SELECT SUM(v_syohin_detail.Syohin_su1)  ")
            lsb_sql.AppendLine("  FROM v_syohin_detail inner join m_company on v_syohin_detail.company_cd = m_company.company_cd ")
            lsb_sql.AppendLine(" Where v_syohin_detail.print_flg = '0' AND v_syohin_detail.hasou_dt is null And ")
            lsb_sql.AppendLine(" v_syohin_detail.company_cd = m_syohin.company_cd And ")
            lsb_sql.AppendLine(" v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and ")
            lsb_sql.AppendLine(" v_syohin_detail.den_toroku_dt >= '" + sdt.ToString("yyyy/MM/dd") + "' and v_syohin_detail.den_toroku_dt <= '" + edt.ToString("yyyy/MM/dd") + "') print_mae, ")
            lsb_sql.AppendLine(" (  SELECT SUM(v_syohin_detail.Syohin_su1)  ")
            lsb_sql.AppendLine("  FROM v_syohin_detail inner join m_company on v_syohin_detail.company_cd = m_company.company_cd ")
            lsb_sql.AppendLine(" Where v_syohin_detail.print_flg = '1' AND v_syohin_detail.hasou_dt is null And ")
            lsb_sql.AppendLine(" v_syohin_detail.company_cd = m_syohin.company_cd And ")
            lsb_sql.AppendLine(" v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and ")
            lsb_sql.AppendLine(" v_syohin_detail.den_toroku_dt >= '" + sdt.ToString("yyyy/MM/dd") + "' and v_syohin_detail.den_toroku_dt <= '" + edt.ToString("yyyy/MM/dd") + "') print_ato, ")
            lsb_sql.AppendLine(" (  SELECT SUM(v_syohin_detail.Syohin_su1)  ")
            lsb_sql.AppendLine("  FROM v_syohin_detail inner join m_company on v_syohin_detail.company_cd = m_company.company_cd ")
            lsb_sql.AppendLine(" Where v_syohin_detail.hasou_dt is not null And ")
            lsb_sql.AppendLine(" v_syohin_detail.company_cd = m_syohin.company_cd And ")
            lsb_sql.AppendLine(" v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and ")
            lsb_sql.AppendLine(" v_syohin_detail.den_toroku_dt >= '" + sdt.ToString("yyyy/MM/dd") + "' and v_syohin_detail.den_toroku_dt <= '" + edt.ToString("yyyy/MM/dd") + "') hasouzumi, ")

            lsb_sql.AppendLine(" m_hinsyu.hinsyu_name, ")
            lsb_sql.AppendLine(" m_company.company_name ")
            ' The left join keeps products that have no category, with a null hinsyu_name. The
            ' comma join to m_company is narrowed to a single company by the WHERE clause.
            lsb_sql.AppendLine(" From m_company, m_syohin left outer join m_hinsyu on m_hinsyu.hinsyu_cd = m_syohin.hinsyu_cd and  ")
            lsb_sql.AppendLine(" m_syohin.company_cd = m_hinsyu.company_cd ")
            ' Single quotes in the company code are doubled so that they stay inside the SQL
            ' string literal.
            lsb_sql.AppendLine(" Where m_company.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' and ")
            lsb_sql.AppendLine(" m_syohin.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' ")
            ' Index 0, the blank entry, and -1, nothing selected, both add no category filter.
            If cmb_syobun.SelectedIndex >= 1 Then
                lsb_sql.AppendLine(" and m_syohin.hinsyu_cd = '" + Replace(SyobunList(cmb_syobun.SelectedIndex), "'", "''") + "' ")
            End If
            lsb_sql.AppendLine(" ORDER BY m_hinsyu.hinsyu_cd, m_syohin.syohin_cd  ")
        Else

            ' In requester mode the two print columns are fixed at 0 and the category is a
            ' constant. hasouzumi here holds the not-yet-shipped quantity per requester, which is
            ' why the column header reads "未発送" in this mode.
            lsb_sql.AppendLine("SELECT Buy.Customer_id AS syohin_cd, Buy.Customer_name AS syohin_name, ")
            lsb_sql.AppendLine("0 AS print_mae, 0 AS print_ato, SUM(v_syohin_detail.Syohin_su1) AS hasouzumi, ")
            lsb_sql.AppendLine("'' AS hinsyu_name , m_company.company_name ")
            lsb_sql.AppendLine("FROM Buy LEFT OUTER JOIN v_syohin_detail ON ")
            lsb_sql.AppendLine("Buy.company_cd = v_syohin_detail.company_cd AND ")
            lsb_sql.AppendLine("Buy.Denno = v_syohin_detail.Denno AND ")
            lsb_sql.AppendLine("Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt, m_company ")
            lsb_sql.AppendLine("WHERE v_syohin_detail.hasou_dt Is Null AND ")
            lsb_sql.AppendLine("m_company.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' AND ")
            lsb_sql.AppendLine("Buy.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' AND ")
            lsb_sql.AppendLine("Buy.den_toroku_dt BETWEEN '" + sdt.ToString("yyyy/MM/dd") + "' AND '" + edt.ToString("yyyy/MM/dd") + "' ")
            ' Customer_kana is in the GROUP BY so that the ORDER BY can sort on it.
            lsb_sql.AppendLine("GROUP BY Buy.Customer_id, Buy.Customer_name, Buy.Customer_kana, m_company.company_name ")
            lsb_sql.AppendLine("ORDER BY Buy.Customer_kana, Buy.Customer_name, Buy.Customer_id ")

        End If
        Return lsb_sql
    End Function

#Region "プラグイン"

    ''' <summary>
    ''' Lets the host read back the shared object after the form has used it.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' The host must supply the shared object before Load runs, because Load and every query read
    ''' from ClsGloval.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

#End Region
    ''' <summary>
    ''' Fills the category combo and SyobunList side by side, each starting with a blank entry. It
    ''' is called once from InitialSetup, so combo index n maps to code n in SyobunList.
    ''' </summary>
    Private Sub GetSyohin_bun()

        Dim ds As New DataSet
        Dim ls_sql As String

        cmb_syobun.Items.Clear()
        ls_sql = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "
        ls_sql = ls_sql & " FROM m_hinsyu  WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'   "
        ls_sql = ls_sql & "ORDER BY m_hinsyu.hinsyu_cd ASC"
        If MySqlSelect(ls_sql, ds, True) = False Then Exit Sub
        Me.SyobunList.Add("")
        Me.cmb_syobun.Items.Add("")
        Dim li_count As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                SyobunList.Add(BlankCheckValue(dr.Item("hinsyu_cd"), TypeS.Str).ToString)
                cmb_syobun.Items.Add(BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str))
            Next
            ' Leaves nothing selected, which CreateSQL treats as no filter.
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Opens the detail form for the clicked count. Column 2 passes print flag "0", column 3 passes
    ''' "1", and column 4 passes no flag and uses the requester basis. The dates are read again from
    ''' the boxes, so edits made since the last search change the detail's range.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Dim ldt_s As DateTime
        Dim ldt_e As DateTime
        Dim lo_cmn As New ExTextBoxs.Cls_Cmn
        Try
            ldt_s = Convert.ToDateTime(lo_cmn.RestoreFormatText(txt_dts.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.None Or ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            ldt_e = Convert.ToDateTime(lo_cmn.RestoreFormatText(txt_dte.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.None Or ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
        Catch ex As Exception
            Exit Sub
        End Try

        Dim frm As New frm_hasou_jokyo_detail

        Select Case e.Column
            Case 2  '送り状印刷前
                frm.is_prtflg = "0"
                ' Column 5 holds syohin_cd from the query, which in requester mode is the
                ' Customer_id.
                frm.is_syohincd = fps_list.Cells(e.Row, 5).Value.ToString
                frm.is_syohinname = fps_list.Cells(e.Row, 1).Value.ToString
                frm.idt_hiduke = ldt_s
                frm.idt_hidukee = ldt_e
                frm.SyukeiKijun = EnumSyukeiKijun.Syohin
                frm.ShowDialog()
            Case 3  '送り状印刷済
                frm.is_prtflg = "1"
                frm.is_syohincd = fps_list.Cells(e.Row, 5).Value.ToString
                frm.is_syohinname = fps_list.Cells(e.Row, 1).Value.ToString
                frm.idt_hiduke = ldt_s
                frm.idt_hidukee = ldt_e
                frm.SyukeiKijun = EnumSyukeiKijun.Syohin
                frm.ShowDialog()
            Case 4 '発送済
                frm.is_syohincd = fps_list.Cells(e.Row, 5).Value.ToString
                frm.is_syohinname = fps_list.Cells(e.Row, 1).Value.ToString
                frm.idt_hiduke = ldt_s
                frm.idt_hidukee = ldt_e
                frm.SyukeiKijun = EnumSyukeiKijun.Irainusi
                frm.ShowDialog()
        End Select

        ' The detail form is disposed only after its modal dialog has closed.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a calendar popup, non-modal, under the start-date box, and writes the picked day back
    ''' to the box through ukedates.
    ''' </summary>
    Private Sub cb_dts_Click(sender As Object, e As EventArgs) Handles cb_dts.Click

        Dim frm As New cmn.Frm_Calendar
        If txt_dts.Text = "" Then
        Else
            Try
                ' An unparsable date is ignored, and the calendar opens without a preset date.
                frm.idt_selectDate = Convert.ToDateTime(txt_dts.Text)
            Catch ex As Exception

            End Try
        End If

        ' Places the popup 25 pixels below the top-left corner of the text box, in screen
        ' coordinates.
        frm.Location = Me.txt_dts.PointToScreen(New Drawing.Point(0, 25))
        AddHandler frm.Click_day, AddressOf ukedates
        frm.Show()
    End Sub

    Private Sub cb_dte_Click(sender As Object, e As EventArgs) Handles cb_dte.Click
        Dim frm As New cmn.Frm_Calendar
        If txt_dte.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(txt_dte.Text)
            Catch ex As Exception

            End Try
        End If

        frm.Location = Me.txt_dte.PointToScreen(New Drawing.Point(0, 25))
        AddHandler frm.Click_day, AddressOf ukedatee
        frm.Show()
    End Sub

    Private Sub ukedates(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    Private Sub ukedatee(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Sends the dataset from the last search, not the grid's contents, to the preview, along with
    ''' the mode and both dates.
    ''' </summary>
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Dim frm As New FrmListPreview
        frm.w_title = "発送状況照会"
        frm.list_name = "HassouJokyo"
        frm.ds = ds
        If rb_syohin.Checked = True Then
            frm.SyukeiKijun = EnumSyukeiKijun.Syohin
        Else
            frm.SyukeiKijun = EnumSyukeiKijun.Irainusi
        End If
        Try
            ' Here the dates are parsed with CDate directly, not through RestoreFormatText as in
            ' ue_query.
            frm.idt_s = CDate(txt_dts.Text)
        Catch ex As Exception
            MessageBox.Show("日付の指定が正しくありません。")
            txt_dts.Select()
            ' The preview form was already created, so it is disposed before leaving on a bad
            ' date.
            frm.Dispose()
            Exit Sub
        End Try
        Try
            frm.idt_e = CDate(txt_dte.Text)
        Catch ex As Exception
            MessageBox.Show("日付の指定が正しくありません。")
            txt_dte.Select()
            frm.Dispose()
            Exit Sub
        End Try
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Runs a search with the current dates, category and mode.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ue_query()
    End Sub

    Private Sub cmb_syobun_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_syobun.KeyPress
        ' Enter in the category combo moves focus to the search button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1.Select()
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked too; only the newly checked one changes
    ''' the layout.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)

        If rb.Checked = False Then
        Else

            cmb_syobun.Enabled = False
            fp_list.SuspendLayout()
            ' Requester mode hides the category and both print-stage columns and relabels the
            ' remaining ones.
            fps_list.Columns(0).Visible = False
            fps_list.Columns(2).Visible = False
            fps_list.Columns(3).Visible = False
            fps_list.ColumnHeader.Cells(0, 1).Text = "依頼主"
            fps_list.ColumnHeader.Cells(0, 4).Text = "未発送"
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            ' Clears old results so a product-mode dataset cannot be printed under the requester
            ' layout.
            If ds IsNot Nothing Then ds.Clear()
            fp_list.ResumeLayout()
        End If
    End Sub

    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs) Handles rb_syohin.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)
        If rb.Checked = False Then
        Else
            ' Restores the product layout and re-enables the category filter, clearing the grid
            ' and ds just as the requester handler does.
            cmb_syobun.Enabled = True
            fp_list.SuspendLayout()
            fps_list.Columns(0).Visible = True
            fps_list.Columns(2).Visible = True
            fps_list.Columns(3).Visible = True
            fps_list.ColumnHeader.Cells(0, 1).Text = "商品"
            fps_list.ColumnHeader.Cells(0, 4).Text = "発送済"
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            If ds IsNot Nothing Then ds.Clear()
            fp_list.ResumeLayout()
        End If
    End Sub
End Class
