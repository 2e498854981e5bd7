' Shows a grid of unshipped product quantities for each scheduled date in a chosen range, with one
' row per product, one column per day, a totals row and a totals column. ue_query asks for the
' range in a date dialog and stores it in idt_s/idt_e. ue_retrieve then clears the grid, runs the
' pivot query that CreateSQL builds, and hands the result to SpreadDataSet, which adds the date
' columns and fills the rows. Double-clicking a quantity opens a detail dialog for that product
' and date, and the grid is reloaded when it closes. The company filter comes from the shared
' object exchanged through the If_plugin members.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports hassou.moduleHassou
Imports FarPoint.Win.Spread

Public Class FrmYoyakuJokyo
    Implements cls.If_plugin
    'ﾒｲﾝ画面からの開始日/終了日
    Public idt_s As Date
    ''' <summary>
    ''' Both ends are inclusive: every day from idt_s through idt_e becomes a query column and a
    ''' grid column.
    ''' </summary>
    Public idt_e As Date

    ''' <summary>
    ''' Forｍ起動時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmYoyakuJokyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'スプレッド初期設定
        Me.fps_list.Rows.Count = 0
        ' Column 1 holds the product id that the double-click handler reads, and header row 1
        ' holds each date column's Date value; both stay hidden.
        Me.fps_list.Columns(1).Visible = False
        Me.fps_list.ColumnHeader.Rows(1).Visible = False

    End Sub

    ''' <summary>
    ''' 検索処理
    ''' (外部プログラム呼ぶため Public)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ue_query()

        Dim frm As FrmConHiduke
        frm = New FrmConHiduke

        frm.ShowDialog()

        ' ib_rc False means the dialog was not confirmed, so the previous range and grid are kept.
        If frm.ib_rc = False Then
            frm.Dispose()
            Exit Sub
        End If

        Me.Show()

        '開始日/終了日取得
        idt_s = frm.idt_dts
        idt_e = frm.idt_dte
        frm.Dispose()

        'データ取得・表示
        ue_retrieve()

    End Sub

    ''' <summary>
    ''' データ取得・表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_retrieve()

        Dim ds As DataSet

        ' Only the label column and the hidden id column are kept, and SpreadDataSet re-adds the
        ' date and total columns on every load, so reloading never duplicates them.
        Me.fps_list.RowCount = 0
        Me.fps_list.ColumnCount = 2

        ds = New DataSet
        ' When the select fails, nothing is filled and the grid keeps only those two columns.
        If cmn.modMSSSql.MySqlSelect(CreateSQL, ds, True) = True Then

            'データ表示
            SpreadDataSet(ds)

        End If

        ds.Dispose()
    End Sub

    ''' <summary>
    ''' 動的にSQL文生成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateSQL() As String

        Dim strSQL As String = ""
        Dim dt As Date

        '日付分ループさせて指定期間分ｶﾗﾑ作成
        dt = idt_s

        ' The column list must name the same days as the PIVOT IN list below. For a three-day
        ' range, each list gets three bracketed names and the last has no trailing comma. If idt_s
        ' is after idt_e, the loops do not run and only idt_e is listed.
        strSQL = "SELECT syohin_id, syohin_name, serchcd, " & vbCrLf

        Do While dt <= idt_e.AddDays(-1)
            strSQL = strSQL + "[" & dt.ToString("yyyy/MM/dd") & "], " & vbCrLf
            dt = dt.AddDays(1)
        Loop

        strSQL = strSQL + "[" & idt_e.ToString("yyyy/MM/dd") & "] " & vbCrLf
        strSQL = strSQL + "FROM ( SELECT v_syohin_detail.syohin_id1 as syohin_id, v_syohin_detail.syohin_name, serchcd, "
        ' Style 111 renders yotei_dt as yyyy/mm/dd text, and PIVOT only places a sum in a column
        ' whose bracketed name equals that text.
        strSQL = strSQL + "CONVERT(nchar, v_syohin_detail.yotei_dt, 111) dt, v_syohin_detail.Syohin_su1 as syohin_su " & vbCrLf

        strSQL = strSQL + "From v_syohin_detail LEFT OUTER JOIN m_syohin ON " & vbCrLf
        strSQL = strSQL + "v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and v_syohin_detail.company_cd = m_syohin.company_cd " & vbCrLf

        ' Single quotes in the company code are doubled so that the value stays inside the string
        ' literal.
        strSQL = strSQL + "WHERE v_syohin_detail.company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "' and "
        strSQL = strSQL + "v_syohin_detail.yotei_dt between '" + idt_s.ToString + "' and '" + idt_e.ToString + "' and "
        strSQL = strSQL + "v_syohin_detail.hasou_dt is null ) t "

        ' PIVOT sums syohin_su for each product and date text, and days with no rows come back as
        ' NULL.
        strSQL = strSQL + "PIVOT ( sum(syohin_su) FOR dt in ( "

        dt = idt_s
        Do While dt <= idt_e.AddDays(-1)
            strSQL = strSQL + "[" & dt.ToString("yyyy/MM/dd") & "], " & vbCrLf
            dt = dt.AddDays(1)
        Loop

        strSQL = strSQL + "[" & idt_e.ToString("yyyy/MM/dd") & "] ) ) AS PIVOT_TABLE"

        CreateSQL = strSQL

    End Function

    ''' <summary>
    ''' スプレッドにデータセット
    ''' </summary>
    ''' <param name="ds">検索データ</param>
    ''' <remarks></remarks>
    Private Sub SpreadDataSet(ByVal ds As DataSet)

        Dim dt As Date
        Dim idx_c As Integer = 2    '2カラム目から日付展開
        Dim idx_r As Integer
        Dim dr As DataRow
        Dim ddEtColumn As FarPoint.Win.Spread.CellType.NumberCellType

        'カラム名定義
        dt = idt_s

        Do While dt <= idt_e

            ' Date columns are inserted from index 2 onward, after the label and id columns.
            fps_list.Columns.Add(idx_c, 1)                      'カラム追加
            fps_list.ColumnHeader.Cells(0, idx_c).Value = dt.ToString("MM/dd")   '１行目に月日セット
            fps_list.ColumnHeader.Cells(1, idx_c).Value = dt    'ヘッダー予備行に日付セット(属性値取得のため)

            Select Case dt.DayOfWeek

                Case DayOfWeek.Saturday                         '曜日が土曜ならカラーリング対象
                    fps_list.Columns(idx_c).BackColor = Color.LightBlue
                    fps_list.ColumnHeader.Cells(0, idx_c).BackColor = Color.LightBlue

                Case DayOfWeek.Sunday                           '曜日が日曜ならカラーリング対象
                    fps_list.Columns(idx_c).BackColor = Color.LightPink
                    fps_list.ColumnHeader.Cells(0, idx_c).BackColor = Color.LightPink

            End Select

            dt = dt.AddDays(1)
            idx_c += 1  '個数セットするカラムを横にずらす
        Loop

        '行明細ｾｯﾄ
        dt = idt_s
        idx_c = 2
        idx_r = 0

        'データをスプレッドにセット
        If ds.Tables(0).Rows.Count > 0 Then
            '各行処理
            For Each dr In ds.Tables(0).Rows

                fps_list.AddRows(idx_r, 1)                          'デフォルト行追加

                ' Column 0 shows serchcd padded to five characters, a colon, then the name; the
                ' double-click handler passes this whole text on as the name.
                fps_list.Cells(idx_r, 0).Value = BlankCheckValue(dr("serchcd"), cmn.cmnModule.TypeS.Str).ToString.PadRight(5) + ":" + BlankCheckValue(dr("syohin_name"), cmn.cmnModule.TypeS.Str)
                fps_list.Cells(idx_r, 1).Value = dr("syohin_id")    '商品IDセット

                Do While dt <= idt_e                            '指定期間のカラムまで

                    ddEtColumn = New FarPoint.Win.Spread.CellType.NumberCellType()
                    ddEtColumn.DecimalPlaces = 0
                    ddEtColumn.MaximumValue = 9999999999.0R
                    ddEtColumn.MinimumValue = -9999999999.0R
                    ddEtColumn.NullDisplay = ""

                    fps_list.Cells(idx_r, idx_c).CellType = ddEtColumn

                    fps_list.Cells(idx_r, idx_c).Value = dr(dt.ToString("yyyy/MM/dd"))  '個数セット
                    ' A NULL sum converts to an empty string, so a day with no quantity holds 0
                    ' for the sum formulas and is drawn in white text.
                    If dr(dt.ToString("yyyy/MM/dd")).ToString() Is Nothing Or dr(dt.ToString("yyyy/MM/dd")).ToString() = "" Then
                        fps_list.Cells(idx_r, idx_c).ForeColor = Color.White
                        fps_list.Cells(idx_r, idx_c).Value = 0
                    End If

                    dt = dt.AddDays(1)           'キー日付を＋１日
                    idx_c += 1                                  'カラム+1
                Loop

                dt = idt_s
                idx_c = 2
                idx_r += 1
            Next
            dt = idt_s
            idx_c = 2
            ' 合計行計算式
            fps_list.AddRows(idx_r, 1)
            fps_list.Cells(idx_r, 0).Value = "合計"
            Do While dt <= idt_e
                ' Formulas use 1-based R1C1 notation: with three data rows (idx_r = 3), the column
                ' at index 2 gets sum(R1C3:R3C3), which covers data rows 0 to 2 but not the totals
                ' row itself.
                fps_list.SetFormula(idx_r, idx_c, "sum(R1C" & (idx_c + 1).ToString & ":R" & idx_r.ToString & "C" & (idx_c + 1).ToString & ")")
                dt = dt.AddDays(1)           'キー日付を＋１日
                idx_c += 1                                  'カラム+1
            Loop

            ' 合計列計算式
            Dim i_Cnt As Integer
            ' Inserting at index 2 moves the first date column to index 3, which is C4 in R1C1.
            ' With five days, ColumnCount is 8, so each row sums C4:C8, and the totals row gets
            ' the grand total. The header row 1 cell of this column stays empty, and the
            ' double-click handler relies on that.
            fps_list.AddColumns(2, 1)
            fps_list.ColumnHeader.Cells(0, 2).Value = "合計"
            For i_Cnt = 0 To fps_list.RowCount - 1
                fps_list.SetFormula(i_Cnt, 2, "sum(R" & (i_Cnt + 1).ToString & "C4:R" & (i_Cnt + 1).ToString & "C" & fps_list.ColumnCount.ToString & ")")
            Next

            fps_list.RecalculateAll()
        End If

    End Sub

    ''' <summary>
    ''' 閉じるボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 検索ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_query.Click
        ue_query()
    End Sub

    ''' <summary>
    ''' スプレッドセルダブルクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick

        Dim frm As FrmYoyakuJokyoDetail

        '合計行クリックは何もしない
        If e.Row = Me.fps_list.Rows.Count - 1 Then
            Exit Sub
        ElseIf e.Column = 0 Then
            Exit Sub
        ElseIf Me.fps_list.Cells(e.Row, e.Column).Value = Nothing Then
            Exit Sub
        End If

        ' Cancel suppresses the spread's default double-click action.
        e.Cancel = True

        frm = New FrmYoyakuJokyoDetail

        frm.is_syohincd = Me.fps_list.Cells(e.Row, 1).Value.ToString
        frm.is_syohinname = BlankCheckValue(Me.fps_list.Cells(e.Row, 0).Value, cmn.cmnModule.TypeS.Str)

        ' Only the totals column has no Date in header row 1, so a double-click there covers the
        ' whole range, from the first date column at index 3 to the last column.
        If Me.fps_list.ColumnHeader.Cells(1, e.Column).Value Is Nothing Then

            'クリック位置に日付値が無い
            frm.idt_hiduke = Me.fps_list.ColumnHeader.Cells(1, 3).Value
            frm.idt_hidukee = Me.fps_list.ColumnHeader.Cells(1, Me.fps_list.ColumnCount - 1).Value

        Else
            frm.idt_hiduke = Me.fps_list.ColumnHeader.Cells(1, e.Column).Value
            frm.idt_hidukee = Me.fps_list.ColumnHeader.Cells(1, e.Column).Value

        End If

        frm.ShowDialog()
        frm.Dispose()

        ' Reloading rebuilds all rows and columns from the database after the dialog closes.
        Call ue_retrieve()

    End Sub

    '【 If_plugin 実装 】
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' The host exchanges the shared global object through these members, and CreateSQL
            ' reads the company code from it.
            Return GlovalValiable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        GlovalValiable.ClsGloval = val
    End Sub

End Class
