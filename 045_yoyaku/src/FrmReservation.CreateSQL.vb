' Builds and shows a per-product, per-day stock grid for the reservation form, and handles several
' of its button and menu events. CreateSQL assembles a SQL Server PIVOT query over the window
' idt_s to idt_e. SpreadDataSet lays the result into fps_list with one column per day and a frozen
' total row. Double-clicking a count opens FrmYoyakuDetail and then reruns both methods to refresh
' the grid. The customer menu items open Frm_cust modally, hand it the same ClsGloval object
' exposed through GetValue, and attach a callback before showing it. ClsGloval must be set through
' SetValue before any query is built, because every company filter reads gs_company from it.
Imports cls.cls_connect
Imports ExTextBox.ExTextBox
Imports ExTextBox.ExNumberBox
Imports cmn
Imports cmn.cmnModule
Imports kihon
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient


Partial Public Class FrmReservation
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Groups three parallel product slots, each with ID, quantity, unit price, amount, flag and
    ''' name, where the slot-3 fields are marked for sets, together with the requested and scheduled
    ''' date strings and the management number.
    ''' </summary>
    Structure StrSyukasiji
        Dim SyohinId As String          '//  商品ID
        Dim SyohinSu As Long            ' 商品数量
        Dim SyohinId2 As String         '//  商品ID2
        Dim SyohinSu2 As Long           ' 商品数量2
        Dim SyohinId3 As String         '//  商品ID(セット時）
        Dim SyohinSu3 As Long           ' 商品数量3(セット時）
        Dim KiboDt As String            '//  希望日時
        Dim YoteiDt As String           '//  予定日時
        Dim kanrino As Long             '//　フォオルダ管理No
        Dim SyohinTanka As Decimal      '//　商品単価1
        Dim SyohinTanka2 As Decimal     '//　商品単価2
        Dim SyohinTanka3 As Decimal     '//　商品単価3(セット時)
        Dim SyohinAmount As Decimal     '//　商品金額1
        Dim SyohinAmount2 As Decimal    '//　商品金額2
        Dim SyohinAmount3 As Decimal    '//　商品金額3(セット時)
        Dim SyohinFlg As String         '//　商品フラグ
        Dim SyohinFlg2 As String        '//　商品フラグ2
        Dim SyohinFlg3 As String        '//　商品フラグ3
        Dim Soryo As String
        Dim SyohinName As String        '//  商品Name
        Dim SyohinName2 As String       '//  商品Name2
        Dim SyohinName3 As String       '//  商品Name3(セット時)

    End Structure
    ''' <summary>
    ''' 期間の区切り　日・週・月にて指定を行う
    ''' 2016.09.03
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EnumInterval
        Day = 0
        Week = 1
        Month = 2
    End Enum


    ''' <summary>
    ''' Moves syori_dt forward from kijun_dt to the first date whose weekday checkbox is not ticked.
    ''' It returns False and leaves syori_dt untouched when all seven are ticked. The list index
    ''' matches DayOfWeek: ckb_yobi7 fills slot 0 (Sunday), and ckb_yobi1 to ckb_yobi6 fill slots 1
    ''' to 6 (Monday to Saturday).
    ''' </summary>
    Private Function CheckYobi(ByVal kijun_dt As Date, ByRef syori_dt As Date) As Boolean
        Dim lst As New List(Of Boolean)
        Dim ln_cnt As Integer = 0

        If ckb_yobi7.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If

        If ckb_yobi1.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If
        If ckb_yobi2.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If
        If ckb_yobi3.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If
        If ckb_yobi4.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If
        If ckb_yobi5.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If
        If ckb_yobi6.Checked = True Then
            lst.Add(True)

            ln_cnt = ln_cnt + 1
        Else
            lst.Add(False)
        End If

        ' With every day excluded no date can qualify, so returning here keeps the search loop
        ' below from running forever.
        If ln_cnt = 7 Then Return False

        syori_dt = kijun_dt
        ' Whenever the current date falls on a ticked weekday, the loop advances one day and sets
        ' i to -1, so the Next step restarts the scan at slot 0 while the end bound stays 6.
        ' Example: kijun_dt on a Saturday with slots 6 and 0 ticked moves to Sunday, then to
        ' Monday, then passes a full scan and returns Monday.
        For i = 0 To lst.Count - 1
            If lst(i) = True Then
                If syori_dt.DayOfWeek = i Then
                    syori_dt = syori_dt.AddDays(1)
                    i = -1
                End If
            End If

        Next

        Return True
    End Function

    ''' <summary>
    ''' Returns one SQL Server query with a row per product of the current company: syohin_id,
    ''' syohin_name, serchcd, three summary counts, and one pivoted column per day from idt_s
    ''' through idt_e. SpreadDataSet reads these columns by the same names, so a renamed alias or a
    ''' changed date format must be changed there too.
    ''' </summary>
    Private Function CreateSQL() As String
        Dim ls_sql As String = ""
        Dim wdt_dt = idt_s

        ' miwari_su and total_su are correlated subqueries against PIVOT_TABLE that sum unshipped
        ' Syohin_su1 quantities, split by whether yotei_dt is still null.
        ls_sql = "SELECT syohin_id, syohin_name, serchcd, " & vbCrLf
        ls_sql = ls_sql & "(SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf
        ls_sql = ls_sql & "WHERE v.company_cd = PIVOT_TABLE.company_cd and " & vbCrLf
        ls_sql = ls_sql & "v.syohin_id1 = PIVOT_TABLE.syohin_id and " & vbCrLf
        ls_sql = ls_sql & "v.yotei_dt Is Null and v.hasou_dt is null ) as miwari_su, " & vbCrLf
        ls_sql = ls_sql & "(SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf
        ls_sql = ls_sql & "WHERE v.company_cd = PIVOT_TABLE.company_cd and " & vbCrLf
        ls_sql = ls_sql & "v.syohin_id1 = PIVOT_TABLE.syohin_id and " & vbCrLf
        ls_sql = ls_sql & "v.yotei_dt is not null and v.hasou_dt is null ) as total_su, " & vbCrLf

        ' save_su sums reservation quantities whose schedules are not yet created
        ' (yoteisakusei_flg = 0) across the three product slots. order_type '0' reads the period
        ' columns and '1' the spot columns, and a slot counts only when its quantity is nonzero
        ' and its product ID is not null.
        ls_sql = ls_sql & " ( SELECT  Sum(ts.syohinsu) " & vbCrLf
        ls_sql = ls_sql & "From (" & vbCrLf


        'キープ
        ls_sql = ls_sql & "SELECT company_cd, case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id1] end syohinid," & vbCrLf
        ls_sql = ls_sql & "case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su1] end syohinsu" & vbCrLf
        ls_sql = ls_sql & "From [t_reservation]" & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su1] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id1] end is not null and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0" & vbCrLf

        ' A UNION takes its column names from the first SELECT, so the outer ts.syohinid and
        ' ts.syohinsu also cover slots 2 and 3, even though those branches alias the ID as syohin1
        ' and leave the quantity unnamed.
        ls_sql = ls_sql & "UNION ALL" & vbCrLf

        ls_sql = ls_sql & "SELECT company_cd,  case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id2] end syohin1," & vbCrLf
        ls_sql = ls_sql & "case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su2] end" & vbCrLf
        ls_sql = ls_sql & "From [t_reservation]" & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su2] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id2] end is not null  and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0" & vbCrLf

        ls_sql = ls_sql & "UNION ALL" & vbCrLf

        ls_sql = ls_sql & "SELECT company_cd, case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id3] end syohin1," & vbCrLf
        ls_sql = ls_sql & "case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su3] end" & vbCrLf
        ls_sql = ls_sql & "From [t_reservation]" & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su3] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id3] end is not null   and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0 ) as ts" & vbCrLf
        ls_sql = ls_sql & "WHERE ts.company_cd = PIVOT_TABLE.company_cd and " & vbCrLf
        ls_sql = ls_sql & "ts.syohinid = PIVOT_TABLE.syohin_id  " & vbCrLf
        ls_sql = ls_sql & "Group By company_cd, syohinid ) as save_su,"

        ' Lists every day as a bracketed column, each followed by a comma except the last day,
        ' which is added after the loop. Example: a three-day window gives two comma-terminated
        ' names and then idt_e; if idt_s is after idt_e, only idt_e is listed.
        Do While wdt_dt <= idt_e.AddDays(-1)
            ls_sql = ls_sql & "[" & wdt_dt.ToString("yyyy/MM/dd") & "], " & vbCrLf
            wdt_dt = wdt_dt.AddDays(1)
        Loop
        ls_sql = ls_sql & "[" & idt_e.ToString("yyyy/MM/dd") & "] " & vbCrLf
        ' The inner source unions per-date detail quantities with reservation rows, then groups
        ' them so that each product and date string carries a single total before pivoting.
        ls_sql = ls_sql & "FROM (select tst.company_cd, tst.syohin_id, tst.syohin_name,tst.serchcd, tst.dt, sum(tst.syohin_su) syohin_su From " & vbCrLf
        ls_sql = ls_sql & "( SELECT m_syohin.company_cd, m_syohin.syohin_cd as syohin_id, m_syohin.syohin_name, " & vbCrLf
        ls_sql = ls_sql & "serchcd, " & vbCrLf
        ' Style 111 renders yotei_dt as yyyy/mm/dd, which must equal the bracketed column names
        ' built with the yyyy/MM/dd format, or the pivoted day columns come out empty.
        ls_sql = ls_sql & "CONVERT(nchar, v_syohin_detail.yotei_dt, 111) dt, " & vbCrLf
        ls_sql = ls_sql & " v_syohin_detail.Syohin_su1 as syohin_su " & vbCrLf
        ls_sql = ls_sql & "From v_syohin_detail LEFT OUTER JOIN m_syohin ON " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and v_syohin_detail.company_cd = m_syohin.company_cd " & vbCrLf
        ' The company code has its single quotes doubled so it can sit inside the quoted literal;
        ' the same escaping is repeated in every company filter below.
        ls_sql = ls_sql & "WHERE ( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.yotei_dt between '" & idt_s.ToString() & "' and '" & idt_e.ToString() & "' and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.hasou_dt is null ) or " & vbCrLf
        ls_sql = ls_sql & "( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.yotei_dt is null and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.hasou_dt is null ) or " & vbCrLf
        ls_sql = ls_sql & "( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.yotei_dt is not null and " & vbCrLf
        ls_sql = ls_sql & "v_syohin_detail.hasou_dt is null ) " & vbCrLf
        ls_sql = ls_sql & " UNION ALL " & vbCrLf

        ' Each reservation slot contributes its product with a Null date and a quantity of 0, so a
        ' product with reservations but no detail rows still gets a row; rows with a Null dt fall
        ' into no pivot column. The comma join with m_syohin supplies the name and serchcd, and
        ' the CASE equality to syohin_cd acts as its join condition.
        ls_sql = ls_sql & "SELECT t_reservation.company_cd, case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id1] end syohinid," & vbCrLf
        ls_sql = ls_sql & " m_syohin.syohin_name, serchcd, Null, 0 " & vbCrLf
        ls_sql = ls_sql & "From [t_reservation], m_syohin " & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su1] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id1] end is not null and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0" & vbCrLf
        ls_sql = ls_sql & " and case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id1] end = m_syohin.syohin_cd and"
        ls_sql = ls_sql & " t_reservation.company_cd = m_syohin.company_cd " & vbCrLf
        ls_sql = ls_sql & " and t_reservation.company_cd ='" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        ls_sql = ls_sql & "UNION ALL" & vbCrLf

        ls_sql = ls_sql & "SELECT t_reservation.company_cd,  case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id2] end syohin1," & vbCrLf
        ls_sql = ls_sql & " m_syohin.syohin_name, serchcd, Null, 0 " & vbCrLf
        ls_sql = ls_sql & "From [t_reservation], m_syohin " & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su2] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id2] end is not null  and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0" & vbCrLf
        ls_sql = ls_sql & " and case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins2]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id2] end = m_syohin.syohin_cd and"
        ls_sql = ls_sql & " t_reservation.company_cd = m_syohin.company_cd " & vbCrLf
        ls_sql = ls_sql & " and t_reservation.company_cd ='" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        ls_sql = ls_sql & "UNION ALL" & vbCrLf

        ls_sql = ls_sql & "SELECT t_reservation.company_cd, case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id3] end syohin1," & vbCrLf
        ls_sql = ls_sql & " m_syohin.syohin_name, serchcd, Null, 0 " & vbCrLf
        ls_sql = ls_sql & "From [t_reservation], m_syohin" & vbCrLf
        ls_sql = ls_sql & "Where case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohin_su3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_su3] end <> 0 and" & vbCrLf
        ls_sql = ls_sql & "case [order_type]" & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id3] end is not null   and" & vbCrLf
        ls_sql = ls_sql & "yoteisakusei_flg = 0 "
        ls_sql = ls_sql & " and case [order_type] " & vbCrLf
        ls_sql = ls_sql & "when '0' then [period_syohins3]" & vbCrLf
        ls_sql = ls_sql & "when '1' then [spot_syohin_id3] end = m_syohin.syohin_cd and"
        ls_sql = ls_sql & " t_reservation.company_cd = m_syohin.company_cd " & vbCrLf
        ls_sql = ls_sql & " and t_reservation.company_cd ='" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        ls_sql = ls_sql & " ) as tst Group By tst.company_cd, tst.syohin_id, tst.syohin_name, tst.serchcd, tst.dt"
        ls_sql = ls_sql & " ) t "

        ' PIVOT turns each listed dt value into a column holding the sum of syohin_su. The IN list
        ' is rebuilt from idt_s because the first loop left wdt_dt past the end, and it must name
        ' exactly the same days as the select list.
        ls_sql = ls_sql & "PIVOT ( sum(syohin_su) FOR dt in ( "
        wdt_dt = idt_s
        Do While wdt_dt <= idt_e.AddDays(-1)
            ls_sql = ls_sql & "[" & wdt_dt.ToString("yyyy/MM/dd") & "], " & vbCrLf
            wdt_dt = wdt_dt.AddDays(1)
        Loop
        ls_sql = ls_sql & "[" & idt_e.ToString("yyyy/MM/dd") & "] ) ) AS PIVOT_TABLE"

        Return ls_sql
    End Function

    ''' <summary>
    ''' Rebuilds fps_list from the first table of ds. The grid has five fixed columns (label,
    ''' product ID, save_su, miwari_su, total_su) followed by one column per day from idt_s through
    ''' idt_e inclusive, matching the pivot columns from CreateSQL.
    ''' </summary>
    Private Sub SpreadDataSet(ByVal ds As DataSet)

        ' Clearing the rows and resetting to five columns drops the previous call's day columns
        ' before the new ones are inserted.
        fps_list.RowCount = 0
        fps_list.ColumnCount = 5
        Try
            Dim wi_col, wi_chk As Integer
            Dim dt_dt As Date
            wi_col = 5
            dt_dt = idt_s
            Do While dt_dt <= idt_e
                ' Columns.Add inserts one column at wi_col, so the day columns are appended left
                ' to right after the five fixed ones; Saturday and Sunday columns get tinted body
                ' and header cells.
                fps_list.Columns.Add(wi_col, 1)
                ' Header row 0 shows MM/dd for display, while header row 1 holds the Date itself,
                ' which fp_list_CellDoubleClick reads back to find which day was clicked.
                fps_list.ColumnHeader.Cells(0, wi_col).Value = dt_dt.ToString("MM/dd")
                fps_list.ColumnHeader.Cells(1, wi_col).Value = dt_dt
                Select Case dt_dt.DayOfWeek
                    Case DayOfWeek.Saturday
                        fps_list.Columns(wi_col).BackColor = Color.LightBlue
                        fps_list.ColumnHeader.Cells(0, wi_col).BackColor = Color.LightBlue
                    Case DayOfWeek.Sunday
                        fps_list.Columns(wi_col).BackColor = Color.LightPink
                        fps_list.ColumnHeader.Cells(0, wi_col).BackColor = Color.LightPink
                    Case Else
                        '処理なし
                End Select
                dt_dt = dt_dt.AddDays(1)
                wi_col = wi_col + 1
            Loop
            dt_dt = idt_s
            wi_col = 5
            wi_chk = 0
            ' With no result rows the grid keeps only its headers, and no total row is added.
            If ds.Tables(0).Rows.Count > 0 Then
                fp_list.SuspendLayout()
                For Each dr As DataRow In ds.Tables(0).Rows
                    fps_list.AddRows(wi_chk, 1)
                    ' serchcd is padded to five characters before the colon, so the colon falls at
                    ' the same position for any code up to five characters long.
                    fps_list.Cells(wi_chk, 0).Value = _
                        BlankCheckValue(dr.Item("serchcd"), TypeS.Str).ToString.PadRight(5) + ":" + _
                        BlankCheckValue(dr("syohin_name"), TypeS.Str)

                    fps_list.Cells(wi_chk, 1).Value = dr("syohin_id")
                    ' The three counts pass through BlankCheckValue with TypeS.Num because a
                    ' correlated SUM over no matching rows yields NULL.
                    fps_list.Cells(wi_chk, 2).Value = BlankCheckValue(dr("save_su"), TypeS.Num)
                    fps_list.Cells(wi_chk, 3).Value = BlankCheckValue(dr("miwari_su"), TypeS.Num)
                    fps_list.Cells(wi_chk, 4).Value = BlankCheckValue(dr("total_su"), TypeS.Num)
                    ' dt_dt and wi_col walk the day columns in step and are reset after every
                    ' product row; each pivoted value is read by its yyyy/MM/dd column name.
                    Do While dt_dt <= idt_e
                        Dim nct As New NumberCellType
                        nct.DecimalPlaces = 0
                        nct.MaximumValue = 9999999999.0
                        nct.MinimumValue = -9999999999.0
                        nct.NullDisplay = ""
                        fps_list.Cells(wi_chk, wi_col).CellType = nct

                        fps_list.Cells(wi_chk, wi_col).Value = dr(dt_dt.ToString("yyyy/MM/dd"))

                        ' A null pivot value converts to an empty string, so the cell is set to 0
                        ' to feed the totals and drawn in white text so it looks blank.
                        If dr(dt_dt.ToString("yyyy/MM/dd")).ToString Is Nothing Or dr(dt_dt.ToString("yyyy/MM/dd")).ToString = "" Then
                            fps_list.Cells(wi_chk, wi_col).ForeColor = Color.White
                            fps_list.Cells(wi_chk, wi_col).Value = 0
                        End If
                        dt_dt = dt_dt.AddDays(1)
                        wi_col = wi_col + 1
                    Loop
                    dt_dt = idt_s
                    wi_col = 5
                    wi_chk = wi_chk + 1
                Next
                ' The total row is inserted at index 0 after the data rows are filled, which
                ' pushes them down to rows 1 through wi_chk; it is frozen so it stays visible
                ' while scrolling.
                dt_dt = idt_s
                wi_col = 2
                fps_list.AddRows(0, 1)
                fps_list.Cells(0, 0).Value = "合計"
                fps_list.Rows(0).BackColor = Color.LightGreen
                fps_list.FrozenRowCount = 1
                Do While wi_col <= fps_list.ColumnCount - 1
                    ' The formulas use 1-based R1C1 references, so zero-based column wi_col
                    ' becomes C(wi_col+1) and the data rows become R2 to R(wi_chk+1). Example:
                    ' three products give wi_chk = 3 and, for column 2, sum(R2C3:R4C3).
                    fps_list.SetFormula(0, wi_col, "sum(R2C" & (wi_col + 1).ToString & ":R" & (wi_chk + 1).ToString & "C" & (wi_col + 1).ToString & ")")
                    dt_dt = dt_dt.AddDays(1)
                    wi_col = wi_col + 1
                Loop
                ' Formulas are recalculated before layout resumes, so the totals reflect the rows
                ' just loaded.
                fps_list.RecalculateAll()
                fp_list.ResumeLayout(True)
            End If
        Catch ex As Exception
            ' An exception while the grid is being built is only shown to the user, and the grid
            ' stays as far as it had been filled.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmYoyakuDetail for the product in the double-clicked row, choosing its mode from the
    ''' column. After the dialog closes, the whole grid is requeried and redrawn.
    ''' </summary>
    Private Sub fp_list_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick

        ' Row 0 is the total row added by SpreadDataSet, and columns 0 and 1 hold the label and
        ' product ID, so none of these open the detail form.
        If e.Row = 0 Then
            Exit Sub
        End If

        If e.Column = 0 Then
            Exit Sub
        ElseIf e.Column = 1 Then
            Exit Sub
        ElseIf fps_list.Cells(e.Row, e.Column).Value = Nothing Then
            Exit Sub
        End If

        ' Cancels the grid's own double-click handling for this cell before the dialog opens.
        e.Cancel = True
        Dim fryoyaku As New FrmYoyakuDetail
        ' Column 1 holds the raw product ID, while the name passed on is column 0's full padded
        ' serchcd:name label.
        fryoyaku.is_syohincd = fps_list.Cells(e.Row, 1).Value.ToString
        fryoyaku.is_syohinname = BlankCheckValue(fps_list.Cells(e.Row, 0).Value, TypeS.Str)
        ' Column 2 sets saveflg, column 4 sets waiateflg, column 3 sets neither, and any later
        ' column is a day column.
        Select Case e.Column
            Case 2
                '保存数
                fryoyaku.saveflg = True

            Case 3
                '未割当数

            Case 4
                '割当数
                fryoyaku.waiateflg = True
            Case Else
                '日付
                If fps_list.ColumnHeader.Cells(1, e.Column).Value Is Nothing Then
                    fryoyaku.idt_hiduke = CDate(fps_list.ColumnHeader.Cells(1, 4).Value)
                    fryoyaku.idt_hidukee = CDate(fps_list.ColumnHeader.Cells(1, fps_list.ColumnCount - 1).Value)
                Else
                    fryoyaku.idt_hiduke = CDate(fps_list.ColumnHeader.Cells(1, e.Column).Value)
                    fryoyaku.idt_hidukee = CDate(fps_list.ColumnHeader.Cells(1, e.Column).Value)
                End If

        End Select
        fryoyaku.ShowDialog()
        fryoyaku.Dispose()


        ' The grid is rebuilt from a fresh query only when MySqlSelect returns True; otherwise the
        ' previous contents stay.
        Dim ds As New DataSet
        If MySqlSelect(CreateSQL(), ds, True) Then
            SpreadDataSet(ds)
        End If
        ds.Dispose()

    End Sub


    ''' <summary>
    ''' Exposes the shared ClsGloval object through the plugin interface; the customer forms receive
    ''' this same object through SetValue(GetValue).
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces ClsGloval with the host's object. CreateSQL and the other handlers read gs_company
    ''' from it, so this must run before they do.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub cmb_dentype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_dentype.SelectedIndexChanged
        ' An index of -1 means nothing is selected. ListDentype is indexed in parallel with the
        ' combo items, so both lists must keep the same order.
        If cmb_dentype.SelectedIndex < 0 Then
            Exit Sub
        End If

        Dim denType As New cls.Cls_dentype

        ' Looks up the slip type by the name at the selected index for the current company, passes
        ' its Gyosya value to GetKibojikan, and then disposes the lookup object.
        denType.SearchKeyDenpyoName(ListDentype(cmb_dentype.SelectedIndex), ClsGloval.gs_company)


        GetKibojikan(denType.Gyosya)

        denType.Dispose()
    End Sub

    ''' <summary>
    ''' Turns the displayed reservation into an unsaved copy. ue_update(0) runs first; then the form
    ''' is switched to new mode and every edit control is re-enabled, so these assignments take
    ''' effect after whatever ue_update(0) does.
    ''' </summary>
    Private Sub cb_copy_Click(sender As Object, e As EventArgs) Handles cb_copy.Click
        ue_update(0)
        lbl_mod.Text = "新規"

        lbl_dbcd.ResetText()            '伝票IDを念の為クリア
        lbl_denno.ResetText()           '伝票番号を念の為クリアする
        dtp_uketuke.Enabled = True            '受付日付変更可
        cb_update.Enabled = True                    '更新ボタン利用可
        cb_delete.Enabled = True                    '削除ボタン利用可
        b_create_yotei_p.Enabled = True                    '予定作成ボタン利用可
        b_create_yotei_s.Enabled = True                    '予定作成ボタン利用可

        cb_color.Enabled = True             'カラー指定ボタン利用可（Periodのみ）
        cb_color_spot.Enabled = True             'カラー指定ボタン利用可（spotのみ）

        rb_spot.Enabled = True                  'スポット利用可
        rb_period.Enabled = True                        '期間予約利用可
        ls_yoteiflg = "0"
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves both the button color and is_color_spot unchanged. On OK, the
    ''' color is stored as the string ColorTranslator.ToHtml produces, which
    ''' ColorTranslator.FromHtml can read back.
    ''' </summary>
    Private Sub cb_color_spot_Click(sender As Object, e As EventArgs) Handles cb_color_spot.Click
        Dim dialog As New ColorDialog
        If dialog.ShowDialog() = DialogResult.OK Then
            cb_color_spot.BackColor = dialog.Color
            is_color_spot = ColorTranslator.ToHtml(dialog.Color)
        End If
    End Sub


#Region "右クリックメニュー クリックイベント"

    ''' <summary>
    ''' 依頼主
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Drops cms_irai directly below the button, since the point is relative to the button's
        ' top-left corner.
        cms_irai.Show(Button1, New Point(0, Button1.Height))
    End Sub

    '依頼主
    ''' <summary>
    ''' 新規
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 新規ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規ToolStripMenuItem.Click
        ' Opens the customer form in new-row mode for the Irai kind. The Add_After_Customer
        ' handler is attached before ShowDialog, so AddcustomerIrai can receive the customer added
        ' while the modal form is open; the form is disposed once it closes.
        Dim fcust As Frm_cust = New Frm_cust
        fcust.SetValue(GetValue)
        fcust.RowStatus = EnumRowStatus.NewRow
        fcust.ParentFrm = EnumParentFrm.Uketuke
        fcust.CustKbn = EnumCustomerKbn.Irai
        AddHandler fcust.Add_After_Customer, AddressOf Me.AddcustomerIrai
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub

    ''' <summary>
    ''' 修正
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 修正ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 修正ToolStripMenuItem.Click
        Dim fcust As Frm_cust = New Frm_cust
        fcust.SetValue(GetValue)
        fcust.RowStatus = EnumRowStatus.ModifyRow
        ' Edits the customer whose ID is shown in lbl_irai_id; an empty or non-numeric label makes
        ' Convert.ToInt64 throw before the form opens.
        fcust.il_custid = Convert.ToInt64(Me.lbl_irai_id.Text)
        fcust.ParentFrm = EnumParentFrm.Uketuke
        fcust.CustKbn = EnumCustomerKbn.Irai
        AddHandler fcust.Add_After_Customer, AddressOf Me.AddcustomerIrai
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub
#End Region

#Region "請求先右クリックメニュー クリックイベント"
    '請求先
    ''' <summary>
    ''' 新規
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Follows the same flow as the Irai new-row menu, but for the Seikyu kind, with
        ' Addcustomer_Seikyu as the callback.
        Dim fcust As Frm_cust = New Frm_cust
        fcust.SetValue(GetValue)
        fcust.RowStatus = EnumRowStatus.NewRow
        fcust.ParentFrm = EnumParentFrm.Uketuke
        fcust.CustKbn = EnumCustomerKbn.Seikyu
        AddHandler fcust.Add_After_Customer, AddressOf Me.Addcustomer_Seikyu
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub
    ''' <summary>
    ''' 修正
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim fcust As Frm_cust = New Frm_cust
        fcust.SetValue(GetValue)
        fcust.RowStatus = EnumRowStatus.ModifyRow
        ' The ID comes from lbl_seikyu_id and must parse as a 64-bit integer, or Convert.ToInt64
        ' throws before the form opens.
        fcust.il_custid = Convert.ToInt64(Me.lbl_seikyu_id.Text)
        fcust.ParentFrm = EnumParentFrm.Uketuke
        fcust.CustKbn = EnumCustomerKbn.Seikyu
        AddHandler fcust.Add_After_Customer, AddressOf Me.Addcustomer_Seikyu
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub
#End Region

#Region "届け先右クリックメニュー クリックイベント"
    '届け先
    ''' <summary>
    ''' 新規
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Dim fCust As Frm_cust = New Frm_cust
        fCust.SetValue(GetValue)
        fCust.RowStatus = EnumRowStatus.NewRow
        fCust.ParentFrm = EnumParentFrm.Uketuke
        fCust.CustKbn = EnumCustomerKbn.Todoke
        AddHandler fCust.Add_After_Customer, AddressOf Me.AddcustomerTodoke
        fCust.ShowDialog()
        fCust.Dispose()
    End Sub
    ''' <summary>
    ''' 修正
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Dim fcust As Frm_cust = New Frm_cust
        fcust.SetValue(GetValue)
        fcust.RowStatus = EnumRowStatus.ModifyRow
        ' The ID comes from lbl_todoke_id and is parsed the same way as in the other modify menus.
        fcust.il_custid = Convert.ToInt64(Me.lbl_todoke_id.Text)
        fcust.ParentFrm = EnumParentFrm.Uketuke
        fcust.CustKbn = EnumCustomerKbn.Todoke
        AddHandler fcust.Add_After_Customer, AddressOf Me.AddcustomerTodoke
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub
#End Region
#Region "クリックイベント 依頼主・届け先・請求先 右クリック メニュー表示"

    ''' <summary>
    ''' 右クリックメニュー表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Shows cms_seikyu just under Button2, aligned to its left edge.
        cms_seikyu.Show(Button2, New Point(0, Button2.Height))
    End Sub

    ''' <summary>
    ''' 右クリックメニュー表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Shows cms_todoke just under Button3 in the same way.
        cms_todoke.Show(Button3, New Point(0, Button3.Height))
    End Sub
#End Region

End Class
