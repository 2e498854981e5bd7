''' <summary>
''' Lists each entry of is_buy_detail as a grid row with an unchecked box in column 0, and lets the
''' user pick rows. Whoever opens the form must set is_buy_detail before it loads, because the load
''' handler fills the grid from it through ue_query. Button1 closes with ib_rtc True and leaves two
''' results: il_drow holds the sort_no of each checked row, and idc_dtotal holds the sum of those
''' rows' three amounts plus Soryo. Button2 closes with ib_rtc False.
''' </summary>
Public Class FrmLookupdiv
    Public ib_rtc As Boolean = False               'データ取得フラグ
    Public is_buy_detail() As cls.str_buydetail
    Dim gs_selectforecolor As Color = New Color() 'セルカラー格納用
    Dim gs_selectbackcolor As Color = New Color() 'セルカラー格納用
    Public il_drow() As Long                           'データグリッドの選択行取得
    Public idc_dtotal As Decimal = 0 'メインディスプレイの請求値格納用

    Private Sub FrmLookupSyohinUtiwake_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '前景背景色の取得
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' Selected cells use the colours fetched from the shared module just above.
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'Initialize
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        ue_query()
    End Sub
    Private Sub ue_query()
        Dim li_drow As Long = 0     'データグリッドへの取り込み行数
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        ' Grid row li_drow always matches the array index of its entry, and Button1 relies on this
        ' to find each row's amounts.
        For Each row In is_buy_detail
            fps_list.RowCount = fps_list.RowCount + 1

            'データ追加
            fps_list.Cells(li_drow, 0).Value = False
            fps_list.Cells(li_drow, 1).Value = row.sort_no
            fps_list.Cells(li_drow, 2).Value = row.Customer_name
            fps_list.Cells(li_drow, 3).Value = row.Customer_tel
            fps_list.Cells(li_drow, 4).Value = row.Customer_add1
            fps_list.Cells(li_drow, 5).Value = row.syohin_id1
            fps_list.Cells(li_drow, 6).Value = row.syohin_name1
            fps_list.Cells(li_drow, 7).Value = row.Syohin_su1
            fps_list.Cells(li_drow, 8).Value = row.syohin_id2
            fps_list.Cells(li_drow, 9).Value = row.syohin_name2
            fps_list.Cells(li_drow, 10).Value = row.Syohin_su2
            fps_list.Cells(li_drow, 11).Value = row.syohin_id3
            fps_list.Cells(li_drow, 12).Value = row.syohin_name3
            fps_list.Cells(li_drow, 13).Value = row.Syohin_su3
            li_drow += 1
        Next
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Cancel: il_drow is not set here.
        ib_rtc = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Set even when no row is checked; il_drow then ends up empty.
        ib_rtc = True
        Dim lis_drow As New List(Of Long) 'データグリッドの選択行取得用
        For ll_grv As Long = 0 To fps_list.RowCount - 1
            If fps_list.Cells(ll_grv, 0).Value Then
                ' Column 1 holds sort_no, so sort_no is stored rather than the grid index.
                lis_drow.Add(fps_list.Cells(ll_grv, 1).Value)        '選択行取得

                '金額を合計
                idc_dtotal += cmn.cmnModule.BlankCheckValue(is_buy_detail(ll_grv).Syohin_amount1, cmn.cmnModule.TypeS.Num)
                idc_dtotal += cmn.cmnModule.BlankCheckValue(is_buy_detail(ll_grv).Syohin_amount2, cmn.cmnModule.TypeS.Num)
                idc_dtotal += cmn.cmnModule.BlankCheckValue(is_buy_detail(ll_grv).Syohin_amount3, cmn.cmnModule.TypeS.Num)
                idc_dtotal += cmn.cmnModule.BlankCheckValue(is_buy_detail(ll_grv).Soryo, cmn.cmnModule.TypeS.Num)
            End If
        Next
        il_drow = lis_drow.ToArray
        Me.Close()
    End Sub
End Class
