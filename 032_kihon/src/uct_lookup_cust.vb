' A user control that shows customers from a DataSet as rows in a spread grid and raises
' SelectCust when a row's name button is clicked. On load it applies the shared selection colours,
' locks columns 1 to 12 and hides columns 13 and 14. ue_cust_query rebuilds the rows from the
' first table and appends a frozen count row at the bottom. The button click reads the customer id
' from hidden column 13. Header clicks sort by hand, and column 0 is sorted by the customer name
' kept in hidden column 14.
Imports cmn
Imports cmn.cmnModule
Public Class Uct_lookup_cust
#Region "メンバー定数宣言"
    '選択色
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
#End Region

#Region "イベント定数定義"
    ''' <summary>
    ''' The id comes from hidden column 13 of the clicked row, not from a row position.
    ''' </summary>
    Public Event SelectCust(id As Long)
#End Region

#Region "ユーザーコントロールロード処理"
    Private Sub Uct_lookup_cust_Load(sender As Object, _
                                            e As EventArgs) _
                                    Handles Me.Load
        Call cmn.cmnModule.GetSelectionColor(Me.gs_selectbackcolor, Me.gs_selectforecolor)
        '選択行
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = Me.gs_selectbackcolor
        Me.fps_list.SelectionForeColor = Me.gs_selectforecolor
        ' Column 0 is left out here, so the button column is not locked.
        For k As Integer = 1 To 12
            Me.fps_list.Columns.Item(k).Locked = True
        Next
        ' These hidden columns carry data for code only: column 13 holds the numeric id read by
        ' the button click, and column 14 holds the name used as the sort key for column 0.
        Me.fps_list.Columns.Item(13).Visible = False
        Me.fps_list.Columns.Item(14).Visible = False

    End Sub
#End Region

#Region "データ表示処理"
    ''' <summary>
    ''' Clears all rows and refills them from ds.Tables(0). If that table has no rows, the grid
    ''' stays empty and no count row is added.
    ''' </summary>
    Public Sub ue_cust_query(ds As DataSet)
        Me.Cursor = Cursors.WaitCursor
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        Me.fps_list.RowCount = 0

        Dim irow As Integer = 0
        Dim dr As DataRow
        Dim style_general As FarPoint.Win.Spread.CellType.GeneralCellType
        Dim i As Integer
        If (ds.Tables(0).Rows.Count > 0) Then
            Me.fp_list.SuspendLayout()
            'ソート解除
            For i = 0 To Me.fps_list.ColumnCount - 1
                Me.fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
            Next

            '基本項目
            For Each dr In ds.Tables(0).Rows
                Me.fps_list.AddRows(irow, 1)

                ' The button caption goes into btn.Text, not into the cell value, so column 0 has
                ' no value to sort on.
                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                btn.ShadowSize = 3
                btn.Text = cmnModule.BlankCheckValue(dr("Customer_name"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 0).CellType = btn
                Me.fps_list.Cells(irow, 1).Value = cmnModule.BlankCheckValue(dr("Customer_zip"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 2).Value = cmnModule.BlankCheckValue(dr("Customer_add2"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 3).Value = cmnModule.BlankCheckValue(dr("Customer_tel"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 4).Value = cmnModule.BlankCheckValue(dr("Customer_name2"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 5).Value = cmnModule.BlankCheckValue(dr("Customer_kana"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 6).Value = cmnModule.BlankCheckValue(dr("Customer_add1"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 7).Value = cmnModule.BlankCheckValue(dr("Customer_add3"), cmnModule.TypeS.Str)
                Me.fps_list.Cells(irow, 8).Value = cmnModule.BlankCheckValue(dr("Customer_fax"), cmnModule.TypeS.Str)
                '文字書式設定
                Dim cust_id As Long = CLng(dr("Customer_id"))
                ' The id is shown zero-padded to six digits, so id 42 appears as "000042". The raw
                ' number is also stored in column 13.
                Me.fps_list.Cells(irow, 9).Value = cust_id.ToString("000000")
                ' A flag is True only when its text is exactly "1". Values such as "0", "Y" or an
                ' empty value all give False.
                If dr("send_flg").ToString = "1" Then
                    Me.fps_list.Cells(irow, 10).Value = True
                Else
                    Me.fps_list.Cells(irow, 10).Value = False
                End If
                If dr("receive_flg").ToString = "1" Then
                    Me.fps_list.Cells(irow, 11).Value = True
                Else
                    Me.fps_list.Cells(irow, 11).Value = False
                End If
                If dr("seikyu_flg").ToString = "1" Then
                    Me.fps_list.Cells(irow, 12).Value = True
                Else
                    Me.fps_list.Cells(irow, 12).Value = False
                End If

                Me.fps_list.Cells(irow, 13).Value = cust_id
                Me.fps_list.Cells(irow, 14).Value = cmnModule.BlankCheckValue(dr("Customer_name"), cmnModule.TypeS.Str)
                irow += 1

            Next
            ' After the loop, irow equals the number of customers. With 3 customers, the data
            ' fills rows 0 to 2 and row 3 becomes the count row showing "3".
            Me.fps_list.AddRows(irow, 1)
            Me.fps_list.Cells(irow, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Me.fps_list.Cells(irow, 0).Value = "表示件数:"
            Me.fps_list.Cells(irow, 0).Locked = True
            style_general = New FarPoint.Win.Spread.CellType.GeneralCellType()
            Me.fps_list.Cells(irow, 1).CellType = style_general
            ' A span of 11 columns covers columns 1 to 11.
            Me.fps_list.Cells(irow, 1).ColumnSpan = 11
            Me.fps_list.Cells(irow, 1).Value = irow.ToString()

            ' Keeps the count row fixed at the bottom of the grid.
            Me.fps_list.FrozenTrailingRowCount = 1
            Me.fp_list.Select()
            Me.fps_list.ActiveRowIndex = 0

            Me.fp_list.ResumeLayout(True)
        End If
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "ボタンクリック"
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                ' Taking the id from the clicked row itself keeps it correct after sorting has
                ' moved the rows.
                RaiseEvent SelectCust(CLng(fps_list.Cells(e.Row, 13).Value))
        End Select

    End Sub
#End Region

#Region "リストをクリック時の処理"
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored, so the active row changes only on clicks in data cells.
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        Me.fps_list.ActiveRowIndex = e.Row
    End Sub
#End Region

#Region "列ソート処理"
    Private Sub fp_list_AutoSortingColumn(sender As Object, e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn
        ' The built-in sort is cancelled and replaced by the manual sort below.
        e.Cancel = True
        Dim ls_order As FarPoint.Win.Spread.Model.SortIndicator

        '現在のソート情報の取得
        ls_order = Me.fps_list.Columns(e.Column).SortIndicator

        'ソート解除
        For i As Integer = 0 To Me.fps_list.ColumnCount - 1
            Me.fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Next

        Dim si(0) As FarPoint.Win.Spread.SortInfo
        ' Each click cycles the order: None or Descending becomes Ascending, and Ascending becomes
        ' Descending. All other columns were cleared above, so only the clicked column shows an
        ' indicator.
        If ls_order = FarPoint.Win.Spread.Model.SortIndicator.None Or _
         ls_order = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
            'ソート情報の設定（昇順）
            Me.fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
            ' Column 0 is sorted through column 14, because the button cells hold no value of
            ' their own.
            si(0) = New FarPoint.Win.Spread.SortInfo(If(e.Column = 0, 14, e.Column), True)
        Else
            'ソート情報の設定（降順）
            Me.fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
            si(0) = New FarPoint.Win.Spread.SortInfo(If(e.Column = 0, 14, e.Column), False)
        End If
        ' Passing RowCount - 1 as the row count sorts every row except the last one, so the count
        ' row stays at the bottom.
        Me.fps_list.SortRange(0, 0, Me.fps_list.RowCount - 1, Me.fps_list.ColumnCount, True, si)
        Me.fps_list.Models.ResetViewRowIndexes()      '必要
        Me.fps_list.Models.ResetViewColumnIndexes()

    End Sub
#End Region

End Class
