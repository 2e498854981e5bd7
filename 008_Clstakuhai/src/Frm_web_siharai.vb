' Lists the Nyukin records of the current company in a grid and lets the user choose a web_siharai
' value for each one from a combo list read from the "payment"/"getPayment" response, then saves
' the changed rows in one transaction. Load fills the combo list for column 2 before loading rows.
' The hidden column 3 is a per-row change flag: ue_query sets it to 0, EditModeOff sets it to 1
' when column 2 changes, and ue_update writes only flagged rows and then clears every flag.
' EditModeOn and EditModeOff share OriginalVal to detect a change, and Enter handling runs through
' fp_list_KeyDown.
Imports System.Xml
Imports System.IO
Imports ElleLix
Imports Plugin.cmnModule
Imports Plugin.modMSSSql

Public Class Frm_web_siharai

    ''' <summary>
    ''' Holds the column 2 value captured when editing starts, so the value can be compared when
    ''' editing ends.
    ''' </summary>
    Dim OriginalVal As String

    Private Sub Frm_web_siharai_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' Runs before ue_query so column 2 already has its combo cell type when row values are
        ' assigned; a False result does not stop the load.
        Call GetWebSiharai()

        ' Clears the grid's own Enter action so fp_list_KeyDown alone decides where the cursor
        ' moves.
        Call EnterKeyOff()

        fps_list.Columns(3).Visible = False

        Call ue_query()

    End Sub

    Private Sub ue_query()
        Dim strSQL As String
        Dim dt As New DataSet

        strSQL = " Select nyukin_cd, nyukin_name, web_siharai From Nyukin "
        ' Single quotes in the company code are doubled, so a'b is sent as 'a''b'.
        strSQL = strSQL & "Where company_cd = '" & Replace(gs_company, "'", "''") & "' Order by nyukin_cd "

        ' On a failed select the grid keeps whatever rows it already had.
        If MySqlSelect(gs_inipath, strSQL, dt) = False Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Clearing RowCount means a repeated query replaces the rows instead of appending to them.
        fps_list.RowCount = 0

        Dim intRow As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then

            With fp_list
                .ResumeLayout(False)

                For Each dr As DataRow In dt.Tables(0).Rows
                    Me.fps_list.AddRows(intRow, 1)
                    fps_list.Cells(intRow, 0).Value = BlankCheckValue(dr("nyukin_cd"), TypeS.Str)
                    ' Blank names or payment values leave the cell unset rather than writing an
                    ' empty value.
                    If BlankCheckValue(dr("nyukin_name"), TypeS.Str) <> "" Then fps_list.Cells(intRow, 1).Value = BlankCheckValue(dr("nyukin_name"), TypeS.Str)
                    If BlankCheckValue(dr("web_siharai"), TypeS.Str) <> "" Then fps_list.Cells(intRow, 2).Value = BlankCheckValue(dr("web_siharai"), TypeS.Str)
                    ' A flag of 0 marks the row as unchanged since it was loaded.
                    fps_list.Cells(intRow, 3).Value = 0
                    intRow += 1
                Next

                .ResumeLayout(True)

            fps_list.ActiveRowIndex = 0
            ' Places the cursor on the payment column of the first row.
            fps_list.SetActiveCell(0, 2)
            fp_list.Select()

            End With

        End If

    End Sub

    Private Function ue_update() As Boolean

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Return False
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim cnDB As New OleDb.OleDbConnection

        '接続文字取得
        If MSSSqlConnect(gs_inipath, cnDB) = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If

        Try
            cnDB.Open()
        Catch ex As Exception
            If cnDB.State = ConnectionState.Open Then cnDB.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim myTrans As System.Data.OleDb.OleDbTransaction
        myTrans = cnDB.BeginTransaction()

        Try

            For n As Integer = 0 To fps_list.RowCount - 1

                If fps_list.Cells(n, 3).Value = 1 Then

                    Dim cd As String = fps_list.Cells(n, 0).Value.ToString
                    ' An empty payment cell is sent as Nothing.
                    Dim web_siharai As String = If(fps_list.Cells(n, 2).Value = Nothing, Nothing, fps_list.Cells(n, 2).Value.ToString)

                    Dim strSQL As String = ""
                    Dim sqlCmd2() As String = {"", "", "", ""}
                    Dim sqlmei2() As String = {"", "", "", ""}

                    ' OleDb binds the ? markers by position, so sqlmei2 must stay in the order
                    ' web_siharai, koshin_dt, nyukin_cd, company_cd.
                    strSQL = " Update Nyukin Set web_siharai = ?, koshin_dt = ? Where nyukin_cd = ? and company_cd = ?"
                    sqlCmd2(0) = "@web_siharai" : sqlmei2(0) = web_siharai
                    sqlCmd2(1) = "@koshin_dt" : sqlmei2(1) = Now.ToString("yyyy/MM/dd HH:mm:ss")
                    sqlCmd2(2) = "@cd" : sqlmei2(2) = cd
                    sqlCmd2(3) = "@company_cd" : sqlmei2(3) = gs_company

                    ' One failed row rolls back every row already written in this save, and the
                    ' method returns False.
                    If ParmExecuteTranSaction(strSQL, sqlCmd2, sqlmei2, cnDB, myTrans) = False Then
                        myTrans.Rollback()
                        If cnDB.State = ConnectionState.Open Then cnDB.Close()
                        Return False
                    End If

                End If

            Next

            myTrans.Commit()

            ' Flags are cleared only after the commit, so after a failed save the same rows are
            ' sent again on the next try.
            For n As Integer = 0 To fps_list.RowCount - 1
                fps_list.Cells(n, 3).Value = 0
            Next

        Catch ex As Exception
            myTrans.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        Finally
            If cnDB Is Nothing = False Then
                If cnDB.State <> ConnectionState.Closed Then cnDB.Close()
                cnDB.Dispose()
                cnDB = Nothing
            End If
            Me.Cursor = Cursors.Default
        End Try

        sWaitTime(1000, "保存しました")

        Return True

    End Function

    Private Sub EnterKeyOff()
        Dim inputmap As New FarPoint.Win.Spread.InputMap

        ' The map applies while focus is in the grid or its editor, so Enter does nothing there by
        ' default.
        inputmap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputmap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        ' Header clicks are ignored so that only data rows become active.
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub
        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        ' Up and Down get no extra handling; only Enter moves the cursor here.
        Select Case e.KeyData
            Case Keys.Up
            Case Keys.Down
            Case Keys.Enter

                fp_list.EditMode = False

                Dim row As Integer = fps_list.ActiveRowIndex
                Dim cel As Integer = fps_list.ActiveColumnIndex

                ' In column 2, Enter moves down one row, for example from row 4 to row 5, except
                ' on the last row, where it stays. In other columns it stays in the same cell.
                If row = fps_list.RowCount - 1 And cel = 2 Then

                ElseIf cel = 2 Then
                    row = row + 1
                End If

                fps_list.SetActiveCell(row, cel)
                ' If the chosen cell is locked, the handler runs again from that cell.
                If fps_list.Cells(row, cel).Locked Then fp_list_KeyDown(sender, e)

        End Select

    End Sub

    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' Detaches the handler added in EditModeOn, so handlers do not pile up on the editor over
        ' repeated edits.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet

            Select Case .ActiveColumnIndex

                Case 2

                    ' Selecting the same value leaves the flag as it was. A flag that has been set
                    ' stays at 1 until the next save, even if the old value is chosen again.
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        fps_list.Cells(.ActiveRowIndex, 3).Value = 1
                    End If

                Case Else


            End Select

        End With

    End Sub

    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn

        ' Attaches fp_list_KeyDown to the editor so that Enter pressed during an edit follows the
        ' same movement rules.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet

            Select Case .ActiveColumnIndex

                Case 2
                    OriginalVal = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value

            End Select
        End With

    End Sub

    Private Function GetWebSiharai() As Boolean

        Dim List As New List(Of String)
        ' A blank entry is placed ahead of the names read from the response.
        List.Add("")

        Try
            ' Elem records the name of the last element read. Text or CDATA read while that name
            ' is "name" is added to the list in document order.
            Dim reader As New XmlTextReader(New StringReader(ElleLix.Cls_upload.SignOn("payment", "", "getPayment", "")))

            Try
                reader.WhitespaceHandling = WhitespaceHandling.None
                Dim Elem As String = ""

                While reader.Read()
                    Select Case reader.NodeType
                        Case XmlNodeType.Element
                            Elem = reader.Name

                        Case XmlNodeType.Text, XmlNodeType.CDATA

                            Select Case Elem
                                Case "name"
                                    List.Add(reader.Value)

                                Case Else
                                    'ぽい
                            End Select

                    End Select
                End While
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try

        Catch ex As Exception
            ' When an error occurs, column 2 keeps its existing cell type and Load goes on.
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' With ItemData as the editor value and ItemData equal to Items, the cell stores the same
        ' name it shows.
        cmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        cmb.ItemData = List.ToArray
        cmb.Items = List.ToArray
        fps_list.Columns(2).CellType = cmb

        Return True

    End Function

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click

        ' The result is ignored, and the grid is not reloaded after the save.
        Call ue_update()

    End Sub

End Class
