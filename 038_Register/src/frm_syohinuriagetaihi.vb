' Shows product sales for a chosen period beside a second comparison period, with a totals band in
' the column header and one row per product. On load, the form inserts a top header row and runs
' the query. The query handler gets both date ranges and the sort choice from the dialog `f`. It
' then runs `CreateSQL2`, whose totals fill the header and become the share divisors. Next it runs
' `CreateSQL`, whose per-product rows `SPreadDetailSet` lays out. Saving copies the header into
' the sheet for the Excel file, then undoes that copy.
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread.CellType
Imports cls
Public Class frm_syohinuriagetaihi
    Implements If_plugin

    ''' <summary>
    ''' Any value other than "1" sorts the detail rows by current-period rank instead; it is
    ''' overwritten from the dialog on each query.
    ''' </summary>
    Public sortjun As String = "1"   '商品コード順

    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get

        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue

    End Sub

    ''' <summary>
    ''' One dialog instance lives as long as the form and is shown again on every query; its date
    ''' and sort properties are read after it closes.
    ''' </summary>
    Public f As New con_dts_dte_rb
    ''' <summary>
    ''' Exports the grid to an .xls file, then opens that file in Excel. The header is first copied
    ''' into real data rows, so it appears in the saved sheet. The `Finally` block then removes
    ''' those rows and the borders whether or not saving succeeded, so the on-screen grid returns to
    ''' its earlier layout.
    ''' </summary>
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        Dim dlg As New SaveFileDialog
        dlg.DefaultExt = "xls"
        dlg.Filter = "エクセルファイル|*.xls|すべてのファイル|*.*"
        dlg.InitialDirectory = My.Application.Info.DirectoryPath
        dlg.FileName = Me.Text
        Dim result As DialogResult = dlg.ShowDialog()
        ' Cancelling exits before any change is made to the sheet.
        If result = System.Windows.Forms.DialogResult.Cancel Then dlg.Dispose() : Exit Sub

        With Me.FpSpread1_Sheet1
            .PrintInfo.Header = "/fz""14""/fb1/l前年売上対比表(日別)/n/n"

            ' Inserts as many blank rows at the top as the header has rows. Spans, alignment and
            ' cell types are copied along with the values, so merged header cells keep their shape
            ' in the file.
            Me.FpSpread1.ActiveSheet.AddRows(0, Me.FpSpread1.ActiveSheet.ColumnHeader.Rows.Count)
            For row As Integer = 0 To Me.FpSpread1.ActiveSheet.ColumnHeader.Rows.Count - 1
                For Column As Integer = 0 To Me.FpSpread1.ActiveSheet.ColumnHeader.Columns.Count - 1
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).Value = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).Value
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).ColumnSpan = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).ColumnSpan
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).RowSpan = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).RowSpan
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).HorizontalAlignment = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).HorizontalAlignment
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).VerticalAlignment = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).VerticalAlignment
                    Me.FpSpread1.ActiveSheet.Cells(row, Column).CellType = Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(row, Column).CellType
                Next
            Next
            ' Freezes the copied header rows so they stay fixed in the saved sheet.
            Me.FpSpread1.ActiveSheet.FrozenRowCount = Me.FpSpread1.ActiveSheet.ColumnHeader.Rows.Count

            ' Borders are applied after the insert so the copied header rows are outlined too.
            SpreadLayout()
            Dim saved As Boolean = False
            Try
                saved = Me.FpSpread1.SaveExcel(dlg.FileName)
            Finally
                Me.FpSpread1.ActiveSheet.RemoveRows(0, Me.FpSpread1.ActiveSheet.ColumnHeader.Rows.Count)
                Me.FpSpread1.ActiveSheet.FrozenRowCount = 0
                SpreadLayoutReset()
            End Try
            ' The path is quoted so that a file name containing spaces reaches Excel as one
            ' argument.
            Dim excelstr As String = """" & dlg.FileName & """"
            If saved Then System.Diagnostics.Process.Start("Excel.exe", excelstr)
            dlg.Dispose()
        End With
    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each run starts from an empty detail area. The totals query must run before the detail
    ''' query, because it sets `tokin` and `zenkin`, which the detail rows divide by. If a total
    ''' cannot be read, it stays 0 and the share cells are left empty.
    ''' </summary>
    Private Sub cb_query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_query.Click
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Me.FpSpread1_Sheet1.RowCount = 0
        Dim tokin As Long
        Dim zenkin As Long
        Dim dtokis, dtokie As DateTime
        Dim dzens, dzene As DateTime
        dtokis = f.idt_dts
        dtokie = f.idt_dte
        dzens = f.idt_dts1
        dzene = f.idt_dte1
        sortjun = f.ib_check
        Dim dataset As New DataSet
        If cmn.modMSSSql.MySqlSelect(CreateSQL2(dtokis, dtokie, dzens, dzene), dataset, True) Then
            SPreadHeaderSet(dataset, tokin, zenkin)
        End If
        ' Header row 0 labels each half of the grid with its date range, for example
        ' "2023/04/01～2023/04/30".
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 0).Value = dtokis.ToString("yyyy/MM/dd") & "～" & dtokie.ToString("yyyy/MM/dd")
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 6).Value = dzens.ToString("yyyy/MM/dd") & "～" & dzene.ToString("yyyy/MM/dd")
        ' The same `DataSet` object is passed again for the detail query, and `SPreadDetailSet`
        ' reads `Tables(0)` from it.
        If cmn.modMSSSql.MySqlSelect(CreateSQL(dtokis, dtokie, dzens, dzene), dataset, True) Then
            SPreadDetailSet(dataset, tokin, zenkin)
        End If
        dataset.Dispose()

    End Sub
    ''' <summary>
    ''' Appends one sheet row per product. Columns 0–5 hold the current period and columns 6–10 the
    ''' comparison period: rank, amount, share of total, quantity and amount per unit. Product name
    ''' appears only in column 1.
    ''' </summary>
    Private Sub SPreadDetailSet(ByVal dsdetail As DataSet, ByVal tokin As Long, ByVal zenkin As Long)
        Dim dv As DataView
        dv = dsdetail.Tables(0).DefaultView
        If sortjun = "1" Then
            dv.Sort = "syohin_cd"
        Else
            dv.Sort = "tounenjuni"
        End If
        Dim rowcnt As Integer = 0
        For Each row As System.Data.DataRowView In dv
            Me.FpSpread1_Sheet1.RowCount += 1
            Me.FpSpread1_Sheet1.Cells(rowcnt, 0).Value = row("tounenjuni")
            Me.FpSpread1_Sheet1.Cells(rowcnt, 1).Value = row("syohin_name")
            Me.FpSpread1_Sheet1.Cells(rowcnt, 2).Value = row("tounenkin")
            Try
                ' Share is amount / total × 100, rounded by `f_calchasusyori`; for example, 25000
                ' / 200000 × 100 = 12.5. A zero total gives an infinite or NaN quotient, so `CDec`
                ' throws and the cell stays empty.
                Me.FpSpread1_Sheet1.Cells(rowcnt, 3).Value = cmn.calcCommon.f_calchasusyori(CDec(row("tounenkin") / tokin * 100), 1, "1")
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.Cells(rowcnt, 4).Value = row("tounensu")
            ' Amount per unit is computed only when quantity is non-zero; otherwise it is written
            ' as 0 to avoid division by zero.
            If cmn.cmnModule.BlankCheckValue(row("tounensu"), cmn.cmnModule.TypeS.Num) <> 0 Then
                Me.FpSpread1_Sheet1.Cells(rowcnt, 5).Value = cmn.calcCommon.f_calchasusyori(CDec(row("tounenkin") / row("tounensu")), 1, "1")
            Else
                Me.FpSpread1_Sheet1.Cells(rowcnt, 5).Value = 0
            End If
            ' Products with no sales in the comparison period come back with null comparison
            ' columns from the outer join, so these cells show blank.
            Me.FpSpread1_Sheet1.Cells(rowcnt, 6).Value = row("zennenjuni")
            Me.FpSpread1_Sheet1.Cells(rowcnt, 7).Value = row("zennenkin")
            Try
                Me.FpSpread1_Sheet1.Cells(rowcnt, 8).Value = cmn.calcCommon.f_calchasusyori(CDec(row("zennenkin") / zenkin * 100), 1, "1")
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.Cells(rowcnt, 9).Value = row("zennensu")
            If cmn.cmnModule.BlankCheckValue(row("zennensu"), cmn.cmnModule.TypeS.Num) <> 0 Then
                Me.FpSpread1_Sheet1.Cells(rowcnt, 10).Value = cmn.calcCommon.f_calchasusyori(CDec(row("zennenkin") / row("zennensu")), 1, "1")
            Else
                Me.FpSpread1_Sheet1.Cells(rowcnt, 10).Value = 0
            End If

            rowcnt += 1
        Next
    End Sub
    ''' <summary>
    ''' `CreateSQL2` returns a single row, so this loop runs once. It fills header row 2 and passes
    ''' the two period totals back through the `ByRef` parameters. Each conversion or division sits
    ''' in its own `Try`, so one null or zero value blanks only its own cell.
    ''' </summary>
    Private Sub SPreadHeaderSet(ByVal dsdetail As DataSet, ByRef tonenkin As Long, ByRef zenkin As Long)
        Dim dv As DataView
        dv = dsdetail.Tables(0).DefaultView
        Dim rowcnt As Integer = 0
        For Each row As System.Data.DataRowView In dv

            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 2).Value = row("tonenamount")
            Try
                ' `SUM` returns null when the period has no sales; `CLng` then fails, and the
                ' caller's total keeps its initial 0.
                tonenkin = CLng(row("tonenamount"))
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 3).Value = row("tonenkyaku")

            Try
                ' Column 4 is amount per customer: total amount divided by the number of
                ' `t_uriage_h` records in the period.
                Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 4).Value = cmn.calcCommon.f_calchasusyori(CDec(row("tonenamount") / row("tonenkyaku")), 1, "1")
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 5).Value = row("tonensuryo")

            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 7).Value = row("zenamount")
            Try
                zenkin = CLng(row("zenamount"))
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 8).Value = row("zenkyaku")

            Try
                Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 9).Value = cmn.calcCommon.f_calchasusyori(CDec(row("zenamount") / row("zenkyaku")), 1, "1")
            Catch ex As Exception
            End Try
            Me.FpSpread1_Sheet1.ColumnHeader.Cells(2, 10).Value = row("zensuryo")

        Next
    End Sub
    Private Sub SpreadLayout()
        Dim mGrayBorder As New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1)
        Me.FpSpread1_Sheet1.Cells(0, 0, Me.FpSpread1_Sheet1.RowCount - 1, Me.FpSpread1_Sheet1.ColumnCount - 1).Border = mGrayBorder
    End Sub
    Private Sub SpreadLayoutReset()
        Me.FpSpread1_Sheet1.Cells(0, 0, Me.FpSpread1_Sheet1.RowCount - 1, Me.FpSpread1_Sheet1.ColumnCount - 1).ResetBorder()
    End Sub
    ''' <summary>
    ''' Inserts a new header row at index 0 above the designer's header rows. This is why the totals
    ''' band is addressed as row 2. The first six columns are spanned for the current-period label
    ''' and the last five for the comparison label, matching the detail column split.
    ''' </summary>
    Private Sub Frm_seisanSyukei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Maximized
        Me.FpSpread1_Sheet1.RowCount = 0
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Add(0, 1)
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 0).ColumnSpan = 6
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 6).ColumnSpan = 5
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ' Opens the period dialog as soon as the form loads.
        cb_query_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds the per-product query. Two grouped subqueries over `t_uriage_d`, one per date range,
    ''' each give a product's amount, quantity, average unit price and rank. Both ranges are
    ''' inclusive at each end.
    ''' </summary>
    Private Function CreateSQL(ByVal dts As DateTime, ByVal dte As DateTime, ByVal dts1 As DateTime, ByVal dte1 As DateTime) As String
        Dim sql As String = ""
        sql = "select t.syohin_cd, m_syohin.syohin_name, "
        sql &= " t.kin tounenkin, t.juni tounenjuni, t.su tounensu, t.tanka tounentanka,"
        sql &= " t2.kin zennenkin, t2.juni zennenjuni, t2.su zennensu, t2.tanka zennentanka"
        sql &= " From ("
        sql &= " select syohin_cd, sum(intax_amount) kin,"
        ' `RANK()` gives tied amounts the same rank and skips the following ranks; for example,
        ' amounts 500, 300, 300, 100 rank 1, 2, 2, 4.
        sql &= "  rank() over(order by sum(intax_amount) DESC) juni,"
        sql &= " sum(suryo) su,"
        sql &= " avg(intax_tanka) tanka"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "'"
        sql &= " Group By syohin_cd) t"
        ' The current-period set drives both outer joins, so products sold only in the comparison
        ' period do not appear.
        sql &= " Left Outer Join m_syohin On"
        sql &= "  t.syohin_cd = m_syohin.syohin_cd Left Outer Join "
        sql &= " (select syohin_cd, sum(intax_amount) kin, "
        sql &= " rank() over(order by sum(intax_amount) DESC) juni,"
        sql &= " sum(suryo) su,"
        sql &= " avg(intax_tanka) tanka"
        sql &= " from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts1.ToString("yyyy/MM/dd") & "' and '" & dte1.ToString("yyyy/MM/dd") & "'"
        sql &= " Group By syohin_cd) t2 ON"
        sql &= "  t.syohin_cd = t2.syohin_cd"
        sql &= " ORDER BY t.syohin_cd"

        Return sql
    End Function

    ''' <summary>
    ''' Builds a single-row query of scalar subqueries: amount total, record count from
    ''' `t_uriage_h`, average unit price and quantity total. Each measure is computed for the
    ''' current range (`tonen*` columns) and for the comparison range (`zen*` columns).
    ''' </summary>
    Private Function CreateSQL2(ByVal dts As DateTime, ByVal dte As DateTime, ByVal dts1 As DateTime, ByVal dte1 As DateTime) As String
        Dim sql As String = ""
        sql = "select "
        sql &= "  ("
        sql &= " select sum(intax_amount) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "'"
        sql &= " ) tonenamount ,"
        sql &= "  ("
        sql &= " select count(*) "
        sql &= "  from t_uriage_h "
        sql &= " Where uriage_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "'"
        sql &= " ) tonenkyaku ,"
        sql &= "  ("
        sql &= " select avg(intax_tanka) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "'"
        sql &= " ) tonentanka ,"
        sql &= "  ("
        sql &= " select sum(suryo) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "'"
        sql &= " ) tonensuryo ,"
        sql &= "  ("
        sql &= " select sum(intax_amount) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts1.ToString("yyyy/MM/dd") & "' and '" & dte1.ToString("yyyy/MM/dd") & "'"
        sql &= " ) zenamount ,"
        sql &= "  ("
        sql &= " select count(*) "
        sql &= "  from t_uriage_h "
        sql &= " Where uriage_dt between '" & dts1.ToString("yyyy/MM/dd") & "' and '" & dte1.ToString("yyyy/MM/dd") & "'"
        sql &= " ) zenkyaku ,"
        sql &= "  ("
        sql &= " select avg(intax_tanka) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts1.ToString("yyyy/MM/dd") & "' and '" & dte1.ToString("yyyy/MM/dd") & "'"
        sql &= " ) zentanka ,"
        sql &= "  ("
        sql &= " select sum(suryo) kin"
        sql &= "  from t_uriage_d "
        sql &= " Where uriage_dt between '" & dts1.ToString("yyyy/MM/dd") & "' and '" & dte1.ToString("yyyy/MM/dd") & "'"
        sql &= " ) zensuryo "

        Return sql
    End Function
End Class
