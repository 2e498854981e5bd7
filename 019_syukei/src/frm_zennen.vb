' Builds a sales comparison grid for the products picked in lb_syohin, setting each period beside
' the same period one and two years earlier. ue_query joins the selected product codes into a
' quoted list and gets SQL text from ue_CreatTukiBetu (periods from dbo.getNen for the typed year)
' or ue_CreatHiBetu (periods from dbo.getTuki for idt_selectDate). It runs the text through
' modMSSSql.MySqlSelect and writes counts, quantities and amounts into fps_list, followed by a
' total row. The ib_hi flag picks the view: double-clicking a monthly row stores its start date
' and switches to the daily view, and cb_back switches back. The last result stays in ds so
' cb_print can hand it to the preview form. The radio buttons checked when a query runs decide
' which date column the SQL filters on and how rows are counted.
Imports cmn

Public Class frm_zennen
    Implements cls.If_plugin
    ''' <summary>
    ''' Product codes in the same order as the lb_syohin items, since GetSyohin fills both in one
    ''' loop; ue_query relies on this pairing to turn a selected list index into a code.
    ''' </summary>
    Dim SyohinList As New List(Of String)
    ''' <summary>
    ''' Selection colours for the grid, filled at load by GetSelectionColor and then copied to
    ''' fps_list.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Start date of the monthly row that was double-clicked; ue_CreatHiBetu passes it to
    ''' dbo.getTuki, so it must be set before ib_hi becomes True.
    ''' </summary>
    Dim idt_selectDate As Date
    ''' <summary>
    ''' False shows the monthly view built from txt_nen, True the daily view built from
    ''' idt_selectDate; ue_query, the double-click handler and cb_print all branch on it.
    ''' </summary>
    Dim ib_hi As Boolean = False
    ''' <summary>
    ''' Result of the latest ue_query run, kept for cb_print; it is replaced by a new DataSet at the
    ''' start of each query.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Maximizes the form, applies the selection colours to fps_list and then runs InitialSetup,
    ''' which loads the product list and empties the grid.
    ''' </summary>
    Private Sub frm_zennen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        ' The colours must be fetched before the assignments below; otherwise the grid would
        ' receive the empty Color values the fields start with.
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        Call InitialSetup()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the screen once at load: product list, default year and an empty grid with its
    ''' hidden date column.
    ''' </summary>
    Private Sub InitialSetup()
        '発送日のチェック
        rb_hassou.Visible = Mod_variable.ClsGloval.ClsUnit.Hassou
        Call GetSyohin()
        ' Defaults the year to the current one; the four-character text also fires
        ' txt_nen_TextChanged, which moves focus to fp_list.
        txt_nen.Text = DateTime.Today.Year.ToString
        ' Column 10 holds each row's raw sdt, which the double-click handler reads back; the
        ' visible label in column 0 is only text.
        fps_list.Columns(10).Visible = False
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

    End Sub

    ''' <summary>
    ''' Appends a monthly query for year nen. For every row of dbo.getNen, which supplies sdt and
    ''' edt, nine scalar subqueries give a count, the Sum of syohin_amount1 and the Sum of
    ''' syohin_su1 for the period itself, for the same period one year earlier and for two years
    ''' earlier. syohin must already be a comma-separated list of quoted codes, as ue_query builds
    ''' it.
    ''' </summary>
    Private Sub ue_CreatTukiBetu(ByRef sqlbldr As System.Text.StringBuilder, ByVal nen As String, ByVal syohin As String)
        ' Doubling each single quote keeps a quote inside the company code within the '...'
        ' literal it is pasted into.
        Dim company As String = Replace(Mod_variable.ClsGloval.gs_company, "'", "''")
        sqlbldr.AppendLine("Select sdt, edt,")
        ' With rb_todoke, every matching v_syohin_detail row with a non-null Customer_id counts
        ' once, so two matching products under one denno count as two. Otherwise each buy row
        ' counts once, provided it has at least one matching detail row.
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count( v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM v_syohin_detail")
            ' rb_hassou moves the period test from den_toroku_dt to hasou_dt; the same test is
            ' repeated in every subquery below, so all nine columns use the same date field.
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between sdt and edt and")
            Else
                sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between sdt and edt and")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as konenkensu,")
        Else
            ' The buy count links buy to v_syohin_detail on company_cd, denno and den_toroku_dt
            ' through Exists, so extra detail rows for one buy row do not raise the count.
            sqlbldr.AppendLine("  isnull((SELECT Count( buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                ' hasou_dt exists only on v_syohin_detail, so the period test sits inside the
                ' Exists and buy itself carries no date filter in this branch.
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt between sdt and edt  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as konenkensu,")
            Else
                ' With den_toroku_dt the period filter is applied to buy's own date, and the
                ' Exists only checks that the buy row has a detail row for a selected product in
                ' this company.
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt between sdt and edt and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as konenkensu,")
            End If
        End If

        ' Sum returns NULL when no detail row matches, so isnull makes an empty period show 0; the
        ' grid cells and the SUM formulas of the total row then always get numbers.
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between sdt and edt and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between sdt and edt and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as konenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between sdt and edt and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between sdt and edt and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as konensu,")
        sqlbldr.AppendLine("")
        ' Previous-year block: the same three measures, with the whole sdt..edt window moved back
        ' one year.
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count( v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM  v_syohin_detail")
            If rb_hassou.Checked Then
                ' The end date is moved one day forward, one year back, then one day back, so a
                ' month end maps to the month end of the earlier year. For edt 2025-02-28 the
                ' steps give 2025-03-01, 2024-03-01, then 2024-02-29, whereas DateAdd(yy, -1, edt)
                ' alone would give 2024-02-28 and miss the leap day.
                sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
            Else
                sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as zenenkensu,")
        Else
            sqlbldr.AppendLine("  isnull((SELECT Count( buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt  between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt)))  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenenkensu,")
            Else
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenenkensu,")
            End If
        End If
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -1, sdt) and DateAdd(dd, -1, DateAdd(yy, -1, DateAdd(dd, 1, edt))) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenensu,")
        sqlbldr.AppendLine("")
        ' Two-years-back block, the same as the previous-year block except that every DateAdd uses
        ' -2 years.
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count( v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM v_syohin_detail")
            If rb_hassou.Checked Then
                ' For a leap-year edt of 2024-02-29 the end becomes 2022-02-28, by way of
                ' 2024-03-01 and 2022-03-01.
                sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
            Else
                sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
        Else
            sqlbldr.AppendLine("  isnull((SELECT Count( buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt)))  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
            Else
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
            End If
        End If
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1)")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenzenenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1)")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt between DateAdd(yy, -2, sdt) and DateAdd(dd, -1, DateAdd(yy, -2, DateAdd(dd, 1, edt))) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        ' company_name comes from the m_company row joined below and is repeated on every result
        ' row.
        sqlbldr.AppendLine("	), 0) as zenzenensu, m_company.company_name")
        sqlbldr.AppendLine("")
        ' dbo.getNen is called with 1 January of nen, e.g. nen 2024 gives '2024/01/01'. Because of
        ' the cross join with m_company, filtered to the current company, no rows come back when
        ' that company has no m_company row, and ue_query then leaves the grid as it was.
        sqlbldr.AppendLine("From dbo.getNen('" + nen.ToString() + "/01/01'), m_company ")
        sqlbldr.AppendLine("WHERE ( m_company.company_cd = '" + company + "' )")
    End Sub
    ''' <summary>
    ''' Appends the daily query for the periods dbo.getTuki returns for idt_selectDate; only sdt is
    ''' selected, and each period is the single day that starts at sdt. The nine aliases match
    ''' ue_CreatTukiBetu, so ue_query fills the grid the same way in both views.
    ''' </summary>
    Private Sub ue_CreatHiBetu(ByRef sqlbldr As System.Text.StringBuilder, ByVal syohin As String)
        Dim company As String = Replace(Mod_variable.ClsGloval.gs_company, "'", "''")
        sqlbldr.AppendLine("Select sdt, ")
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count(v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM v_syohin_detail")
            If rb_hassou.Checked Then
                ' The day is tested as sdt <= date < sdt + 1 day, so values with a time of day on
                ' that date fall into it and the next midnight does not.
                sqlbldr.AppendLine(" WHERE v_syohin_detail.hasou_dt >= sdt and v_syohin_detail.hasou_dt < DateAdd(dd, 1, sdt) and ")
            Else
                sqlbldr.AppendLine(" WHERE v_syohin_detail.den_toroku_dt >= sdt and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, sdt) and ")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as konenkensu,")
        Else
            sqlbldr.AppendLine("  isnull((SELECT Count(buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt >= sdt and v_syohin_detail.hasou_dt < DateAdd(dd, 1, sdt)  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as konenkensu,")
            Else
                ' In the den_toroku_dt branch the same half-open day test is applied to buy's own
                ' date, and the Exists only ties the buy row to a matching product detail.
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt >= sdt and buy.den_toroku_dt < DateAdd(dd, 1, sdt) and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as konenkensu,")
            End If
        End If
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= sdt and v_syohin_detail.hasou_dt < DateAdd(dd, 1, sdt) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= sdt and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, sdt) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as konenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt  >= sdt and v_syohin_detail.hasou_dt < DateAdd(dd, 1, sdt) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt  >= sdt and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, sdt) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as konensu,")
        sqlbldr.AppendLine("")
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count(v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM  v_syohin_detail")
            If rb_hassou.Checked Then
                ' The same day one year earlier comes from DateAdd(yy, -1, sdt): for sdt
                ' 2024-02-29 this gives 2023-02-28, so the previous-year cells for 29 February
                ' show 28 February's figures.
                sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
            Else
                sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as zenenkensu,")
        Else
            sqlbldr.AppendLine("  isnull((SELECT Count(buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt  >= DateAdd(yy, -1, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenenkensu,")
            Else
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt >= DateAdd(yy, -1, sdt) and buy.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenenkensu,")
            End If
        End If
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1) ")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -1, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -1, sdt)) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenensu,")
        sqlbldr.AppendLine("")
        If rb_todoke.Checked Then
            sqlbldr.AppendLine("  isnull((SELECT Count( v_syohin_detail.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM v_syohin_detail")
            If rb_hassou.Checked Then
                ' Two years back, 2024-02-29 becomes 2022-02-28 by the same rule; for other dates
                ' the month and day are kept.
                sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
            Else
                sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
            End If
            sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
            sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
            sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
        Else
            sqlbldr.AppendLine("  isnull((SELECT Count(buy.Customer_id)   ")
            sqlbldr.AppendLine("	 FROM buy ")
            If rb_hassou.Checked Then
                sqlbldr.AppendLine("Where Exists ( SELECT denno , den_toroku_dt From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine(" v_syohin_detail.hasou_dt  >= DateAdd(yy, -2, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt))  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
            Else
                sqlbldr.AppendLine("	WHERE buy.den_toroku_dt  >= DateAdd(yy, -2, sdt) and buy.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
                sqlbldr.AppendLine(" Exists ( SELECT denno , den_toroku_dt,company_cd From v_syohin_detail  ")
                sqlbldr.AppendLine("	WHERE v_syohin_detail.company_cd = buy.company_cd and ")
                sqlbldr.AppendLine(" v_syohin_detail.denno = buy.denno and v_syohin_detail.den_toroku_dt = buy.den_toroku_dt and ")
                sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
                sqlbldr.AppendLine("			 v_syohin_detail.Denno = Buy.Denno  and  ")
                sqlbldr.AppendLine("          v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt  and")
                sqlbldr.AppendLine("			 v_syohin_detail.company_cd = Buy.company_cd  and")
                sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ) ")
                sqlbldr.AppendLine("  ), 0) as zenzenenkensu,")
            End If
        End If
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_amount1)")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenzenenkingaku,")
        sqlbldr.AppendLine("	isnull((SELECT  Sum(syohin_su1)")
        sqlbldr.AppendLine("		 FROM v_syohin_detail  ")
        If rb_hassou.Checked Then
            sqlbldr.AppendLine("	WHERE v_syohin_detail.hasou_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.hasou_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
        Else
            sqlbldr.AppendLine("	WHERE v_syohin_detail.den_toroku_dt >= DateAdd(yy, -2, sdt) and v_syohin_detail.den_toroku_dt < DateAdd(dd, 1, DateAdd(yy, -2, sdt)) and")
        End If
        sqlbldr.AppendLine("			v_syohin_detail.syohin_id1 in (" + syohin + ") and")
        sqlbldr.AppendLine("			v_syohin_detail.company_cd = '" + company + "' ")
        sqlbldr.AppendLine("	), 0) as zenzenensu, m_company.company_name")
        sqlbldr.AppendLine("")
        ' idt_selectDate, the sdt of the double-clicked monthly row, is formatted as yyyy/MM/dd
        ' (e.g. 2024/03/01) and passed to dbo.getTuki; the company filter is the same as in the
        ' monthly query.
        sqlbldr.AppendLine("From dbo.getTuki('" + idt_selectDate.ToString("yyyy/MM/dd") + "'), m_company ")
        sqlbldr.AppendLine("WHERE ( m_company.company_cd = '" + company + "' )")
    End Sub


    ''' <summary>
    ''' Runs the query for the current view and rebuilds fps_list with one row per result row,
    ''' followed by a total row. It returns without touching the grid when no product is selected,
    ''' the year box is empty, the query reports failure or no rows come back.
    ''' </summary>
    Private Sub ue_query()
        If lb_syohin.SelectedIndices.Count <= 0 Then
            Exit Sub
        End If
        Dim l_nen As Int64
        ' An empty year ends the query without a message, even in the daily view, whose SQL does
        ' not use the year.
        If txt_nen.Text = "" Then
            Exit Sub
        End If
        Try
            ' Only text that Convert.ToInt64 rejects shows the message; any whole number, whatever
            ' its number of digits, goes on into the SQL.
            l_nen = Convert.ToInt64(txt_nen.Text)
        Catch ex As Exception
            MessageBox.Show("年の指定が正しくありません。")
            txt_nen.Select()
            txt_nen.Focus()
            Exit Sub
        End Try
        Dim sqlbldr As System.Text.StringBuilder
        Dim i64WorkI As Int64
        Dim syohin As New System.Text.StringBuilder
        ' Builds the IN list from the selected indices, with only the first item lacking the
        ' leading comma; e.g. codes A1 and B'2 give 'A1','B''2'.
        For i64WorkI = 0 To lb_syohin.SelectedIndices.Count - 1
            If i64WorkI = 0 Then
                syohin.Append("'" + Replace(SyohinList(lb_syohin.SelectedIndices(i64WorkI)), "'", "''") + "'")
            Else
                syohin.Append(",'" + Replace(SyohinList(lb_syohin.SelectedIndices(i64WorkI)), "'", "''") + "'")
            End If
        Next
        Dim syohin_str As String
        syohin_str = syohin.ToString
        sqlbldr = New System.Text.StringBuilder
        If ib_hi = False Then
            ' l_nen is an Int64 passed to a String parameter, so it is converted implicitly, e.g.
            ' 2024 becomes "2024".
            Call ue_CreatTukiBetu(sqlbldr, l_nen, syohin_str)
        Else
            Call ue_CreatHiBetu(sqlbldr, syohin_str)
        End If
        ' The wait cursor stays on until one of the exits below puts back the default.
        Me.Cursor = Cursors.WaitCursor
        ' ds is replaced before the query runs, so after a failed or empty query cb_print works on
        ' this new DataSet and not on what the grid still shows.
        ds = New DataSet
        If cmn.modMSSSql.MySqlSelect(sqlbldr.ToString, ds, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Zero rows leaves the previous grid contents in place.
        If ds.Tables(0).Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        Dim i64rows As Int64 = 0
        Dim dtr As DataRow
        ' Each result row becomes the grid row at index i64rows, so n data rows take indices 0 to
        ' n-1 and the total row goes at n.
        For Each dtr In ds.Tables(0).Rows
            fps_list.AddRows(i64rows, 1)
            If ib_hi = False Then
                ' Monthly rows are labelled with the month of sdt plus 月, daily rows with the day
                ' plus 日; e.g. sdt 2024-03-05 gives 3月 or 5日.
                fps_list.Cells(i64rows, 0).Value = Convert.ToDateTime(dtr.Item("sdt")).Month.ToString + "月"
            Else
                fps_list.Cells(i64rows, 0).Value = Convert.ToDateTime(dtr.Item("sdt")).Day.ToString + "日"
            End If
            fps_list.Cells(i64rows, 1).Formula = ""
            fps_list.Cells(i64rows, 2).Formula = ""
            fps_list.Cells(i64rows, 3).Formula = ""
            fps_list.Cells(i64rows, 4).Formula = ""
            fps_list.Cells(i64rows, 5).Formula = ""
            fps_list.Cells(i64rows, 6).Formula = ""
            fps_list.Cells(i64rows, 7).Formula = ""
            fps_list.Cells(i64rows, 8).Formula = ""
            fps_list.Cells(i64rows, 9).Formula = ""
            ' Columns 1-3, 4-6 and 7-9 hold count, quantity and amount for the period, one year
            ' back and two years back. Values are read by alias, so the order of the SELECT
            ' columns does not matter.
            fps_list.Cells(i64rows, 1).Value = dtr.Item("konenkensu")
            fps_list.Cells(i64rows, 2).Value = dtr.Item("konensu")
            fps_list.Cells(i64rows, 3).Value = dtr.Item("konenkingaku")
            fps_list.Cells(i64rows, 4).Value = dtr.Item("zenenkensu")
            fps_list.Cells(i64rows, 5).Value = dtr.Item("zenensu")
            fps_list.Cells(i64rows, 6).Value = dtr.Item("zenenkingaku")
            fps_list.Cells(i64rows, 7).Value = dtr.Item("zenzenenkensu")
            fps_list.Cells(i64rows, 8).Value = dtr.Item("zenzenensu")
            fps_list.Cells(i64rows, 9).Value = dtr.Item("zenzenenkingaku")
            ' The hidden column keeps the raw sdt so the double-click handler can read the period
            ' start back as a Date.
            fps_list.Cells(i64rows, 10).Value = dtr.Item("sdt")
            i64rows += 1
        Next dtr
        ' The total formulas use 1-based A1 references: with 12 data rows at indices 0 to 11, the
        ' total goes at index 12 and column B gets SUM(B1:B12).
        fps_list.AddRows(i64rows, 1)
        fps_list.Cells(i64rows, 0).Value = "合計"
        fps_list.Cells(i64rows, 1).Formula = "SUM(B1:B" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 2).Formula = "SUM(C1:C" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 3).Formula = "SUM(D1:D" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 4).Formula = "SUM(E1:E" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 5).Formula = "SUM(F1:F" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 6).Formula = "SUM(G1:G" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 7).Formula = "SUM(H1:H" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 8).Formula = "SUM(I1:I" + i64rows.ToString + ")"
        fps_list.Cells(i64rows, 9).Formula = "SUM(J1:J" + i64rows.ToString + ")"
        fps_list.ActiveRowIndex = 0
        fp_list.Focus()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads the company's products, ordered by serchcd and then syohin_cd, adding each code to
    ''' SyohinList and its label to lb_syohin in the same loop so the indices stay paired. If the
    ''' query fails, the list box stays empty.
    ''' </summary>
    Private Sub GetSyohin()
        Dim ds_get As New DataSet
        ' SyohinList is not cleared here; the pairing holds because it starts empty and this
        ' method runs once, from InitialSetup.
        lb_syohin.Items.Clear()
        Dim company As String = Replace(Mod_variable.ClsGloval.gs_company, "'", "''")
        Dim sqlstr As String
        sqlstr = " SELECT m_syohin.syohin_cd, " & _
                 " m_syohin.syohin_name, " & _
                 " m_syohin.serchcd  "
        sqlstr = sqlstr & " FROM m_syohin" & _
                 " WHERE m_syohin.company_cd = '" + company + "'"

        sqlstr = sqlstr & " ORDER BY serchcd , syohin_cd"
        If modMSSSql.MySqlSelect(sqlstr, ds_get, True) = False Then
            Exit Sub
        End If
        Dim i As Integer
        i = 0
        If ds_get.Tables(0).Rows.Count > 0 Then
            Dim dtr As DataRow
            For Each dtr In ds_get.Tables(0).Rows
                SyohinList.Add(BlankCheckValue(dtr("syohin_cd"), TypeS.Str))
                ' The label is serchcd padded to five characters, a colon, then the name; e.g.
                ' serchcd A1 gives "A1   :" followed by the name. A serchcd longer than five
                ' characters is kept whole, since PadRight never cuts.
                lb_syohin.Items.Add(BlankCheckValue(dtr("serchcd"), TypeS.Str).ToString.PadRight(5) + ":" + BlankCheckValue(dtr("syohin_name"), TypeS.Str))
            Next dtr
            ' Nothing is preselected, so a query does nothing until the user picks at least one
            ' product.
            lb_syohin.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' Plugin interface accessor that returns the ClsGloval object this form holds.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Stores the object handed in through the plugin interface; cb_print passes ClsGloval on to
    ''' the preview form.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub txt_nen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nen.TextChanged
        ' Four or more characters move focus to fp_list, so a four-digit year passes control to
        ' the grid as soon as it is typed; this also fires when InitialSetup writes the current
        ' year.
        If txt_nen.Text.Length >= 4 Then
            fp_list.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A single click on a data cell makes its row active; clicks on row or column headers are
    ''' ignored.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' In the monthly view, double-clicking a data row drills down to the daily view for that row's
    ''' period. The row's hidden sdt becomes idt_selectDate, the year box and search button are
    ''' locked, and ue_query rebuilds the grid through ue_CreatHiBetu. In the daily view the handler
    ''' does nothing.
    ''' </summary>
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        If ib_hi = False Then
            ' Column 10 is never set on the total row; an empty value there ends the handler
            ' before any state changes.
            If fps_list.Cells(e.Row, 10).Value Is Nothing OrElse IsDBNull(fps_list.Cells(e.Row, 10).Value) Then
                Exit Sub
            End If
            idt_selectDate = CType(fps_list.Cells(e.Row, 10).Value, Date)
            cb_back.Visible = True
            cb_search.Visible = False
            ' ib_hi must be True before ue_query runs, since ue_query uses it to pick the daily
            ' SQL builder and the day labels.
            ib_hi = True
            txt_nen.Enabled = False
            ' The grid is read-only in the daily view; cb_back puts RowMode back.
            fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
            txt_tuki.Visible = True
            lbl_tuki.Visible = True
            ' Shows the month with two digits, e.g. March gives 03.
            txt_tuki.Text = (idt_selectDate.Month).ToString("00")
            Call ue_query()
        Else
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Leaves the daily view by undoing each change the double-click handler made, then reruns the
    ''' monthly query from txt_nen, which could not be edited while it was disabled. The product
    ''' selection in effect at that moment is used, not the one from the original query.
    ''' </summary>
    Private Sub cb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_back.Click
        cb_back.Visible = False
        cb_search.Visible = True
        ib_hi = False
        txt_nen.Enabled = True
        fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        txt_tuki.Visible = False
        lbl_tuki.Visible = False
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Opens the preview for the last result. ds goes over as it is, list_name picks the monthly or
    ''' daily layout from ib_hi, and rb_uketuke and rb_irai become the "0"/"1" flags is_dtkbn and
    ''' is_kijun.
    ''' </summary>
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ' Before any query ds is the empty DataSet the field started with, which has no tables, so
        ' printing is skipped.
        If ds.Tables.Count <= 0 Then
            Exit Sub
        End If
        Dim frmReport As New Frm_Preview
        frmReport.SetValue(ClsGloval)
        frmReport.w_title = "前年同月売上対比表"
        If ib_hi = False Then
            frmReport.list_name = "ZennentaihiTuki"
        Else
            frmReport.list_name = "ZennentaihiHi"
        End If
        frmReport.ds = ds
        If rb_uketuke.Checked = True Then
            frmReport.is_dtkbn = "0"
        Else
            frmReport.is_dtkbn = "1"
        End If
        If rb_irai.Checked = True Then
            frmReport.is_kijun = "0"
        Else
            frmReport.is_kijun = "1"
        End If
        ' ShowDialog blocks until the preview closes, and the preview form is disposed after that.
        frmReport.ShowDialog()
        frmReport.Dispose()
    End Sub

    ''' <summary>
    ''' Reruns the query for the current view; the button is hidden in the daily view, so in
    ''' practice this builds the monthly query.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

End Class
