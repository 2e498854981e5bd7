' Builds Yu-Pack shipping rows and a hierarchical print-count summary for the form. The yupack
' method turns one purchase header, one purchase detail and the print conditions into a 49-slot
' string array and appends it to the form's shared yupackcnt list. Recipient slots come from the
' detail, and sender slots come from the buyer, the company or blanks, depending on the print
' mode. M_ue_NonPrintQuery counts matching detail rows by product kind and by product, links the
' two result sets on hinsyu_cd, and binds them to the fp_printsu spread as parent rows with child
' rows. Double-clicking a summary row sets the kind or product filter and reruns M_ue_query, while
' the child-view events style each expanded child sheet.
Imports cls
Imports cmn
Imports FarPoint.Win.Spread

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Each completed call appends one new array to yupackcnt; Dim yupackary(48) gives indexes 0 to
    ''' 48, so 49 slots. The call adds nothing if the company record for ClsGloval.gs_company is not
    ''' found.
    ''' </summary>
    Private Sub yupack(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)

        Dim hinsyu As String = ""
        Dim yupack As String = ""
        Dim company_name As String = ""
        Dim company_add1 As String = ""
        Dim company_add2 As String = ""
        Dim company_tel As String = ""
        Dim company_fax As String = ""
        Dim company_bankaccount_name As String = ""
        Dim company_bankaccount_no As String = ""
        Dim company_zip As String = ""
        Dim daihyo As String = ""
        Dim yupackary(48) As String
        Dim syohinprice1 As Long
        Dim syohinprice2 As Long
        Dim syohinprice3 As Long

        ' Only the value "2" of the yupack_dentyp setting has an effect: it later sets slot 33 to
        ' "1", and anything else gives "0".
        cmn.cmnModule.GetIniFile("outside", "yupack_dentyp", yupack)

        Dim clsCompany As New cls.Cls_company
        ' The company object is disposed on both the early-exit path and the normal path.
        If Not clsCompany.SearchKey(ClsGloval.gs_company) Then
            clsCompany.Dispose()
            Exit Sub
        End If
        ' Each company field is read in its own Try, so a field whose read or Trim throws (for
        ' example a Nothing value) becomes empty without losing the other fields.
        Try
            company_name = clsCompany.company_name.Trim()
        Catch ex As Exception
            company_name = ""
        End Try
        Try
            company_zip = clsCompany.company_zip.Trim()
        Catch ex As Exception
            company_zip = ""
        End Try
        Try
            company_add1 = clsCompany.company_add1.Trim()
        Catch ex As Exception
            company_add1 = ""
        End Try
        Try
            company_add2 = clsCompany.company_add2.Trim()
        Catch ex As Exception
            company_add2 = ""
        End Try

        Try
            company_tel = clsCompany.company_tel.Trim()
        Catch ex As Exception
            company_tel = ""
        End Try
        Try
            company_fax = clsCompany.company_fax.Trim()
        Catch ex As Exception
            company_fax = ""
        End Try
        Try
            ' The bank account name and number are copied as they are, without Trim.
            company_bankaccount_name = clsCompany.company_bankaccount_name
        Catch ex As Exception
            company_bankaccount_name = ""
        End Try
        Try
            company_bankaccount_no = clsCompany.company_bankaccount_no
        Catch ex As Exception
            company_bankaccount_no = ""
        End Try

        Try
            daihyo = clsCompany.daihyo_name.Trim()
        Catch ex As Exception
            daihyo = ""
        End Try

        clsCompany.Dispose()

        ' The zip is left-padded with spaces to 7 characters, then a hyphen is inserted after the
        ' third character: "1234567" becomes "123-4567", and "12345" becomes "  1-2345".
        yupackary(0) = buydetail.Customer_zip.PadLeft(7, " ").Insert(3, "-")
        ' Address lines and name2 are joined, and each half-width space becomes a full-width
        ' space.
        yupackary(1) = (buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3 & buydetail.Customer_name2).Replace(" ", "　")
        ' The name goes to full-width characters and the kana to half-width; the same Wide/Narrow
        ' choices are reused for the sender slots.
        yupackary(2) = StrConv(buydetail.Customer_name, VbStrConv.Wide)
        yupackary(3) = StrConv(buydetail.Customer_kana, VbStrConv.Narrow)

        ' Honorific codes map "001" and "003" to "1", "002" to "3", and any other value (including
        ' empty) to "9". The sender slot 12 uses the same mapping.
        If buydetail.keisyo = "001" Then
            yupackary(4) = "1"
        ElseIf buydetail.keisyo = "002" Then
            yupackary(4) = "3"
        ElseIf buydetail.keisyo = "003" Then
            yupackary(4) = "1"
        Else
            yupackary(4) = "9"
        End If
        yupackary(5) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow)
        yupackary(6) = buydetail.Customer_email
        ' Customer id is zero-padded to six digits, so "42" becomes "000042"; longer ids stay
        ' unchanged.
        yupackary(7) = buydetail.Customer_id.PadLeft(6, "0")

        ' Slots 8 to 15 hold the sender. Buy mode uses the buyer. Syohin mode uses the company
        ' when the buyer ships to themselves, otherwise the buyer. Any other mode leaves the
        ' sender blank (honorific "9") for self-shipments, otherwise uses the buyer.
        If j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.Buy Then
            '会員をセット
            yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
            yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
            yupackary(10) = buy.Customer_name
            yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
            If buy.keisyo = "001" Then
                yupackary(12) = "1"
            ElseIf buy.keisyo = "002" Then
                yupackary(12) = "3"
            ElseIf buy.keisyo = "003" Then
                yupackary(12) = "1"
            Else
                yupackary(12) = "9"
            End If
            yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
            yupackary(14) = buy.Customer_email
            yupackary(15) = buy.Customer_id.PadLeft(6, "0")
        ElseIf j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.Syohin Then
            '商品送り先の会員＝発注した会員
            If buy.Customer_id = buydetail.Customer_id Then
                ' The company sender uses the same zip formatting, and its name is the company
                ' name, a space and the representative name. Slot 15 holds the company code
                ' without padding.
                yupackary(8) = company_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (company_add1 & company_add2).Replace(" ", "　")
                yupackary(10) = company_name + " " + daihyo
                yupackary(11) = ""
                yupackary(12) = "9"
                yupackary(13) = StrConv(company_tel, VbStrConv.Narrow)
                yupackary(14) = ""
                yupackary(15) = ClsGloval.gs_company
            Else
                '会員をセット
                yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
                yupackary(10) = buy.Customer_name
                yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
                If buy.keisyo = "001" Then
                    yupackary(12) = "1"
                ElseIf buy.keisyo = "002" Then
                    yupackary(12) = "3"
                ElseIf buy.keisyo = "003" Then
                    yupackary(12) = "1"
                Else
                    yupackary(12) = "9"
                End If
                yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                yupackary(14) = buy.Customer_email
                yupackary(15) = buy.Customer_id.PadLeft(6, "0")
            End If

        Else

            Dim flg As Boolean = True

            '会員をセット
            If buy.Customer_id = buydetail.Customer_id Then '発注した会員＝全て空欄
                yupackary(8) = ""
                yupackary(9) = ""
                yupackary(10) = ""
                yupackary(11) = ""
                yupackary(12) = "9"
                yupackary(13) = ""
                yupackary(14) = ""
                yupackary(15) = ""
            Else
                yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
                yupackary(10) = buy.Customer_name
                yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
                If buy.keisyo = "001" Then
                    yupackary(12) = "1"
                ElseIf buy.keisyo = "002" Then
                    yupackary(12) = "3"
                ElseIf buy.keisyo = "003" Then
                    yupackary(12) = "1"
                Else
                    yupackary(12) = "9"
                End If
                yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                yupackary(14) = buy.Customer_email
                yupackary(15) = buy.Customer_id.PadLeft(6, "0")
            End If

        End If

        '商品
        yupackary(16) = buydetail.syohin_id1
        ' Slot 17 is the full-width first product name, with " × quantity" appended unless the
        ' quantity is "" or "0". For example, Syohin_su1 "3" adds " × 3".
        yupackary(17) = StrConv(buydetail.syohin_name1, VbStrConv.Wide) + IIf(buydetail.Syohin_su1 = "" Or buydetail.Syohin_su1 = "0", "", " × " & buydetail.Syohin_su1)
        ' Slots 18 to 24 are fixed defaults that no input changes.
        yupackary(18) = "0"
        yupackary(19) = "0"
        yupackary(20) = "0"
        yupackary(21) = "0"
        yupackary(22) = "0"
        yupackary(23) = ""
        yupackary(24) = ""
        '伝票№
        yupackary(25) = buydetail.Denno.PadLeft(6, "0") + buydetail.row_no.PadLeft(2, "0")
        yupackary(26) = ""

        '配達希望日
        If j.HaitatuNonPrint = True Then
            yupackary(27) = "0"
            yupackary(28) = ""
        Else
            If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
                yupackary(27) = "0"
                yupackary(28) = ""
            Else
                yupackary(27) = "3"
                yupackary(28) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyy/MM/dd")
            End If
        End If

        '配達希望時間
        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            yupackary(29) = "99"
        Else
            yupackary(29) = buydetail.kibo_jikan
            Select Case Convert.ToInt64(yupackary(29))
                Case Is < 12
                    yupackary(29) = "60"

                Case Is < 14
                    yupackary(29) = "62"
                Case Is < 16
                    yupackary(29) = "63"
                Case Is < 18
                    yupackary(29) = "64"
                Case Is < 20
                    yupackary(29) = "65"
                Case Is < 22
                    yupackary(29) = "66"
                Case Else
                    yupackary(29) = "99"
            End Select
        End If

        ' Slots 30 to 32 are fixed defaults; slot 33 depends on the ini setting read at the start.
        yupackary(30) = "1"
        yupackary(31) = "0"
        yupackary(32) = "0"
        If yupack = "2" Then
            yupackary(33) = "1"
        Else
            yupackary(33) = "0"
        End If

        '商品価格全て足してセット
        Try
            syohinprice1 = Convert.ToInt64(buydetail.Syohin_amount1)
        Catch ex As Exception
            syohinprice1 = 0
        End Try
        Try
            syohinprice2 = Convert.ToInt64(buydetail.Syohin_amount2)
        Catch ex As Exception
            syohinprice2 = 0
        End Try
        Try
            syohinprice3 = Convert.ToInt64(buydetail.Syohin_amount3)
        Catch ex As Exception
            syohinprice3 = 0
        End Try


        yupackary(34) = (syohinprice1 + syohinprice2 + syohinprice3).ToString
        yupackary(35) = "0"
        yupackary(36) = ""
        yupackary(37) = "0"

        'クール便指定
        Select Case buydetail.coolsoryo
            Case "1"
                yupackary(38) = "1"
            Case "2"
                yupackary(38) = "2"
            Case Else
                yupackary(38) = "0"
        End Select

        yupackary(39) = "2"
        yupackary(40) = "0"

        'セット内容品 & 数量
        yupackary(41) = StrConv(buydetail.syohin_name2, VbStrConv.Wide) + IIf(buydetail.Syohin_su2 = "" Or buydetail.Syohin_su2 = "0", "", " × " & buydetail.Syohin_su2)
        yupackary(42) = StrConv(buydetail.syohin_name3, VbStrConv.Wide) + IIf(buydetail.Syohin_su3 = "" Or buydetail.Syohin_su3 = "0", "", " × " & buydetail.Syohin_su3)

        '伝票№
        If j.DennoNonPrint = True Then
            yupackary(43) = ""
        Else
            yupackary(43) = "受付№：" + buy.Denno + "-" + buydetail.sort_no
        End If


        'のし名
        If j.NoshiPrint = True Then
            yupackary(44) = StrConv(buydetail.noshi_name, VbStrConv.Wide)
        Else
            yupackary(44) = ""
        End If

        '手入力
        If j.TekiyoPrint = True Then
            yupackary(45) = StrConv(buydetail.tekiyo_cd, VbStrConv.Wide)
        Else
            yupackary(45) = ""
        End If

        yupackary(46) = ""
        yupackary(47) = ""
        yupackary(48) = ""

        '次行へ
        yupackcnt.Add(yupackary)

    End Sub

    ''' <summary>
    ''' Runs two count queries with identical filters: company, print_flg equal to is_querykbn, and
    ''' registration date between idt_s and idt_e. The first query unions a single total row
    ''' (union_no 1, empty hinsyu_cd, '全件') with per-kind counts (union_no 2), ordered so the total
    ''' row comes first. The second query returns per-product counts (union_no 3), with the product
    ''' name in the hinsyu_name column.
    ''' </summary>
    Private Sub M_ue_NonPrintQuery()
        Dim SCCHK As String
        Dim yupackds As New DataSet
        Dim cardds As New DataSet
        Dim cards As New DataSet
        Dim t As Integer = 0

        SCCHK = ""
        SCCHK &= "SELECT 1 AS union_no, '' AS hinsyu_cd, '全件' AS hinsyu_name, COUNT(*) AS kensu, '' AS syohin_id " & vbNewLine
        SCCHK &= "FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON " & vbNewLine
        SCCHK &= "(v_syohin_detail.company_cd = m_syohin.company_cd) AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) " & vbNewLine
        SCCHK &= "LEFT OUTER JOIN m_hinsyu ON " & vbNewLine
        SCCHK &= "(m_syohin.company_cd = m_hinsyu.company_cd) AND " & vbNewLine
        SCCHK &= "(m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd) " & vbNewLine
        ' Single quotes in the company code and query kind are doubled before being embedded. The
        ' dates are embedded through ToString, so their text follows the current culture's format.
        SCCHK &= "WHERE (v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.print_flg = '" & Replace(is_querykbn, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "( v_syohin_detail.den_toroku_dt between '" & idt_s.ToString() & "' and '" & idt_e.ToString() & "' ) " & vbNewLine
        SCCHK &= "UNION ALL " & vbNewLine
        SCCHK &= "SELECT 2, m_syohin.hinsyu_cd, m_hinsyu.hinsyu_name, COUNT(*), '' " & vbNewLine
        SCCHK &= "FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON " & vbNewLine
        SCCHK &= "(v_syohin_detail.company_cd = m_syohin.company_cd) AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) " & vbNewLine
        SCCHK &= "LEFT OUTER JOIN m_hinsyu ON " & vbNewLine
        SCCHK &= "(m_syohin.company_cd = m_hinsyu.company_cd) AND " & vbNewLine
        SCCHK &= "(m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd) " & vbNewLine
        SCCHK &= "WHERE (v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.print_flg = '" & Replace(is_querykbn, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "( v_syohin_detail.den_toroku_dt between '" & idt_s.ToString() & "' and '" & idt_e.ToString() & "' ) " & vbNewLine
        SCCHK &= "GROUP BY m_syohin.hinsyu_cd, m_hinsyu.hinsyu_name " & vbNewLine
        SCCHK &= "ORDER BY 1, 2"

        ' If either query fails, the method exits before the spread's data source is changed.
        If Not MySqlSelect(SCCHK, cards, True) Then
            Exit Sub
        End If

        SCCHK = ""
        SCCHK &= "SELECT 3 AS union_no, m_syohin.hinsyu_cd AS hinsyu_cd, m_syohin.syohin_name AS hinsyu_name, " & vbNewLine
        SCCHK &= "COUNT(*) AS kensu, v_syohin_detail.syohin_id1 AS syohin_id " & vbNewLine
        SCCHK &= "FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON " & vbNewLine
        SCCHK &= "(v_syohin_detail.company_cd = m_syohin.company_cd) AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) " & vbNewLine
        SCCHK &= "LEFT OUTER JOIN m_hinsyu ON " & vbNewLine
        SCCHK &= "(m_syohin.company_cd = m_hinsyu.company_cd) AND " & vbNewLine
        SCCHK &= "(m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd) " & vbNewLine
        SCCHK &= "WHERE (v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "(v_syohin_detail.print_flg = '" & Replace(is_querykbn, "'", "''") & "') AND " & vbNewLine
        SCCHK &= "( v_syohin_detail.den_toroku_dt between '" & idt_s.ToString() & "' and '" & idt_e.ToString() & "' ) " & vbNewLine
        SCCHK &= "GROUP BY m_syohin.hinsyu_cd, v_syohin_detail.syohin_id1, m_syohin.syohin_name " & vbNewLine
        SCCHK &= "ORDER BY m_syohin.hinsyu_cd, v_syohin_detail.syohin_id1"

        If Not MySqlSelect(SCCHK, cardds, True) Then
            Exit Sub
        End If

        ' The parent and child tables declare the same five columns in the same order. The spread
        ' therefore shows name and count first on both levels and can hide hinsyu_cd, syohin_id
        ' and union_no as columns 2 to 4.
        Dim ParTable As New DataTable("Bunrui")
        ParTable.Columns.Add("hinsyu_name", Type.GetType("System.String"))
        ParTable.Columns.Add("kensu", Type.GetType("System.Int16"))
        ParTable.Columns.Add("hinsyu_cd", Type.GetType("System.String"))
        ParTable.Columns.Add("syohin_id", Type.GetType("System.String"))
        ParTable.Columns.Add("union_no", Type.GetType("System.Int16"))

        For t = 0 To cards.Tables(0).Rows.Count - 1
            ParTable.ImportRow(cards.Tables(0).Rows(t))
        Next

        yupackds.Tables.Add(ParTable)

        Dim ChiTable As New DataTable("Syohin")
        ChiTable.Columns.Add("hinsyu_name", Type.GetType("System.String"))
        ChiTable.Columns.Add("kensu", Type.GetType("System.Int16"))
        ChiTable.Columns.Add("hinsyu_cd", Type.GetType("System.String"))
        ChiTable.Columns.Add("syohin_id", Type.GetType("System.String"))
        ChiTable.Columns.Add("union_no", Type.GetType("System.Int16"))

        For t = 0 To cardds.Tables(0).Rows.Count - 1
            ChiTable.ImportRow(cardds.Tables(0).Rows(t))
        Next
        yupackds.Tables.Add(ChiTable)


        ' Each parent row's children are the product rows with the same hinsyu_cd. By default this
        ' also creates a unique constraint on the parent column and a foreign key on the child
        ' column, so a duplicate parent code or an orphaned child code makes this call throw.
        yupackds.Relations.Add("Relation1", ParTable.Columns("hinsyu_cd"), ChiTable.Columns("hinsyu_cd"))

        Dim HinsyuView As FarPoint.Win.Spread.SheetView
        fp_printsu.SuspendLayout()
        fps_printsu.DataSource = yupackds
        ' Columns 2 to 4 hold hinsyu_cd, syohin_id and union_no. They stay hidden but are read by
        ' position in the double-click handler.
        fps_printsu.Columns(2).Visible = False
        fps_printsu.Columns(3).Visible = False
        fps_printsu.Columns(4).Visible = False

        ' Freezing one row keeps the total row, which the ORDER BY puts first, in view while
        ' scrolling.
        fps_printsu.FrozenRowCount = 1

        ' Parent rows whose child view has no rows lose their expand button, so only kinds with
        ' products can be opened.
        For t = 0 To fp_printsu.ActiveSheet.RowCount - 1
            HinsyuView = fp_printsu.ActiveSheet.GetChildView(t, 0)

            If HinsyuView.RowCount = 0 Then
                fp_printsu.Sheets(0).SetRowExpandable(t, False)
            End If
        Next

        fp_printsu.ResumeLayout(True)
        SplitContainer1.SplitterDistance = 345
    End Sub
    '親スプレッドセルクリック
    Private Sub fp_printsu_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_printsu.CellClick

        ' Clicks on row or column headers are ignored; a cell click only moves the sheet's active
        ' row to the clicked row.
        If e.RowHeader = True Then
            Exit Sub
        End If

        'カラムヘッダーをクリック時処理を行わない
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_printsu.ActiveRowIndex = e.Row
    End Sub
    '親スプレッドダブルクリック
    Private Sub fp_printsu_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_printsu.CellDoubleClick

        If e.RowHeader = True Then
            Exit Sub
        End If

        'カラムヘッダーをクリック時処理を行わない
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        'タイトルクリック時処理を行わない
        If e.Row < 0 Then
            Exit Sub
        End If

        ' On the parent sheet, the total row (union_no 1 in column 4) selects the first kind
        ' entry. A row with no hinsyu_cd does the same and also sets syobun_flg. Any other row
        ' selects its hinsyu_cd in SyobunList, and a failure there is swallowed.
        If e.View.Sheets(0).SheetName = "ParentSheet" Then
            If e.View.Sheets(0).Cells(e.Row, 4).Value = 1 Then
                rb_syobun.Checked = True
                cmb_syobun.SelectedIndex = 0
            Else
                If e.View.Sheets(0).Cells(e.Row, 2).Value = Nothing Then
                    rb_syobun.Checked = True
                    cmb_syobun.SelectedIndex = 0
                    syobun_flg = True
                Else
                    Try
                        rb_syobun.Checked = True
                        cmb_syobun.SelectedIndex = SyobunList.IndexOf(e.View.Sheets(0).Cells(e.Row, 2).Value.ToString())
                    Catch ex As Exception

                    End Try
                End If
            End If
        Else
            ' On a child sheet, the product id in hidden column 3 is looked up in SyohinList to
            ' select the product filter; errors are swallowed.
            Try
                rb_syohin.Checked = True
                cmb_syohin.SelectedIndex = SyohinList.IndexOf(e.View.Sheets(0).Cells(e.Row, 3).Value.ToString())
            Catch ex As Exception

            End Try

        End If

        ' Both flags are cleared before M_ue_query runs, so the new query uses only the kind or
        ' product filter just chosen.
        siharai_flg = False
        hasoudt_flg = False

        '新たな条件にてクエリ
        M_ue_query()

    End Sub

    ''' <summary>
    ''' Each expanded child sheet gets the same look and row mode. Headers are hidden, the name
    ''' (250) and count (48) columns stay visible, and the same three key columns as the parent are
    ''' hidden.
    ''' </summary>
    Private Sub fp_printsu_ChildViewCreated(sender As Object, e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fp_printsu.ChildViewCreated
        FarPoint.Win.Spread.DefaultSkins.Professional2.Apply(e.SheetView)
        e.SheetView.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        e.SheetView.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        e.SheetView.DefaultStyle.ForeColor = Color.Black
        e.SheetView.Rows.Default.Height = 26

        e.SheetView.ColumnHeaderVisible = False
        e.SheetView.RowHeaderVisible = False

        e.SheetView.Columns(0).Width = 250
        e.SheetView.Columns(1).Width = 48
        e.SheetView.Columns(2).Visible = False
        e.SheetView.Columns(3).Visible = False
        e.SheetView.Columns(4).Visible = False
    End Sub

    ''' <summary>
    ''' Child workbooks show scroll bars only when their content overflows.
    ''' </summary>
    Private Sub fp_printsu_ChildWorkbookCreated(sender As Object, e As FarPoint.Win.Spread.ChildWorkbookCreatedEventArgs) Handles fp_printsu.ChildWorkbookCreated
        e.Workbook.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        e.Workbook.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    End Sub


End Class
