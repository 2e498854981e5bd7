' Finds customers of the current company whose stored zip and address fields differ from the
' entries a phone-number directory returns for their phone number, and writes accepted directory
' values back to the Customer table. A search reads all customers, looks up each phone number
' through SearchTelData into the shared TelData slots, and adds a two-row pair to the grid for
' each mismatch: the even row holds the customer's values and the odd row below it holds the
' directory values. Values are moved from the lower row to the upper row per pair (button) or for
' every pair (bulk set), and each moved pair is flagged in hidden column 8 of its lower row.
' Saving updates only flagged pairs in one transaction, then clears the flags and the
' unsaved-changes state.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cls.Mod_variable
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms
Imports GallaNo.TalsaNex

Public Class Frm_add_ikkatu_henkan
    Implements cls.If_plugin

    ''' <summary>
    ''' Last column the Enter key walks to before wrapping to column 3 of the next pair.
    ''' </summary>
    Private column_maxNo As Integer = 7
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Set when any pair is flagged for saving; cleared only after a successful save.
    ''' </summary>
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' Seven slots by one, filled by SearchTelData and read right after by ue_query; slot 0 empty
    ''' means no usable directory entry.
    ''' </summary>
    Private TelData(,) As String
    Private m_TelDB As TelDB = New TelDB

    ''' <summary>
    ''' Checked after each customer in the search loop; set by the cancel button or when the
    ''' directory cannot be opened.
    ''' </summary>
    Private canceled As Boolean = False


    ''' <summary>
    ''' The save prompt only offers saving; whether the user answers Yes or No, the close goes
    ''' ahead, even if the save fails.
    ''' </summary>
    Private Sub Frm_add_ikkatu_henkan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg = True Then
            Dim iRtn As System.Windows.Forms.DialogResult

            'データに変更があれば
            iRtn = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If iRtn = System.Windows.Forms.DialogResult.Yes Then
                Call ue_update()

            End If
        End If

    End Sub

    Private Sub Frm_add_ikkatu_henkan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '保存
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ' Moving focus off the grid first ends any cell edit in progress, so the edited value
            ' is in the cell before ue_update reads it.
            cb_update.Focus()

            Call ue_update()
        End If
    End Sub

    Private Sub Frm_add_ikkatu_henkan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor


        Call EnterKeyOff()

        'スプレッドの列を非表示
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False

        '実行済スプレッドの行を非表示
        fps_list.Rows(0).Visible = False
        fps_list.Rows(1).Visible = False


    End Sub

#Region "インターフェイス"
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub
#End Region

#Region "関数"
    ''' <summary>
    ''' Appends one pair of rows at the end and copies style, spans and data of template rows 0 and
    ''' 1 onto them, so each pair looks like the template and starts with its default values. Always
    ''' returns True.
    ''' </summary>
    Private Function ue_detail_add() As Boolean
        Dim skipRow As Integer = fps_list.RowCount
        Dim rtnDataModel As DefaultSheetDataModel

        '新しい行挿入
        fps_list.AddRows(skipRow, 2)

        Dim rtnSpanModel As DefaultSheetSpanModel
        Dim rtnStyleModel As New DefaultSheetStyleModel(0, -1)

        'row間でのスタイルのコピー
        rtnStyleModel = CType(fp_list.ActiveSheet.Models.Style, DefaultSheetStyleModel)

        rtnStyleModel.Copy(0, -1, skipRow, -1, 2, -1)

        'row間でのスパンのコピー
        rtnSpanModel = New DefaultSheetSpanModel
        rtnSpanModel = CType(fp_list.ActiveSheet.Models.Span, DefaultSheetSpanModel)
        rtnSpanModel.Copy(0, -1, skipRow, -1, 2, -1)

        'row間でのデータのコピー
        rtnDataModel = New DefaultSheetDataModel
        rtnDataModel = CType(fp_list.ActiveSheet.Models.Data, DefaultSheetDataModel)
        rtnDataModel.Copy(0, -1, skipRow, -1, 2, -1)


        Return True
    End Function

    Private Sub ue_query()
        Dim ds As New DataSet
        Dim sSql As String = ""

        sSql = sSql & "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_zip, " & vbCrLf
        sSql = sSql & "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, " & vbCrLf
        sSql = sSql & "Customer.Customer_tel " & _
            "FROM Customer " & vbCrLf
        ' The company code is put into the SQL text with single quotes doubled, so a quote in the
        ' code cannot end the literal.
        sSql = sSql & "WHERE ( Customer.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf
        sSql = sSql & "ORDER BY Customer.Customer_id"


        'クエリー実行 
        If MySqlSelect(sSql, ds, True) = False Then
            Return
        End If

        lbl_kensu.Text = "0"
        ' Cutting back to two rows drops every pair from an earlier search and keeps only the
        ' template pair.
        fps_list.RowCount = 2
        '実行済スプレッドの行を非表示
        fps_list.Rows(0).Visible = False
        fps_list.Rows(1).Visible = False


        pBar1.Maximum = ds.Tables(0).Rows.Count
        pBar1.Minimum = 0
        pBar1.Value = 0
        lbl_count.Text = pBar1.Minimum.ToString & "/" & pBar1.Maximum.ToString

        ' Grid row of the next pair's upper row; it advances by 2 only when a pair is added.
        Dim i As Integer = 2
        Dim idr As DataRow
        Dim Add_st As String
        Dim Add_st1 As String
        Dim Add_st2 As String
        Dim Add_st3 As String
        Dim ZipCode As String
        Dim Tel_st As String
        Dim MS_TEL1 As String
        If ds.Tables(0).Rows.Count > 0 Then

            fp_list.ResumeLayout(False)

            For Each idr In ds.Tables(0).Rows()

                ZipCode = CStr(BlankCheckValue(idr("Customer_zip"), TypeS.Str))
                Add_st1 = CStr(BlankCheckValue(idr("Customer_add1"), TypeS.Str))
                Add_st2 = CStr(BlankCheckValue(idr("Customer_add2"), TypeS.Str))
                Add_st3 = CStr(BlankCheckValue(idr("Customer_add3"), TypeS.Str))
                Tel_st = CStr(BlankCheckValue(idr("Customer_tel"), TypeS.Str))


                Call SearchTelData(Tel_st)

                ' An empty slot 0 means the number was not found or the directory failed; such
                ' customers are counted in progress but never listed.
                If TelData(0, 0) <> "" Then

                    ' Both sides are converted to full-width before comparing, so a half-width
                    ' versus full-width difference alone does not list a customer.
                    Add_st = ZipCode & Add_st1 & Add_st2 & Add_st3
                    MS_TEL1 = TelData(2, 0) & TelData(3, 0) & TelData(4, 0) & TelData(5, 0)
                    Add_st = StrConv(Add_st, VbStrConv.Wide, 0)
                    MS_TEL1 = StrConv(MS_TEL1, VbStrConv.Wide, 0)

                    '住所が異なっていれば
                    If Add_st <> MS_TEL1 Then

                        '新しい行挿入
                        Call ue_detail_add()

                        ' The shown id is zero-padded to six digits, e.g. 42 becomes "000042"; the
                        ' raw value goes to hidden column 8 for the update key.
                        fps_list.Cells(i, 1).Value = CLng(idr("Customer_id")).ToString("000000")
                        fps_list.Cells(i, 2).Value = BlankCheckValue(idr("Customer_name"), TypeS.Str)
                        fps_list.Cells(i, 3).Value = ZipCode
                        fps_list.Cells(i, 4).Value = Add_st1
                        fps_list.Cells(i, 5).Value = Add_st2
                        fps_list.Cells(i, 6).Value = Add_st3
                        fps_list.Cells(i, 7).Value = Tel_st
                        fps_list.Cells(i, 8).Value = idr("Customer_id")

                        '電話帳の住所をセット
                        If TelData(6, 0) <> "" Then fps_list.Cells(i + 1, 2).Value = TelData(6, 0)
                        If TelData(2, 0) <> "" Then fps_list.Cells(i + 1, 3).Value = TelData(2, 0)
                        If TelData(3, 0) <> "" Then fps_list.Cells(i + 1, 4).Value = TelData(3, 0)
                        If TelData(4, 0) <> "" Then fps_list.Cells(i + 1, 5).Value = TelData(4, 0)
                        If TelData(5, 0) <> "" Then fps_list.Cells(i + 1, 6).Value = TelData(5, 0)
                        If Tel_st <> "" Then fps_list.Cells(i + 1, 7).Value = Tel_st

                        '検索件数
                        lbl_kensu.Text = ((fps_list.RowCount - 2) / 2).ToString


                        Me.Refresh()
                        Application.DoEvents()

                        i = i + 2

                    End If
                End If

                '進行状況のカウント
                pBar1.Value += 1
                lbl_count.Text = pBar1.Value.ToString & "/" & pBar1.Maximum.ToString

                Me.Refresh()
                ' DoEvents lets the search button's second click run during the loop, which sets
                ' canceled for the check below.
                Application.DoEvents()

                If canceled = True Then
                    MessageBox.Show(Me, "ユーザーにより中止されました。")
                    Exit For
                End If

            Next

            ' More than two rows means at least one pair was added; the cursor starts on the first
            ' pair's column 3.
            If fps_list.RowCount > 2 Then

                fps_list.ActiveRowIndex = 2
                fps_list.SetActiveCell(2, 3)
            End If

        
            fp_list.ResumeLayout(True)
        End If

    End Sub

    Private Function ue_preupdate() As Boolean
        '更新準備（チェック）
        If fps_list.RowCount <= 2 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Return True
    End Function

    Private Sub ue_update()
        Dim db_con As OleDb.OleDbConnection
        Dim db_tran As OleDb.OleDbTransaction
        Dim sSql As String = ""
        Dim Customer_id As String
        Dim Zip_st As String
        Dim Add1_st As String
        Dim Add2_st As String
        Dim Tel_st As String
        Dim AryKey As String()
        Dim AryVal As String()
        Dim Tel_tmp As String

        If ue_preupdate() = False Then Exit Sub

        '電話番号のＤＢ接続
        db_con = New OleDb.OleDbConnection
        ' MSSSqlConnect prepares db_con; the connection is opened separately below so a failure
        ' can be reported without starting a transaction.
        If MSSSqlConnect(db_con, True) = False Then Exit Sub

        'DBオープン
        Try
            db_con.Open()
        Catch ex As Exception
            If db_con.State = ConnectionState.Open Then db_con.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        '更新開始
        db_tran = db_con.BeginTransaction
        Try

            ' Walks upper rows 2, 4, 6 and so on; the flag sits in column 8 of the lower row, the
            ' values and id in the upper row.
            For i As Integer = 2 To fps_list.RowCount - 1 Step 2
                If fps_list.Cells(i + 1, 8).Value = 1 Then

                    Customer_id = fps_list.Cells(i, 8).Value
                    Tel_tmp = fps_list.Cells(i, 3).Value
                    Zip_st = fps_list.Cells(i, 4).Value
                    Add1_st = fps_list.Cells(i, 5).Value
                    Add2_st = fps_list.Cells(i, 6).Value
                    Tel_st = fps_list.Cells(i, 7).Value

                    ReDim AryKey(6)
                    AryKey(0) = ""
                    AryKey(1) = ""
                    AryKey(2) = ""
                    AryKey(3) = ""
                    AryKey(4) = ""
                    AryKey(5) = ""
                    AryKey(6) = ""

                    ReDim AryVal(6)
                    AryVal(0) = ""
                    AryVal(1) = ""
                    AryVal(2) = ""
                    AryVal(3) = ""
                    AryVal(4) = ""
                    AryVal(5) = ""
                    AryVal(6) = ""
                    ' The OleDb "?" placeholders are filled by position, so AryVal must stay in
                    ' the same order as the columns: grid columns 3 to 7 go to Customer_zip, add1,
                    ' add2, add3 and tel, then company and id.
                    sSql = " Update Customer Set Customer_zip = ?, Customer_add1 = ?, Customer_add2 = ?, " & vbCrLf
                    sSql = sSql & "Customer_add3 = ?, Customer_tel = ? " & vbCrLf
                    sSql = sSql & "Where company_cd = ? and Customer_id = ?"

                    AryKey(0) = "@Customer_zip"
                    AryVal(0) = Tel_tmp
                    AryKey(1) = "@Customer_add1"
                    AryVal(1) = Zip_st
                    AryKey(2) = "@Customer_add2"
                    AryVal(2) = Add1_st
                    AryKey(3) = "@Customer_add3"
                    AryVal(3) = Add2_st
                    AryKey(4) = "@Customer_tel"
                    AryVal(4) = Tel_st
                    AryKey(5) = "@company_cd"
                    AryVal(5) = ClsGloval.gs_company
                    AryKey(6) = "@Customer_id"
                    AryVal(6) = Customer_id
                    'クエリー実行
                    If ParmExecuteTranSaction(sSql, AryKey, AryVal, db_con, db_tran, True) = False Then
                        ' One failed update rolls back all updates already made in this save and
                        ' leaves every flag set, so the same pairs are saved again next time.
                        db_tran.Rollback()
                        If db_con.State = ConnectionState.Open Then db_con.Close()
                        Exit Sub
                    End If

                End If
            Next

            db_tran.Commit()

            ' Flags are cleared only after Commit succeeds, so a rolled-back save keeps them.
            For i As Integer = 2 To fps_list.RowCount - 1 Step 2
                fps_list.Cells(i + 1, 8).Value = 0
            Next

        Catch ex As Exception
            db_tran.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If db_con.State = ConnectionState.Open Then db_con.Close()

        End Try

        db_con.Dispose()

        sWaitTime(1000, "保存しました")

        mod_flg = False

    End Sub
#End Region

#Region "ボタンイベント"
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Call Me.Close()
    End Sub
    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        Me.Cursor = Cursors.WaitCursor
        Call ue_update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The same button starts and cancels: while ue_query runs its label reads cancel, and a second
    ''' click, handled during DoEvents, only sets canceled for the loop to see.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        If cb_search.Text = "実行" Then
            cb_search.Text = "キャンセル"
            canceled = False
            Call ue_query()
            cb_search.Text = "実行"
        Else
            cb_search.Text = "実行"
            canceled = True
        End If

    End Sub

    Private Sub cb_ikkatu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ikkatu.Click
        Call IkkatuSet()
    End Sub
#End Region

#Region "spread関連"

    ''' <summary>
    ''' Mapping Enter to no grid action stops the grid's own Enter move, leaving Enter to
    ''' fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()

        Dim imp As New InputMap

        imp = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        imp.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        Dim Row As Integer
        Dim Col As Integer

        ' Enter moves right up to column 7, then to column 3 two rows down, which is the same row
        ' of the next pair, e.g. row 2 column 7 goes to row 4 column 3; at column 7 of the last
        ' pair it stays put.
        Select Case e.KeyData
            Case Keys.Enter
                'セルを移動する前に編集モードを終了
                fp_list.EditMode = False
                Row = fps_list.ActiveRowIndex
                Col = fps_list.ActiveColumnIndex

                If Row >= fps_list.RowCount - 2 And Col = column_maxNo Then
                    Exit Sub
                ElseIf Col = column_maxNo Then
                    Row = Row + 2
                    Col = 3
                Else
                    Col = Col + 1
                End If

                'アクティブセルを移動する
                fps_list.SetActiveCell(Row, Col)

                ' A locked target cell is skipped by running the same move again from it.
                If fps_list.Cells(Row, Col).Locked = True Then
                    fp_list_KeyDown(sender, e)
                    Exit Sub
                End If

        End Select

    End Sub
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        RemoveHandler fp_list.EditingControl.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)
    End Sub
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        ' Attached while editing so Enter pressed inside the editor also moves the cell; removed
        ' again when editing ends.
        AddHandler fp_list.EditingControl.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                ' Zip and phone columns take direct input only, address columns start in Hiragana
                ' input.
                Case 3, 7
                    fp_list.EditingControl.ImeMode = ImeMode.Disable
                Case 4, 5, 6
                    fp_list.EditingControl.ImeMode = ImeMode.Hiragana
            End Select
        End With
    End Sub
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim Col As Integer = e.Column

        Select Case Col
            ' The button is on the lower, directory row, so e.Row - 1 is the customer row; columns
            ' 3 to 6 are copied up and the lower row's flag is set for saving.
            Case 1 '反映
                fps_list.Cells(e.Row - 1, 3).Value = fps_list.Cells(e.Row, 3).Value
                fps_list.Cells(e.Row - 1, 4).Value = fps_list.Cells(e.Row, 4).Value
                fps_list.Cells(e.Row - 1, 5).Value = fps_list.Cells(e.Row, 5).Value
                fps_list.Cells(e.Row - 1, 6).Value = fps_list.Cells(e.Row, 6).Value

                fps_list.Cells(e.Row, 8).Value = 1
                mod_flg = True
        End Select
    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        fps_list.ActiveRowIndex = e.Row
    End Sub


#End Region


    ''' <summary>
    ''' Opens and closes the directory on each call and leaves the result in TelData, overwriting
    ''' the previous customer's values.
    ''' </summary>
    Private Sub SearchTelData(ByVal data As String)

        Select Case m_TelDB.Open()
            Case TdbOpenStatus.CantOpen
                MsgBox("電話番号辞書がオープンできませんでした", vbCritical)
                ' After this ReDim the slots are Nothing, which VB compares equal to "", so
                ' ue_query treats the customer as not found, and canceled stops the search after
                ' this customer.
                ReDim TelData(6, 0)
                canceled = True
                Exit Sub
            Case TdbOpenStatus.SerialError
                ' A serial or license error shows a message but the lookup still goes ahead.
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", vbCritical)
        End Select
        Dim NowIndex As Integer = 0 ' 現状のインデックス        

        Dim strIndex As String = ""
        Dim PCount As Integer = 0

        Dim strBiko As String = ""
        Dim strAdd0 As String = ""
        Dim strAdd2 As String = ""

        Dim strMAdd0 As String = ""
        Dim strMAdd1 As String = ""

        Dim strTelNo As String = ""
        Dim strZip As String = ""
        Dim strOAdd0 As String = ""
        Dim strOAdd1 As String = ""
        Dim strOAdd2 As String = ""

        Dim strTelNoFind As String = ""
        ' Hyphens are dropped before lookup, e.g. "012-345-6789" is searched as "0123456789".
        strTelNoFind = data.Replace("-", "")
        NowIndex = m_TelDB.FindTelNo2(strTelNoFind)

        ReDim TelData(6, 0)

        ' A positive index means the number was found; GetInfo2 then fills its ByRef strings,
        ' which are copied into slots 0 to 6.
        If NowIndex > 0 Then

            m_TelDB.GetInfo2(PCount, strIndex, strZip, strAdd2, strAdd0, strTelNo, strBiko, strMAdd0, strMAdd1, strOAdd0, strOAdd1, strOAdd2)
            TelData(0, 0) = CStr(BlankCheckValue(strZip, TypeS.Str))
            TelData(1, 0) = CStr(BlankCheckValue(strAdd0, TypeS.Str))
            TelData(2, 0) = CStr(BlankCheckValue(strTelNo, TypeS.Str))
            TelData(3, 0) = CStr(BlankCheckValue(strBiko, TypeS.Str))
            TelData(4, 0) = CStr(BlankCheckValue(strMAdd0 & strMAdd1, TypeS.Str))
            TelData(5, 0) = CStr(BlankCheckValue(strOAdd0 & strOAdd1, TypeS.Str))
            TelData(6, 0) = CStr(BlankCheckValue(strAdd2, TypeS.Str))
        Else
            TelData(0, 0) = ""
            TelData(1, 0) = ""
            TelData(2, 0) = ""
            TelData(3, 0) = ""
            TelData(4, 0) = ""
            TelData(5, 0) = ""
            TelData(6, 0) = ""

        End If
        m_TelDB.Close()
    End Sub

    ''' <summary>
    ''' Applies the checked option to every pair, not only selected ones, and flags every pair for
    ''' saving even when no option is checked.
    ''' </summary>
    Private Sub IkkatuSet()

        For i As Integer = 2 To fps_list.RowCount - 1 Step 2

            If rb_all.Checked = True Then

                fps_list.Cells(i, 3).Value = fps_list.Cells(i + 1, 3).Value
                fps_list.Cells(i, 4).Value = fps_list.Cells(i + 1, 4).Value
                fps_list.Cells(i, 5).Value = fps_list.Cells(i + 1, 5).Value
                fps_list.Cells(i, 6).Value = fps_list.Cells(i + 1, 6).Value


            ElseIf rb_zip.Checked = True Then

                fps_list.Cells(i, 3).Value = fps_list.Cells(i + 1, 3).Value
                fps_list.Cells(i, 4).Value = fps_list.Cells(i + 1, 4).Value

                Dim sPref As String
                sPref = fps_list.Cells(i, 4).Value

                ' When the upper row's column 5 starts with the new column 4 text, that prefix is
                ' cut off, e.g. column 4 "AB" and column 5 "ABC" leaves "C".
                If sPref = Mid(fps_list.Cells(i, 5).Value, 1, Len(sPref)) Then

                    fps_list.Cells(i, 5).Value = Mid(fps_list.Cells(i, 5).Value, Len(sPref) + 1)

                End If


            ElseIf rb_add1.Checked = True Then

                fps_list.Cells(i, 5).Value = fps_list.Cells(i + 1, 5).Value

            ElseIf rb_add2.Checked = True Then

                fps_list.Cells(i, 6).Value = fps_list.Cells(i + 1, 6).Value

            End If

            fps_list.Cells(i + 1, 8).Value = 1
            mod_flg = True

        Next

    End Sub
End Class
