' Shows and edits one customer's own unit prices per product in a FarPoint Spread grid and stores
' them in m_cust_tanka. ue_query loads a customer's rows into columns 0 to 3. Hidden column 4
' holds the product code already stored in the database, and hidden column 5 is a changed flag.
' Cell edits, the product lookup and bulk price changes set that flag and mod_flg. ue_update
' inserts rows whose column 4 is empty, updates flagged rows and reloads the grid, while row
' deletion goes to the database at once. mod_flg reaches the host through SetModFlg each time the
' control loses focus.
Imports cmn.cmnModule
Imports System.Drawing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.SheetView
Public Class Uct_cust_tanka

    ''' <summary>
    ''' Rightmost column that the Enter handler will step into when it skips locked cells.
    ''' </summary>
    Private column_maxNo As Integer = 3

    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color

    Private OriginalVal As String

    ''' <summary>
    ''' True once a cell edit, added product or bulk price change has not yet been saved. ue_update
    ''' clears it. Deleting a row does not set it, because the delete is already written to the
    ''' database.
    ''' </summary>
    Private mod_flg As Boolean = False
    Public Event SetModFlg(ByVal flg As Boolean)

    ''' <summary>
    ''' Customer id from the last ue_query, kept as a string. ue_update's UPDATE and
    ''' ue_detail_delete use it, so ue_query must run before either one.
    ''' </summary>
    Private custid As String
    Private Sub Uct_cust_taiou_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        RaiseEvent SetModFlg(mod_flg)
    End Sub
    Private Sub Uct_cust_taiou_Load(sender As Object, e As EventArgs) Handles Me.Load

        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = 1
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        ' Column 4 (stored product code) and column 5 (changed flag) are bookkeeping for ue_update
        ' and are never shown.
        fps_list.Columns(4).Visible = False
        fps_list.Columns(5).Visible = False


    End Sub

    Public Sub ue_new()
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
    End Sub

    Public Function ue_query(id As Long) As Boolean
        custid = id
        Dim dataset As New DataSet
        Dim SQLtxt As String
        SQLtxt = "SELECT m_cust_tanka.syohin_cd, m_syohin.syohin_name, " & vbCrLf
        SQLtxt = SQLtxt & "m_syohin.tanka, m_cust_tanka.tanka AS cust_tanka" & vbCrLf
        SQLtxt = SQLtxt & "FROM m_cust_tanka LEFT OUTER JOIN" & vbCrLf
        SQLtxt = SQLtxt & "m_syohin ON m_cust_tanka.syohin_cd = m_syohin.syohin_cd AND" & vbCrLf
        SQLtxt = SQLtxt & "m_cust_tanka.company_cd = m_syohin.company_cd " & vbCrLf
        ' The company code is escaped by doubling single quotes, and id is a Long, so only digits
        ' reach the SQL. The LEFT OUTER JOIN keeps price rows whose product is missing from
        ' m_syohin, which leaves name and standard price null; BlankCheckValue below handles
        ' those.
        SQLtxt = SQLtxt & "WHERE ( m_cust_tanka.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' ) AND ( m_cust_tanka.Customer_id = " & id.ToString + " ) " & vbCrLf
        SQLtxt = SQLtxt & "ORDER BY syohin_cd "

        ' On a failed select the method returns before the grid is cleared, so the rows already
        ' shown stay in place.
        If MySqlSelect(SQLtxt, dataset, True) = False Then
            Return False
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        Dim datarowindex = 0
        Dim datadr As DataRow

        fp_list.SuspendLayout()

        If (dataset.Tables(0).Rows.Count > 0) Then
            For Each datadr In dataset.Tables(0).Rows
                fps_list.AddRows(datarowindex, 1)
                fps_list.Cells(datarowindex, 0).Value = BlankCheckValue(datadr("syohin_cd"), TypeS.Str).ToString
                fps_list.Cells(datarowindex, 1).Value = BlankCheckValue(datadr("syohin_name"), TypeS.Str).ToString
                fps_list.Cells(datarowindex, 2).Value = BlankCheckValue(datadr("tanka"), TypeS.Num)
                fps_list.Cells(datarowindex, 3).Value = BlankCheckValue(datadr("cust_tanka"), TypeS.Num)
                ' Column 4 repeats the code to mark the row as stored in the database. Column 5
                ' starts at 0 because nothing has changed yet.
                fps_list.Cells(datarowindex, 4).Value = BlankCheckValue(datadr("syohin_cd"), TypeS.Str).ToString
                fps_list.Cells(datarowindex, 5).Value = 0
                datarowindex += 1
            Next
        End If
        fp_list.Select()
        fp_list.ResumeLayout(True)


        Return True


    End Function
    Private Sub ue_detail_delete()
        Dim dr As DialogResult
        Dim ii As Integer = 0
        Dim sqltext As String

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ' The active row is the one deleted. AddSelection highlights its first three columns so
        ' the confirmation can point to the highlighted row, and No is the default button.
        ii = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(ii, 4)
        fps_list.AddSelection(ii, 0, 1, 3)
        dr = MessageBox.Show("反転表示されている行を削除します。よろしいですか？",
                                     "削除の確認",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Question,
                                     MessageBoxDefaultButton.Button2)
        If (dr = System.Windows.Forms.DialogResult.No) Then
            fps_list.ClearSelection()
            Exit Sub
        End If
        Dim cd As String = Nothing
        If Not IsNothing(fps_list.Cells(ii, 4).Value) Then cd = fps_list.Cells(ii, 4).Value.ToString

        ' In VB an empty string equals Nothing. A row added from the lookup has "" in column 4, so
        ' it is only removed from the grid, with no DELETE.
        If cd <> Nothing Then
            Dim dbParam() As String = {"", "", ""}
            Dim dbData() As String = {"", "", ""}
            sqltext = " Delete From m_cust_tanka Where syohin_cd = ? and company_cd = ? and customer_id = ?"
            dbParam(0) = "@cd"
            dbData(0) = cd
            dbParam(1) = "@com"
            dbData(1) = ClsGloval.gs_company
            dbParam(2) = "@custid"
            dbData(2) = custid
            ' If the DELETE fails, the row stays in the grid.
            If ParmExecute(sqltext, dbParam, dbData, True) = False Then
                Exit Sub
            End If

        End If
        fps_list.RemoveRows(ii, 1)
        fps_list.ClearSelection()
        sWaitTime(1000, "削除しました")

    End Sub
    ''' <summary>
    ''' No check is done here; it returns True whether or not the grid has rows.
    ''' </summary>
    Public Function ue_preupdate() As Boolean
        If fps_list.RowCount <= 0 Then Return True

        Return True
    End Function
    Public Function ue_update(id As Long) As Boolean
        Dim sqlText As String
        For ii As Integer = 0 To fps_list.RowCount - 1

            Dim scd As String
            Dim jcd As String
            Dim jje As Decimal = 0
            ' Column 4 decides the statement. An empty or Nothing code means the row has never
            ' been saved and gets an INSERT. A stored code means an UPDATE, but only if column 5
            ' is 1.
            If Not IsNothing(fps_list.Cells(ii, 4).Value) Then
                scd = fps_list.Cells(ii, 4).Value.ToString
            Else
                scd = Nothing
            End If
            ' An empty customer price is saved as 0.
            If fps_list.Cells(ii, 3).Value <> Nothing Then
                jje = BlankCheckValue(fps_list.Cells(ii, 3).Value, TypeS.Num)
            Else
                jje = 0
            End If

            jcd = fps_list.Cells(ii, 0).Value.ToString
            Dim dbParam() As String = {"", "", "", "", "", ""}
            Dim dbData() As String = {"", "", "", "", "", ""}

            If scd = Nothing Then
                sqlText = "INSERT INTO [dbo].[m_cust_tanka]" & vbCrLf
                sqlText = sqlText & "           ([company_cd]" &
                    "           ,[syohin_cd]" &
                    "           ,[customer_id]" & vbCrLf
                sqlText = sqlText & "           ,[tanka]" &
                    "           ,[toroku_dt]" &
                    "           ,[koshin_dt])" & vbCrLf
                sqlText = sqlText & "     VALUES" & vbCrLf
                sqlText = sqlText & "           (?" &
                    "           ,?" &
                    "           ,?" & vbCrLf
                sqlText = sqlText & "           ,?" &
                    "           ,?" &
                    "           ,?)"
                dbParam(0) = "@company_cd"
                dbData(0) = ClsGloval.gs_company
                dbParam(1) = "@syohin_cd"
                ' The new row's key is the product code typed or picked in column 0, and the
                ' customer is the id passed in here.
                dbData(1) = jcd
                dbParam(2) = "@Customer_id"
                dbData(2) = id.ToString
                dbParam(3) = "@tanka"
                dbData(3) = jje.ToString
                dbParam(4) = "@toroku_dt"
                dbData(4) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                dbParam(5) = "@koshin_dt"
                dbData(5) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

                If ParmExecute(sqlText, dbParam, dbData, True) = False Then
                    Return False
                End If
                ' Column 4 is set straight away so the row is treated as stored for the rest of
                ' this pass.
                fps_list.Cells(ii, 4).Value = jcd
            Else
                If fps_list.Cells(ii, 5).Value = 1 Then
                    sqlText = " Update m_cust_tanka Set "
                    sqlText = sqlText & " tanka = ? , koshin_dt = ? "
                    ' The row is found by the code held in column 4, and only tanka and koshin_dt
                    ' are written. Any edit to column 0 on a stored row flags the row but does not
                    ' change its key.
                    sqlText = sqlText & " Where syohin_cd = ? and company_cd = ? and customer_id = ?"

                    dbParam(0) = "@tanka"
                    dbData(0) = jje.ToString
                    dbParam(1) = "@koshin_dt"
                    dbData(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    dbParam(2) = "@syohin_cd"
                    dbData(2) = scd
                    dbParam(3) = "@company_cd"
                    dbData(3) = ClsGloval.gs_company
                    dbParam(4) = "@customer_id"
                    ' This uses custid from the last ue_query, not the id parameter.
                    dbData(4) = custid

                    ' A failure stops the loop. Rows already written stay written, and mod_flg
                    ' stays set.
                    If ParmExecute(sqlText, dbParam, dbData, True) = False Then
                        Return False
                    End If

                End If
            End If
            fps_list.Cells(ii, 5).Value = 0
        Next


        mod_flg = False
        ' Reloading rebuilds every row from the database, so columns 4 and 5 match what is now
        ' stored. The result of the reload is not checked.
        ue_query(id)

        Return True
    End Function
    Private Sub EnterKeyOff()
        Dim im As InputMap

        ' Enterキー入力無効
        im = New InputMap
        ' Enter is mapped to no action in the grid, so fp_list_KeyDown alone decides where Enter
        ' moves.
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), _
               SpreadActions.None)
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub


        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Dim row As Integer
        Dim col As Integer
        Dim lkeysData As Keys

        lkeysData = e.KeyData

        Select Case lkeysData
            Case Keys.Enter
                row = fps_list.ActiveRowIndex
                col = fps_list.ActiveColumnIndex
                ' From column 0, Enter leaves edit mode and jumps over the name column to column
                ' 2. For example, if column 2 is locked, the code steps to column 3 and calls
                ' itself again. Column 3 is column_maxNo, so the search stops there whether or not
                ' it is locked.
                If col = 0 Then
                    fp_list.EditMode = False
                    col += 2
                End If
                fps_list.SetActiveCell(row, col)
                If fps_list.Cells(row, col).Locked = True Then
                    If col < column_maxNo Then
                        fps_list.SetActiveCell(row, col + 1)
                        fp_list_KeyDown(sender, e)
                    End If
                    Exit Sub
                End If

        End Select
    End Sub

    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' This undoes the AddHandler in fp_list_EditModeOn, so each editing control gets the Enter
        ' handler only while it is open.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown


        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 0, 3
                    If fps_list.RowCount > 0 Then
                        ' The value is compared with the one saved when editing began. Only a real
                        ' change in the code or customer price columns flags the row for
                        ' ue_update.
                        If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            mod_flg = True
                            fps_list.Cells(.ActiveRowIndex, 5).Value = 1
                        End If
                    End If
            End Select
        End With
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        ' The editing control takes keys while a cell is edited, so it needs the same Enter
        ' handling as the grid.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 0
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
                    ' Keeps the value before the edit so fp_list_EditModeOff can tell whether it
                    ' changed.
                    OriginalVal = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value
                Case 3
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
                    OriginalVal = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value
            End Select
        End With
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        Dim cds As New List(Of String)
        For ii As Integer = 0 To fps_list.RowCount - 1
            ' Codes already in the grid are passed to the lookup form as is_cd.
            cds.Add(fps_list.Cells(ii, 0).Value)
        Next
        Dim Frm_lookup_syohin_multi As New PremiumCmnForm.Frm_lookup_syohin_multi


        Frm_lookup_syohin_multi.SetValue(Mod_variable.ClsGloval)
        ' The handler is attached only while the modal dialog is open and is removed before the
        ' form is disposed.
        AddHandler Frm_lookup_syohin_multi.Click_Syohin, AddressOf Select_Syohin1

        Frm_lookup_syohin_multi.is_cd = cds
        Frm_lookup_syohin_multi.ShowDialog()
        RemoveHandler Frm_lookup_syohin_multi.Click_Syohin, AddressOf Select_Syohin1
        Frm_lookup_syohin_multi.Dispose()

    End Sub

    ''' <summary>
    ''' The three lists run in parallel, and ii keeps one index across all of them. ii is advanced
    ''' even for skipped duplicates, so names and prices stay matched to their codes.
    ''' </summary>
    Private Sub Select_Syohin1(ByVal syohincd As List(Of String), syohinname As List(Of String), syohintanka As List(Of Decimal), frm As PremiumCmnForm.Frm_lookup_syohin_multi)
        Dim ii As Integer
        ii = 0
        For Each scd In syohincd
            If DoubleCheck(scd) = True Then
                Dim rr As Integer = fps_list.RowCount
                fps_list.AddRows(rr, 1)
                fps_list.Cells(rr, 0).Value = BlankCheckValue(scd, TypeS.Str).ToString
                fps_list.Cells(rr, 1).Value = BlankCheckValue(syohinname(ii), TypeS.Str).ToString
                fps_list.Cells(rr, 2).Value = BlankCheckValue(syohintanka(ii), TypeS.Num)

                ' A new row starts with its customer price equal to the standard price. Column 4
                ' is left empty so ue_update inserts it, and column 5 marks it changed.
                fps_list.Cells(rr, 3).Value = BlankCheckValue(syohintanka(ii), TypeS.Num)
                fps_list.Cells(rr, 4).Value = ""
                fps_list.Cells(rr, 5).Value = 1
                mod_flg = True
            End If
            ii += 1
        Next
        ' After adding, the view scrolls to the last row and puts the cursor in its customer price
        ' cell, ready for editing.
        fp_list.SetViewportTopRow(0, fps_list.RowCount - 1)
        fps_list.ActiveRowIndex = fps_list.RowCount - 1
        fps_list.SetActiveCell(fps_list.RowCount - 1, 3)
        fp_list.Select()
    End Sub
    Private Function DoubleCheck(cd As String) As Boolean
        For ii As Integer = 0 To fps_list.RowCount - 1
            Dim dcd As String = ""
            If Not IsNothing(fps_list.Cells(ii, 0).Value) Then dcd = fps_list.Cells(ii, 0).Value.ToString
            If dcd <> Nothing Then
                ' The comparison ignores case, so "ab1" matches a row holding "AB1" and the
                ' product is not added twice. Empty code cells are skipped.
                If cd.ToLower = dcd.ToLower Then
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        ue_detail_delete()
    End Sub

    Private Sub cb_change_tanka_Click(sender As Object, e As EventArgs) Handles cb_change_tanka.Click
        Dim frm As New Frm_tanka_change
        frm.ShowDialog()
        If frm.ib_rt = True Then
            For ii As Integer = 0 To fps_list.RowCount - 1
                ' The "%" mode takes a percent off the standard price: 1000 with idc_num 10 gives
                ' 1000 × 90 / 100 = 900. Any other mode subtracts an amount: 1000 − 50 = 950.
                ' Either result goes through f_calchasusyori with 0 and the form's ii_hasu.
                If frm.ib_rituflg = "%" Then
                    fps_list.Cells(ii, 3).Value = calcCommon.f_calchasusyori(BlankCheckValue(fps_list.Cells(ii, 2).Value, TypeS.Num) * _
                                                                             ((100 - frm.idc_num) / 100), 0, frm.ii_hasu.ToString)
                Else
                    fps_list.Cells(ii, 3).Value = calcCommon.f_calchasusyori(BlankCheckValue(fps_list.Cells(ii, 2).Value, TypeS.Num) - frm.idc_num, 0, frm.ii_hasu.ToString)

                End If
                ' Every row is flagged, even if its price did not change, so ue_update rewrites
                ' all stored rows.
                fps_list.Cells(ii, 5).Value = 1
                mod_flg = True
            Next
        End If
        frm.Dispose()
    End Sub
End Class
