' Manages a vertical stack of uc_detail_row controls inside pnl_main. It keeps the list detailrow
' and the panel's child controls in step, tracks the current row, and sums row totals into
' idc_total while raising TotalChanged. Rows are built by ue_Add_row, ue_CustAdd, ue_copy and
' ue_query, and each gets this control's handlers through AddEvent, so its next-row, focus, copy,
' wheel, customer and total events come back here. ue_preUpdate drops untouched new rows and
' validates the rest. ue_Update then deletes the existing breakdown through Cls_Tyumon and has
' every row write itself inside the caller's OleDb transaction, while the ClsGloval flags gs_zoom
' and gs_rowcopy change how rows are reset and whether a new row copies the one above.
Imports System.Data.OleDb
Imports cmn.cmnModule
Imports cls
Imports cls.cls_select

Public Class uc_detail
    ''' <summary>
    ''' Kept in display order, so index k holds the row numbered k+1. pnl_main.Controls holds the
    ''' same rows in reverse, because each row goes to child index 0, so list index k maps to panel
    ''' index Count-1-k.
    ''' </summary>
    Public detailrow As New List(Of uc_detail_row) '明細行管理用
    ''' <summary>
    ''' SortNo of the highlighted row, 1-based, and read as detailrow(il_CurrentRow - 1). A value of
    ''' 0 means no row is current.
    ''' </summary>
    Public il_CurrentRow As Integer = 0 'カレント表示行
    Public Event SpreadFocuss() 'スプレットフォーカス取得
    Public idc_total As Decimal = 0 '明細合計行
    Public Event TotalChanged(total As Decimal) '合計変更イベント

    ''' <summary>
    ''' The setter copies the value into every existing row, and each row created later receives it
    ''' too.
    ''' </summary>
    Private _iraiid As Int64
    'フィールド
    Public Property IraiId() As Int64
        Set(ByVal Value As Int64)
            '値が設定されたときの処理
            _iraiid = Value
            For Each ow In detailrow
                ow.iraiid = Value
            Next
        End Set
        Get
            '値が取得されたときの処理
            Return Me._iraiid
        End Get
    End Property

    ''' <summary>
    ''' Set True by ue_new and ue_copy, and False by ue_query or a fully successful ue_Update.
    ''' ue_CustAdd combines it with ModifyFlg to decide whether the untouched grid is discarded
    ''' first.
    ''' </summary>
    Private newflg As Boolean = True

    ''' <summary>
    ''' 1-based number of the row whose add-customer request opened the search form; Addcustomer
    ''' starts filling from it.
    ''' </summary>
    Private il_ClickNewRow As Long = 0 '行追加押下時の行数
    ''' <summary>
    ''' Returns True as soon as any row reports modifyflg, and False for an empty list.
    ''' </summary>
    Public Function ModifyFlg() As Boolean
        For Each Row As uc_detail_row In detailrow
            If Row.modifyflg = True Then
                Return True
            End If
        Next
        Return False
    End Function

    'ズームの全リセット
    Public Sub ZoomReset()

        ' Clears the current-row marker on every row, not only on the zoomed one.
        For Each Row In detailrow
            Row.ue_CurrentRow(False)
            If ClsGloval.gs_zoom = True Then
                Row.ue_ZoomReset()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Re-applies il_CurrentRow: the matching row is scrolled into view, marked and given focus on
    ''' field 1, and all others are unmarked. When il_CurrentRow is 0, no row matches and none gets
    ''' focus.
    ''' </summary>
    Public Sub SetFocus()
        For Each Row In detailrow
            If Row.SortNo = il_CurrentRow Then
                pnl_main.ScrollControlIntoView(Row)
                Row.ue_CurrentRow(True)
                Row.ue_SelectFocus(1)
            Else
                Row.ue_CurrentRow(False)
                If ClsGloval.gs_zoom = True Then
                    Row.ue_ZoomReset()
                End If
            End If
        Next
    End Sub

    Public Sub ue_Add_row()
        ' Unmark every existing row first, so that only the new row ends up current.
        For Each r In detailrow
            r.ue_CurrentRow(False)
            If ClsGloval.gs_zoom = True Then
                r.ue_ZoomReset()
            End If
        Next

        ' Layout is held until the row is docked and reordered, so the panel lays out once.
        pnl_main.SuspendLayout()

        Dim row As New uc_detail_row
        detailrow.Add(row)

        row.RemoveEvent()
        row.ue_new()
        ' The row is numbered by the list count after adding it; with three rows already present,
        ' the new row becomes 4.
        row.ue_SetRow(detailrow.Count)
        row.ue_CurrentRow(True)
        row.AddEvent()
        row.iraiid = _iraiid

        ' Wires the row's events to this control; RemoveEvent detaches the same set when the row
        ' is deleted.
        AddEvent(row)
        row.Dock = System.Windows.Forms.DockStyle.Top
        pnl_main.Controls.Add(row)
        ' Child index 0 puts the newest control last in docking order, so with Dock Top it appears
        ' at the bottom. This keeps the panel order the reverse of detailrow.
        pnl_main.Controls.SetChildIndex(row, 0)
        pnl_main.ResumeLayout(True)

        pnl_main.ScrollControlIntoView(row)

        row.ue_SelectFocus(1)

        il_CurrentRow = row.SortNo
        ' With row copy on, each row after the first starts with the goods data of the row above
        ' it. SyohinTenki also recomputes the total.
        If ClsGloval.gs_rowcopy = True Then
            If il_CurrentRow > 1 Then
                SyohinTenki(il_CurrentRow)
            End If
        End If
        TotalChangeE()
    End Sub

    ''' <summary>
    ''' Every handler added here is removed in RemoveEvent; keep the two lists matching when an
    ''' event is added.
    ''' </summary>
    Private Sub AddEvent(ByRef r As uc_detail_row)
        AddHandler r.NextRow, AddressOf NextRow
        AddHandler r.spreadfocus, AddressOf FocusChange
        AddHandler r.SyoTenki, AddressOf SyohinTenki
        AddHandler r.wheel, AddressOf ue_wheel
        AddHandler r.NewCustData, AddressOf ue_Add_Cust
        AddHandler r.TotalChange, AddressOf TotalChangeE
        AddHandler r.ChangeCust, AddressOf ue_TodokeModify
    End Sub

    Private Sub RemoveEvent(ByRef r As uc_detail_row)
        RemoveHandler r.NextRow, AddressOf NextRow
        RemoveHandler r.spreadfocus, AddressOf FocusChange
        RemoveHandler r.SyoTenki, AddressOf SyohinTenki
        RemoveHandler r.wheel, AddressOf ue_wheel
        RemoveHandler r.TotalChange, AddressOf TotalChangeE
        RemoveHandler r.NewCustData, AddressOf ue_Add_Cust
        RemoveHandler r.ChangeCust, AddressOf ue_TodokeModify
    End Sub

    ''' <summary>
    ''' Returns one str_buydetail per row in display order, each filled by the row's ue_getData.
    ''' With no rows the array is empty, because its upper bound is -1.
    ''' </summary>
    Public Function GetToTal() As str_buydetail()
        Dim K As Integer = 0
        Dim Str(detailrow.Count() - 1) As str_buydetail
        For Each row In detailrow
            Dim str_detail As New str_buydetail
            row.ue_getData(str_detail)
            Str(K) = str_detail
            K = K + 1
        Next
        Return Str
    End Function


    ''' <summary>
    ''' Runs on each row's TotalChange and after every add, delete or reload. It sums every row's
    ''' Total, stores the sum in idc_total and raises TotalChanged; for example, rows of 1200 and
    ''' 800 give 2000.
    ''' </summary>
    Public Sub TotalChangeE()
        Dim total As Decimal = 0

        For Each r In detailrow
            total = total + r.Total
        Next

        idc_total = total

        RaiseEvent TotalChanged(total)
    End Sub


    ''' <summary>
    ''' Handles a row's spreadfocus event, which carries the row's SortNo. SpreadFocuss is raised
    ''' before the marker moves; after that it works like SetFocus, except no field receives focus.
    ''' </summary>
    Public Sub FocusChange(row As Integer)
        RaiseEvent SpreadFocuss()

        il_CurrentRow = row

        For Each r In detailrow
            If r.SortNo = row Then
                pnl_main.ScrollControlIntoView(r)
                r.ue_CurrentRow(True)
            Else
                r.ue_CurrentRow(False)
                If ClsGloval.gs_zoom = True Then
                    r.ue_ZoomReset()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles a row's NextRow event. When the current row is the last one (Count 3, il_CurrentRow
    ''' 3), a new row is appended. Otherwise the row numbered row + 1 is marked, scrolled to and
    ''' focused.
    ''' </summary>
    Public Sub NextRow(row As Long)
        If detailrow.Count <= il_CurrentRow Then
            ue_Add_row()
        Else
            For Each r In detailrow
                If r.SortNo = row + 1 Then
                    pnl_main.ScrollControlIntoView(r)
                    r.ue_CurrentRow(True)
                    r.ue_SelectFocus(1)
                Else
                    r.ue_CurrentRow(False)
                    If ClsGloval.gs_zoom = True Then
                        r.ue_ZoomReset()
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current row only after the row agrees through its own ue_delete_row; a False
    ''' from the row cancels with nothing removed. An empty grid simply receives a fresh blank row.
    ''' </summary>
    Public Function ue_row_delete() As Boolean
        If detailrow.Count <= 0 Then
            il_CurrentRow = 0
            ue_Add_row()
            TotalChangeE()
            Return True
        End If

        If detailrow(il_CurrentRow - 1).ue_delete_row() = False Then
            Return False
        End If

        Dim delRow As uc_detail_row = detailrow(il_CurrentRow - 1)
        ' Uses the mirrored panel index: with 5 rows and current row 2, the control sits at 5-1-1
        ' = 3.
        pnl_main.Controls.RemoveAt(detailrow.Count - 1 - (il_CurrentRow - 1))
        detailrow.RemoveAt(il_CurrentRow - 1)
        ' Handlers are detached before Dispose, so the disposed row keeps no link to this control.
        RemoveEvent(delRow)
        delRow.Dispose()

        ' Renumbers the rows 1..N so that SortNo again matches the list position.
        Dim i As Integer = 1
        For Each Row In detailrow
            Row.ue_SetRow(i)
            i = i + 1
        Next

        ' Deleting the last row moves the marker to the new last row. Deleting a middle row leaves
        ' it on the row that slid into that place.
        If il_CurrentRow > detailrow.Count Then
            il_CurrentRow = detailrow.Count
        End If

        ' The grid is never left empty; a blank row replaces the one deleted.
        If detailrow.Count <= 0 Then
            il_CurrentRow = 0
            ue_Add_row()
        Else
            For Each Row In detailrow
                If Row.SortNo = il_CurrentRow Then
                    pnl_main.ScrollControlIntoView(Row)
                    Row.ue_CurrentRow(True)
                    Row.ue_SelectFocus(1)
                Else
                    Row.ue_CurrentRow(False)
                    If ClsGloval.gs_zoom = True Then
                        Row.ue_ZoomReset()
                    End If
                End If
            Next
        End If
        TotalChangeE()
        Return True
    End Function


    ''' <summary>
    ''' Splits off the rows whose 1-based numbers are in delrow. Each runs ue_div_row and then
    ''' ue_Update within the caller's transaction, and is then taken off screen. buydetail gets
    ''' delrow.Length + 1 slots and is filled from index 1, so slot 0 stays unset. A False from
    ''' either call returns at once, with earlier rows already removed.
    ''' </summary>
    Public Function ue_row_div(delrow As Long(), buy As str_buy, ByRef buydetail As str_buydetail(), ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean

        ReDim buydetail(delrow.Length)

        Dim SelectRow As New List(Of uc_detail_row)

        ' Rows are collected before any removal, so the numbers in delrow refer to the layout at
        ' call time even as the list shrinks.
        For Each r In delrow
            SelectRow.Add(detailrow(r - 1))
        Next

        Dim i As Long = 1

        For Each r In SelectRow
            ' i is the 1-based position within delrow; it is passed to the row and also used as
            ' the buydetail slot.
            If r.ue_div_row(i, con, tx) = False Then
                Return False
            End If
            If r.ue_Update(buy, buydetail(i), con, tx) = False Then
                Return False
            End If

            ' Removed by reference, so the mirrored panel index is not needed here.
            pnl_main.Controls.Remove(r)
            detailrow.Remove(r)
            Dim j As Integer = 1
            For Each row In detailrow
                row.ue_SetRow(j)
                j = j + 1
            Next
            i = i + 1
        Next

        If il_CurrentRow > detailrow.Count Then
            il_CurrentRow = detailrow.Count
        End If

        If detailrow.Count <= 0 Then
            il_CurrentRow = 0
            ue_Add_row()
        Else
            For Each Row In detailrow
                If Row.SortNo = il_CurrentRow Then
                    pnl_main.ScrollControlIntoView(Row)
                    Row.ue_CurrentRow(True)
                    Row.ue_SelectFocus(1)
                Else
                    Row.ue_CurrentRow(False)
                    If ClsGloval.gs_zoom = True Then
                        Row.ue_ZoomReset()
                    End If
                End If
            Next
        End If
        TotalChangeE()

        Return True
    End Function


    ''' <summary>
    ''' Pushes the given customer to every row in "irai" mode.
    ''' </summary>
    Public Sub ue_CustModify(cust As StrCustomer)
        For Each row In detailrow
            row.ue_custModify(cust, "irai")
        Next

    End Sub

    Private Sub ue_TodokeModify(sort As Long, cust As StrCustomer)
        For Each row In detailrow
            If row.SortNo = sort Then
            Else
                row.ue_custModify(cust, "todoke")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Appends a row carrying the given customer, with iraidou passed through to Ue_CopyCust. If no
    ''' row is modified and newflg is set, all rows are dropped first, so an untouched grid is
    ''' replaced rather than extended.
    ''' </summary>
    Public Sub ue_CustAdd(cust As StrCustomer, iraidou As Boolean)

        Dim flg As Boolean = False
        For Each r In detailrow
            r.ue_CurrentRow(False)
            If ClsGloval.gs_zoom = True Then
                r.ue_ZoomReset()
            End If
        Next

        ' Controls.Clear takes the rows off the panel without disposing them.
        If ModifyFlg() = False And newflg = True Then
            il_CurrentRow = 0
            detailrow.Clear()
            pnl_main.Controls.Clear()
            TotalChangeE()
        End If
        pnl_main.SuspendLayout()

        Dim Row As New uc_detail_row
        detailrow.Add(Row)

        Row.RemoveEvent()
        Row.ue_new()
        Row.ue_SetRow(detailrow.Count)
        Row.AddEvent()
        Row.iraiid = _iraiid

        AddEvent(Row)
        Row.Dock = System.Windows.Forms.DockStyle.Top
        pnl_main.Controls.Add(Row)
        pnl_main.Controls.SetChildIndex(Row, 0)

        ' The new row is the last list entry, so this reads its own number.
        il_CurrentRow = detailrow.Item(detailrow.Count - 1).SortNo
        If ClsGloval.gs_rowcopy = True Then
            If il_CurrentRow > 1 Then
                SyohinTenki(il_CurrentRow)
            End If
        End If
        Dim cust2 As New str_buydetail

        ' Each customer field passes through BlankCheckValue as a string. The id is left-padded
        ' with zeros to six characters, so "123" becomes "000123".
        cust2.Customer_id = BlankCheckValue(cust.Customer_id, TypeS.Str).ToString.PadLeft(6, "0"c)
        cust2.Customer_name = BlankCheckValue(cust.Customer_name, TypeS.Str).ToString
        cust2.keisyo = BlankCheckValue(cust.keisyo, TypeS.Str).ToString
        cust2.Customer_name2 = BlankCheckValue(cust.Customer_name2, TypeS.Str).ToString
        cust2.Customer_zip = BlankCheckValue(cust.Customer_zip, TypeS.Str).ToString
        cust2.Customer_add1 = BlankCheckValue(cust.Customer_add1, TypeS.Str).ToString
        cust2.Customer_add2 = BlankCheckValue(cust.Customer_add2, TypeS.Str).ToString
        cust2.Customer_add3 = BlankCheckValue(cust.Customer_add3, TypeS.Str).ToString
        cust2.Customer_fax = BlankCheckValue(cust.Customer_fax, TypeS.Str).ToString
        cust2.Customer_keitai = BlankCheckValue(cust.Customer_keitai, TypeS.Str).ToString
        cust2.Customer_tel = BlankCheckValue(cust.Customer_tel, TypeS.Str).ToString
        cust2.Customer_email = BlankCheckValue(cust.Customer_email, TypeS.Str).ToString
        cust2.Customer_kana = BlankCheckValue(cust.Customer_kana, TypeS.Str).ToString
        cust2.Customer_tel2 = BlankCheckValue(cust.Customer_tel2, TypeS.Str).ToString
        Row.Ue_CopyCust(cust2, iraidou)

        pnl_main.ResumeLayout(True)

        ' Scrolling and focus wait until layout has resumed, so the row is at its final position.
        pnl_main.ScrollControlIntoView(detailrow(detailrow.Count - 1))

        detailrow(detailrow.Count - 1).ue_CurrentRow(True)

        detailrow(detailrow.Count - 1).ue_SelectFocus(1)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from copied details. Each row gets the current IraiId, and newflg becomes
    ''' True, so the result counts as a new entry.
    ''' </summary>
    Public Sub ue_copy(details As str_buydetail())
        il_CurrentRow = 0
        detailrow.Clear()
        pnl_main.Controls.Clear()

        Dim zoom As Boolean = ClsGloval.gs_zoom
        ' Zoom is switched off while rows are built and restored afterwards, so code that checks
        ' gs_zoom sees it off during the load.
        ClsGloval.gs_zoom = False

        pnl_main.SuspendLayout()

        For Each detail In details


            Dim Row As New uc_detail_row
            detailrow.Add(Row)


            Row.RemoveEvent()
            Row.ue_SetRow(detailrow.Count)
            Row.ue_copy(detail)
            Row.AddEvent()
            Row.iraiid = _iraiid
            AddEvent(Row)
            Row.Dock = System.Windows.Forms.DockStyle.Top
        Next

        ' Reversed before AddRange so the panel gets the same mirrored order ue_Add_row produces,
        ' then reversed back so detailrow is again in display order.
        detailrow.Reverse()

        pnl_main.Controls.AddRange(detailrow.ToArray)
        detailrow.Reverse()

        pnl_main.ResumeLayout(True)
        ClsGloval.gs_zoom = zoom

        ' With no details no row is created, and il_CurrentRow stays 0.
        If detailrow.Count > 0 Then
            pnl_main.ScrollControlIntoView(detailrow(0))
            detailrow(0).ue_SelectFocus(1)

            il_CurrentRow = detailrow(0).SortNo
        End If
        TotalChangeE()


        newflg = True

    End Sub

    ''' <summary>
    ''' Deletes the existing breakdown for buy, then has each row save itself on the same connection
    ''' and transaction, writing its result into buydetail(i). It returns False on the first failure
    ''' and does no rollback here. newflg is cleared only after every row succeeds.
    ''' </summary>
    Public Function ue_Update(buy As str_buy, ByRef buydetail As str_buydetail(), ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean

        'まず内訳を削除
        Dim Tyumon As New cls.Cls_Tyumon
        If Tyumon.DeleteUtiwake(buy, con, tx) = False Then
            Tyumon.Dispose()
            Return False
        End If
        Tyumon.Dispose()

        ' One slot per row, with the index matching the list position.
        ReDim buydetail(detailrow.Count - 1)

        Dim i As Integer = 0

        For Each Row In detailrow
            If Row.ue_Update(buy, buydetail(i), con, tx) = False Then
                Return False
            End If
            i = i + 1
        Next
        newflg = False

        Return True
    End Function

    ''' <summary>
    ''' Forwards the post-save step to every row in display order.
    ''' </summary>
    Public Sub ue_after_update()
        For Each Row In detailrow
            Row.ue_after_update()
        Next

    End Sub


    ''' <summary>
    ''' Loads saved details and clears each row's modifyflg, so a freshly loaded grid reports
    ''' ModifyFlg False. sortno chooses which row gets focus; 0 means the first row.
    ''' </summary>
    Public Sub ue_query(details As str_buydetail(), Optional sortno As Integer = 0)
        il_CurrentRow = 0

        detailrow.Clear()
        pnl_main.Controls.Clear()
        Dim zoom As Boolean = ClsGloval.gs_zoom

        ClsGloval.gs_zoom = False

        pnl_main.SuspendLayout()
        For Each detail In details

            Dim Row As New uc_detail_row
            detailrow.Add(Row)

            Row.RemoveEvent()
            Row.ue_SetRow(detailrow.Count)
            Row.ue_query(detail)
            Row.modifyflg = False
            Row.AddEvent()
            AddEvent(Row)
            Row.iraiid = _iraiid
            Row.Dock = System.Windows.Forms.DockStyle.Top
        Next

        detailrow.Reverse()
        pnl_main.Controls.AddRange(detailrow.ToArray)
        detailrow.Reverse()

        pnl_main.ResumeLayout(True)

        ClsGloval.gs_zoom = zoom
        ' With no details it returns before TotalChangeE and the newflg update, so idc_total and
        ' newflg keep their previous values.
        If detailrow.Count() <= 0 Then Return

        If sortno = 0 Then
            pnl_main.ScrollControlIntoView(detailrow(0))
            detailrow(0).ue_SelectFocus(1)

            il_CurrentRow = detailrow(0).SortNo
        Else
            ' A sortno past the end makes the list indexer throw, and the handler falls back to
            ' the first row; for example, sortno 7 with 4 rows focuses row 1.
            Try
                pnl_main.ScrollControlIntoView(detailrow(sortno - 1))
                detailrow(sortno - 1).ue_SelectFocus(1)

                il_CurrentRow = detailrow(sortno - 1).SortNo
            Catch ex As Exception
                pnl_main.ScrollControlIntoView(detailrow(0))
                detailrow(0).ue_SelectFocus(1)

                il_CurrentRow = detailrow(0).SortNo
            End Try
        End If

        TotalChangeE()
        newflg = False
    End Sub

    ''' <summary>
    ''' Resets the grid to a single blank row for a new entry.
    ''' </summary>
    Public Sub ue_new()
        il_CurrentRow = 0
        detailrow.Clear()
        pnl_main.Controls.Clear()
        ue_Add_row()
        TotalChangeE()
        newflg = True

    End Sub

    ''' <summary>
    ''' Prepares a save: it deletes each row that is both new and unmodified, renumbers, then runs
    ''' every row's own ue_preUpdate. Finally it stores the sum of Total in idc_total without
    ''' raising TotalChanged.
    ''' </summary>
    Public Function ue_preUpdate() As Boolean
        '更新なしのかつ新規レコードを探してあればすべて消す
        Dim rows As New List(Of Long)
        Dim i As Integer = 0
        For Each row In detailrow
            If row.modifyflg = False And row.newflg = True Then '更新なし変更なしかつ新規ならば
                rows.Add(i)
            End If
            i = i + 1
        Next
        ' Indices are removed highest first, so earlier indices stay valid; with untouched rows at
        ' 0-based 1 and 3, row 3 goes first.
        rows.Reverse()
        For Each r In rows
            If detailrow(CInt(r)).ue_delete_row() = False Then
                Return False
            End If
            ' Same mirrored panel index as in ue_row_delete, computed before the list entry itself
            ' is removed.
            pnl_main.Controls.RemoveAt(detailrow.Count - 1 - r)
            detailrow.RemoveAt(r)

        Next

        Dim j As Integer = 1
        For Each row In detailrow
            row.ue_SetRow(j)
            j = j + 1
        Next

        If il_CurrentRow > detailrow.Count Then
            il_CurrentRow = detailrow.Count
        End If


        If detailrow.Count <= 0 Then
            il_CurrentRow = 0
            ue_Add_row()
            ' If nothing is left, a blank row is added, the user is asked to register at least one
            ' delivery destination, and the save is refused.
            MessageBox.Show("届け先を1件以上登録してください。")
            Return False

        End If

        '全行の更新チェック実行
        For Each Row In detailrow
            If Row.ue_preUpdate() = False Then
                Return False
            End If
        Next

        '合計算出
        Dim total As Decimal = 0

        For Each r In detailrow
            total = total + r.Total
        Next
        idc_total = total

        Return True
    End Function


    ''' <summary>
    ''' Passes no, dt and com to every row's ue_delete and stops on the first False, leaving the
    ''' grid as it was. On success the grid is reset to one blank row.
    ''' </summary>
    Public Function ue_delete(no As Long, dt As DateTime, com As String) As Boolean

        il_CurrentRow = 0
        'まず内訳を削除
        For Each Row In detailrow
            If Row.ue_delete(no, dt, com) = False Then
                Return False
            End If
        Next

        detailrow.Clear()
        pnl_main.Controls.Clear()
        ue_Add_row()
        Return True
    End Function


    ''' <summary>
    ''' Also handles a row's SyoTenki event. It copies the goods data of row row-1 into row row via
    ''' ue_getData and ue_tenki; for example, row 3 reads detailrow(1) and writes detailrow(2). The
    ''' total is recomputed even when nothing was copied.
    ''' </summary>
    Private Sub SyohinTenki(row As Integer)
        If detailrow.Count >= row - 1 Then
            Dim str As New str_buydetail
            detailrow(row - 2).ue_getData(str)
            detailrow(row - 1).ue_tenki(str)
        End If

        TotalChangeE()
    End Sub

    ''' <summary>
    ''' Handles a row's wheel event by scrolling from the current row, one row per 40 units of
    ''' delta, against the wheel direction. For example, delta 120 with current row 5 gives deltaO 3
    ''' and scrolls to row 2. A result above Count is clamped to the last row and a negative one to
    ''' row 1, and the current-row marker does not move.
    ''' </summary>
    Private Sub ue_wheel(delta As Long)

        If detailrow.Count <= 0 Then
            Exit Sub
        End If

        Dim deltaO As Long
        deltaO = System.Convert.ToInt64(delta) / 40
        Dim postion As Integer = il_CurrentRow + (deltaO * -1) '現在位置から

        If (detailrow.Count >= (postion) And (postion >= 0)) Then
            postion = postion
        ElseIf (postion >= 0 And postion >= detailrow.Count) Then
            postion = detailrow.Count
        ElseIf (postion <= 0) Then
            postion = 1
        End If
        For Each row In detailrow
            If row.SortNo = postion Then
                pnl_main.ScrollControlIntoView(row)
            Else
                If ClsGloval.gs_zoom = True Then
                    row.ue_ZoomReset()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Calls each row's Ue_printOkurijo with the same buy and joken, stopping at the first False.
    ''' </summary>
    Public Function ue_Print(buy As str_buy, joken As cls.Cls_PrintJoken) As Boolean
        For Each row In detailrow
            If row.Ue_printOkurijo(buy, joken) = False Then
                Return False
            End If
        Next

        Return True

    End Function

    Public Sub ue_Add_Cust(row As Long)
        il_ClickNewRow = row
        Dim frm_kensaku As New kihon.Frm_cust()
        frm_kensaku.SetValue(ClsGloval)
        frm_kensaku.RowStatus = kihon.EnumRowStatus.newrow
        frm_kensaku.ParentFrm = kihon.EnumParentFrm.uc_detail
        frm_kensaku.CustKbn = kihon.EnumCustomerKbn.todoke

        AddHandler frm_kensaku.Add_After_Customer, AddressOf Addcustomer

        frm_kensaku.ShowDialog()
        ' Detached once the dialog closes, so only events raised while it was open reach
        ' Addcustomer.
        RemoveHandler frm_kensaku.Add_After_Customer, AddressOf Addcustomer
        frm_kensaku.Dispose()
    End Sub

    ''' <summary>
    ''' The first customer fills the clicked row. Each later one fills the first row from position i
    ''' onward whose CustId reads "000000", and one that finds no such row is appended through
    ''' ue_CustAdd. For example, with row 2 clicked and three customers, the first goes to row 2,
    ''' the second searches from row 3 and the third from row 4.
    ''' </summary>
    Private Sub Addcustomer(c As List(Of StrCustomer))
        Dim point As Boolean

        If c.Count > 0 Then
            Dim i As Long = il_ClickNewRow - 1
            For Each cust In c
                point = False
                Dim cust2 As New str_buydetail

                If i = il_ClickNewRow - 1 Then
                    cust2.Customer_id = BlankCheckValue(cust.Customer_id, TypeS.Str).ToString.PadLeft(6, "0"c)
                    cust2.Customer_name = BlankCheckValue(cust.Customer_name, TypeS.Str).ToString
                    cust2.keisyo = BlankCheckValue(cust.keisyo, TypeS.Str).ToString
                    cust2.Customer_name2 = BlankCheckValue(cust.Customer_name2, TypeS.Str).ToString
                    cust2.Customer_zip = BlankCheckValue(cust.Customer_zip, TypeS.Str).ToString
                    cust2.Customer_add1 = BlankCheckValue(cust.Customer_add1, TypeS.Str).ToString
                    cust2.Customer_add2 = BlankCheckValue(cust.Customer_add2, TypeS.Str).ToString
                    cust2.Customer_add3 = BlankCheckValue(cust.Customer_add3, TypeS.Str).ToString
                    cust2.Customer_fax = BlankCheckValue(cust.Customer_fax, TypeS.Str).ToString
                    cust2.Customer_keitai = BlankCheckValue(cust.Customer_keitai, TypeS.Str).ToString
                    cust2.Customer_tel = BlankCheckValue(cust.Customer_tel, TypeS.Str).ToString
                    cust2.Customer_email = BlankCheckValue(cust.Customer_email, TypeS.Str).ToString
                    cust2.Customer_kana = BlankCheckValue(cust.Customer_kana, TypeS.Str).ToString
                    cust2.Customer_tel2 = BlankCheckValue(cust.Customer_tel2, TypeS.Str).ToString
                    detailrow(i).Ue_CopyCust(cust2, False)
                    point = True
                Else
                    ' When i is past the last row the search is skipped, and the customer is
                    ' appended instead.
                    If i <= detailrow.Count - 1 Then
                        For j = i To detailrow.Count - 1
                            If detailrow(j).CustId = "000000" Then

                                cust2.Customer_id = BlankCheckValue(cust.Customer_id, TypeS.Str).ToString.PadLeft(6, "0"c)
                                cust2.Customer_name = BlankCheckValue(cust.Customer_name, TypeS.Str).ToString
                                cust2.keisyo = BlankCheckValue(cust.keisyo, TypeS.Str).ToString
                                cust2.Customer_name2 = BlankCheckValue(cust.Customer_name2, TypeS.Str).ToString
                                cust2.Customer_zip = BlankCheckValue(cust.Customer_zip, TypeS.Str).ToString
                                cust2.Customer_add1 = BlankCheckValue(cust.Customer_add1, TypeS.Str).ToString
                                cust2.Customer_add2 = BlankCheckValue(cust.Customer_add2, TypeS.Str).ToString
                                cust2.Customer_add3 = BlankCheckValue(cust.Customer_add3, TypeS.Str).ToString
                                cust2.Customer_fax = BlankCheckValue(cust.Customer_fax, TypeS.Str).ToString
                                cust2.Customer_keitai = BlankCheckValue(cust.Customer_keitai, TypeS.Str).ToString
                                cust2.Customer_tel = BlankCheckValue(cust.Customer_tel, TypeS.Str).ToString
                                cust2.Customer_email = BlankCheckValue(cust.Customer_email, TypeS.Str).ToString
                                cust2.Customer_kana = BlankCheckValue(cust.Customer_kana, TypeS.Str).ToString
                                cust2.Customer_tel2 = BlankCheckValue(cust.Customer_tel2, TypeS.Str).ToString
                                detailrow(j).Ue_CopyCust(cust2, False)
                                point = True
                                Exit For
                            End If
                        Next
                    End If
                End If
                If point = False Then
                    ' Appended with iraidou False; ue_CustAdd clears the grid first only when no
                    ' row is modified and newflg is set.
                    ue_CustAdd(cust, False)
                End If

                i = i + 1

            Next
        End If
    End Sub
End Class
