' Builds four summary lists of the current company's detail rows whose print flag is '0'. Each
' list comes from one SQL query whose rows are grouped counts plus a total row, and each list is
' filled into its own grid: delivery-requested date, summary code, registration date broken down
' by product, and scheduled date. All four grids are reset and emptied first. The queries then run
' in a fixed order, and a failed query ends the method, so any grids after it stay empty.
Imports cmn

Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "初期処理用"

    ''' <summary>
    ''' Fills every grid with the same column layout: column 0 holds the label, column 1 the count,
    ''' column 2 the sort marker and column 3 the grouping key. The product grid also keeps the
    ''' product id in column 4.
    ''' </summary>
    Private Sub ue_NonPrintQuery()


        ''★一覧用 
        fps_dtsyohin.ActiveRowIndex = 0
        fps_dtsyohin.ActiveColumnIndex = 0
        fps_kibodt.ActiveRowIndex = 0
        fps_kibodt.ActiveColumnIndex = 0
        fps_tekiyo.ActiveRowIndex = 0
        fps_tekiyo.ActiveColumnIndex = 0
        fps_yoteidt.ActiveRowIndex = 0
        fps_yoteidt.ActiveColumnIndex = 0

        '初期化
        fps_dtsyohin.RowCount = 0
        fps_kibodt.RowCount = 0
        fps_tekiyo.RowCount = 0
        fps_yoteidt.RowCount = 0


        '配達希望日

        Dim strSQL As String = ""

        ' In this union, sort 1 yields one count per requested date, with a NULL date shown as
        ' '指定なし'. Sort 2 yields the grand total with NULL label and key. The company code has each
        ' single quote doubled so it stays inside the SQL string literal.
        strSQL = " SELECT 1 sort,"
        strSQL += "	isnull(convert(varchar, Buy_detail.haitatsu_kibo_dt , 111), '指定なし') as hi,   "
        strSQL += "	 count(*) as kensu, haitatsu_kibo_dt  "
        strSQL += "	FROM Buy_detail "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	 ( Buy_detail.print_flg = '0' )   "
        strSQL += "	GROUP BY Buy_detail.haitatsu_kibo_dt "
        strSQL += " UNION ALL "
        strSQL += " SELECT 2, "
        strSQL += "	null,   "
        strSQL += "	 count(*) as kensu , null "
        strSQL += "	FROM Buy_detail "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	 ( Buy_detail.print_flg = '0' )   "
        ' This ORDER BY applies to the whole union. Sorting on column 1 first puts the sort-2
        ' total after every date row. Within sort 1, rows sort by the text of column 2, and format
        ' 111 text (yyyy/mm/dd) sorts in date order.
        strSQL += "	ORDER BY  1, 2 "

        Dim dsData As New DataSet

        ' When the query fails, the method stops here and all four grids are left with no rows.
        If modMSSSql.MySqlSelect(strSQL, dsData, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0

        Dim dr As DataRow
        For Each dr In dsData.Tables(0).Rows

            ' The grid grows one row per result row, and i tracks the row just added, so grid row
            ' i always matches result row i.
            fps_kibodt.RowCount = fps_kibodt.RowCount + 1

            ' DBNull converts to an empty string with ToString, so the total row stores "" as its
            ' key in column 3.
            fps_kibodt.Cells(i, 2).Value = dr("sort").ToString()
            fps_kibodt.Cells(i, 3).Value = dr("haitatsu_kibo_dt").ToString()

            If dr("sort") = 1 Then

                ' A string compared with Nothing in VB is treated like a comparison with an empty
                ' string, so both tests check for an empty label. The '指定なし' fallback only fires
                ' if the query returns an empty label.
                If (Not dr("hi").ToString() = Nothing) AndAlso (Not dr("hi").ToString() = "") Then
                    fps_kibodt.Cells(i, 0).Value = dr("hi")
                Else
                    fps_kibodt.Cells(i, 0).Value = "指定なし"
                End If
            Else
                fps_kibodt.Rows(i).BackColor = Drawing.Color.SkyBlue
                fps_kibodt.Rows(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                fps_kibodt.Cells(i, 0).Value = "合　　計"
                ' The total is the last row only because of the ORDER BY above. Freezing one
                ' trailing row keeps that total visible at the bottom while the rows above scroll.
                fps_kibodt.FrozenTrailingRowCount = 1
            End If

            fps_kibodt.Cells(i, 1).Value = dr("kensu")

            i += 1

        Next

        dsData.Dispose()


        '摘要区分

        dsData = New DataSet
        ' The summary-code list uses the same two-part shape. A NULL code becomes '指定なし' in SQL,
        ' but unlike the date lists, an empty-string code is shown as a blank label with no
        ' fallback.
        strSQL = "  SELECT 1 sort, "
        strSQL += "	isnull(Buy_detail.tekiyo_cd, '指定なし') as hi,   "
        strSQL += "	count(*) as kensu, Buy_detail.tekiyo_cd  "
        strSQL += "	FROM Buy_detail  "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	( Buy_detail.print_flg = '0' )	Group BY Buy_detail.tekiyo_cd "
        strSQL += "	UNION ALL "
        strSQL += "  SELECT 2, "
        strSQL += "	null,   "
        strSQL += "	count(*) as kensu, null  "
        strSQL += "	FROM Buy_detail  "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	( Buy_detail.print_flg = '0' )			 "
        strSQL += "	order by 1, 2 "


        If modMSSSql.MySqlSelect(strSQL, dsData, True) = False Then
            Exit Sub
        End If

        i = 0
        Dim dr1 As DataRow
        For Each dr1 In dsData.Tables(0).Rows


            fps_tekiyo.RowCount = fps_tekiyo.RowCount + 1

            fps_tekiyo.Cells(i, 2).Value = dr1("sort").ToString()
            fps_tekiyo.Cells(i, 3).Value = dr1("tekiyo_cd").ToString()

            fps_tekiyo.Cells(i, 1).Value = dr1("kensu")

            If dr1("sort") = 1 Then
                fps_tekiyo.Cells(i, 0).Value = dr1("hi")
            Else

                fps_tekiyo.Rows(i).BackColor = Drawing.Color.SkyBlue
                fps_tekiyo.Rows(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                fps_tekiyo.Cells(i, 0).Value = "合　　計"
                fps_tekiyo.FrozenTrailingRowCount = 1
            End If
            i += 1

        Next

        dsData.Dispose()

        '伝票登録日・商品別

        dsData = New DataSet


        ' Three levels go into one list. Sort 1 is a header count per registration date. Sort 2 is
        ' a count per date and product. Sort 3 is the grand total. The inner join to m_syohin
        ' drops detail rows that have no matching product, so no level counts them.
        strSQL = "SELECT" & vbCrLf
        strSQL += "  1 sort, " & vbCrLf
        strSQL += "  ISNULL(CONVERT(varchar, v_syohin_detail.den_toroku_dt, 111), " & vbCrLf
        strSQL += "  '指定なし') as hi, " & vbCrLf
        strSQL += "  COUNT(*) as kensu, " & vbCrLf
        strSQL += "  null as syohin_name, " & vbCrLf
        strSQL += "  null syohin_id, " & vbCrLf
        strSQL += "  v_syohin_detail.den_toroku_dt" & vbCrLf
        strSQL += "FROM" & vbCrLf
        strSQL += "  v_syohin_detail, " & vbCrLf
        strSQL += "  m_syohin" & vbCrLf
        strSQL += "WHERE" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = m_syohin.company_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "')" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.print_flg = '0')" & vbCrLf
        strSQL += "GROUP BY" & vbCrLf
        strSQL += "  v_syohin_detail.den_toroku_dt" & vbCrLf

        strSQL += "UNION" & vbCrLf
        strSQL += "  ALL" & vbCrLf
        strSQL += "SELECT" & vbCrLf
        strSQL += "  2, " & vbCrLf
        strSQL += "  ISNULL(CONVERT(varchar, v_syohin_detail.den_toroku_dt, 111), " & vbCrLf
        strSQL += "  '指定なし') as hi, " & vbCrLf
        strSQL += "  COUNT(*) as kensu, " & vbCrLf
        strSQL += "  m_syohin.syohin_name, " & vbCrLf
        strSQL += "  v_syohin_detail.syohin_id1, " & vbCrLf
        strSQL += "  v_syohin_detail.den_toroku_dt" & vbCrLf
        strSQL += "FROM" & vbCrLf
        strSQL += "  v_syohin_detail, " & vbCrLf
        strSQL += "  m_syohin" & vbCrLf
        strSQL += "WHERE" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = m_syohin.company_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "')" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.print_flg = '0')" & vbCrLf
        strSQL += "GROUP BY" & vbCrLf
        strSQL += "  v_syohin_detail.den_toroku_dt, " & vbCrLf
        strSQL += "  v_syohin_detail.syohin_id1, " & vbCrLf
        strSQL += "  m_syohin.syohin_name" & vbCrLf
        strSQL += "UNION" & vbCrLf
        strSQL += "  ALL" & vbCrLf
        strSQL += "SELECT" & vbCrLf
        strSQL += "  3 sort, " & vbCrLf
        strSQL += "  '' as hi, " & vbCrLf
        strSQL += "  COUNT(*) as kensu, " & vbCrLf
        strSQL += "  null, " & vbCrLf
        strSQL += "  null, " & vbCrLf
        ' The total row gets the literal date 3000/12/31 so that ordering by column 6 places it
        ' after every real registration date.
        strSQL += "  '3000/12/31'" & vbCrLf
        strSQL += "FROM" & vbCrLf
        strSQL += "  v_syohin_detail, " & vbCrLf
        strSQL += "  m_syohin" & vbCrLf
        strSQL += "WHERE" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = m_syohin.company_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.syohin_id1 = m_syohin.syohin_cd)" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "')" & vbCrLf
        strSQL += "AND" & vbCrLf
        strSQL += "(v_syohin_detail.print_flg = '0')" & vbCrLf
        ' Rows are ordered by date, then sort, then product id. For two dates A and B, the list is
        ' A header, A products by id, B header, B products, then the total. Rows with a NULL date
        ' come first, because SQL Server sorts NULL lowest.
        strSQL += "ORDER BY" & vbCrLf
        strSQL += "  6, " & vbCrLf
        strSQL += "  1, " & vbCrLf
        strSQL += "  5"

        If modMSSSql.MySqlSelect(strSQL, dsData, True) = False Then
            Exit Sub
        End If


        i = 0

        Dim dr2 As DataRow
        For Each dr2 In dsData.Tables(0).Rows

            fps_dtsyohin.RowCount = fps_dtsyohin.RowCount + 1

            ' These values are copied without ToString, so NULL columns such as the header's
            ' product id reach the cell as DBNull rather than "".
            fps_dtsyohin.Cells(i, 1).Value = dr2("kensu")
            fps_dtsyohin.Cells(i, 2).Value = dr2("sort")
            fps_dtsyohin.Cells(i, 3).Value = dr2("den_toroku_dt")
            fps_dtsyohin.Cells(i, 4).Value = dr2("syohin_id")


            ' Here the sort marker is compared as text. Header rows use LightSkyBlue and a bold
            ' font, so they stand apart from the SkyBlue total row.
            If "1" = dr2("sort").ToString() Then

                fps_dtsyohin.Rows(i).BackColor = Drawing.Color.LightSkyBlue
                fps_dtsyohin.Rows(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                fps_dtsyohin.Cells(i, 0).Value = dr2("hi")
            ElseIf dr2("sort").ToString() = "2" Then
                ' Product rows take the product name as their label, and the date they belong to
                ' is visible only through the header row above them.
                fps_dtsyohin.Cells(i, 0).Value = dr2("syohin_name")
            Else
                fps_dtsyohin.Rows(i).BackColor = Drawing.Color.SkyBlue
                fps_dtsyohin.Rows(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                fps_dtsyohin.Cells(i, 0).Value = "合　　計"

                fps_dtsyohin.FrozenTrailingRowCount = 1

            End If

            i += 1
        Next

        dsData.Dispose()


        '納期
        dsData = New DataSet

        ' The scheduled-date list repeats the requested-date query shape exactly, including
        ' putting the sort-2 total after the per-date rows.
        strSQL = " SELECT 1 sort,"
        strSQL += "	isnull(convert(varchar, Buy_detail.yotei_dt , 111), '指定なし') as hi,   "
        strSQL += "	 count(*) as kensu, yotei_dt  "
        strSQL += "	FROM Buy_detail "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	 ( Buy_detail.print_flg = '0' )   "
        strSQL += "	GROUP BY Buy_detail.yotei_dt "
        strSQL += " UNION ALL "
        strSQL += " SELECT 2, "
        strSQL += "	null,   "
        strSQL += "	 count(*) as kensu , null "
        strSQL += "	FROM Buy_detail "
        strSQL += "	WHERE ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        strSQL += "	 ( Buy_detail.print_flg = '0' )   "
        strSQL += "	ORDER BY  1, 2 "

        If modMSSSql.MySqlSelect(strSQL, dsData, True) = False Then
            Exit Sub
        End If

        i = 0
        ' The dr variable from the first list is reused, and i restarts at 0 because this grid was
        ' emptied above.
        For Each dr In dsData.Tables(0).Rows

            fps_yoteidt.RowCount = fps_yoteidt.RowCount + 1

            fps_yoteidt.Cells(i, 2).Value = dr("sort").ToString()
            fps_yoteidt.Cells(i, 3).Value = dr("yotei_dt").ToString()


            ' This follows the same rule as the requested-date grid: empty labels fall back to
            ' '指定なし', and the non-1 row becomes the frozen, highlighted total.
            If dr("sort") = 1 Then

                If (Not dr("hi").ToString() = Nothing) AndAlso (Not dr("hi").ToString() = "") Then
                    fps_yoteidt.Cells(i, 0).Value = dr("hi")
                Else
                    fps_yoteidt.Cells(i, 0).Value = "指定なし"
                End If
            Else
                fps_yoteidt.Rows(i).BackColor = Drawing.Color.SkyBlue
                fps_yoteidt.Rows(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                fps_yoteidt.Cells(i, 0).Value = "合　　計"
                fps_yoteidt.FrozenTrailingRowCount = 1

            End If

            ' The count is written after the branch, so total rows and date rows both get their
            ' count in column 1.
            fps_yoteidt.Cells(i, 1).Value = dr("kensu")

            i += 1

        Next

    End Sub

#End Region

End Class
