' A dialog that shows one customer's code, name and ib_taisyogai flag, all set by the caller in
' the public fields before the form is shown. It can also list every customer of the current
' company whose phone, mobile or second phone matches is_tel. On load the labels are filled, and
' ue_query runs only when ii_keisu is not 1. Pressing Enter or a row's name button runs ue_select,
' which copies that row back into the public fields and labels. The close, select and copy buttons
' set is_kbn and ib_rt for the caller to read once the form has closed.
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class frm_CustCopy
    ''' <summary>
    ''' ib_rt is True after select or copy and False after close; its default of False also stands
    ''' if the form closes any other way.
    ''' </summary>
    Public ib_rt As Boolean = False
    ''' <summary>
    ''' Takes one of three values, "select", "copy" or "no", and keeps "select" if no button set it.
    ''' </summary>
    Public is_kbn As String = "select"           'コピー:copy  選択:select
    ''' <summary>
    ''' il_id, is_name and ib_taisyogai are inputs from the caller, and ue_select overwrites them
    ''' with the chosen row.
    ''' </summary>
    Public il_id As Long
    Public is_name As String = ""
    Public ib_taisyogai As Boolean = False
    ''' <summary>
    ''' A value of 1 skips the search and shrinks the form to 704x261; any other value fills the
    ''' list by phone number.
    ''' </summary>
    Public ii_keisu As Integer = 1
    ''' <summary>
    ''' Stored numbers have '-' removed before comparing, but is_tel is used as given, so it matches
    ''' only when written without hyphens.
    ''' </summary>
    Public is_tel As String = ""
    Dim gs_selectforecolor As Color = Nothing             'クリック時の文字色
    Dim gs_selectbackcolor As Color = Nothing             'クリック時の背景色

    Private Sub frm_uketukeCopy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ''クリック時の色
        Me.Visible = False
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors                               ''クリック時の色を変化させる
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ''スプレッドの設定
        Call EnterKeyOff()                                                                                          '_エンターキーOff
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.Rows.Count = 0

        ' Codes are zero-padded to six digits, so 42 shows as "000042".
        lbl_id.Text = il_id.ToString("000000")
        lbl_name.Text = is_name
        lbl_taisyogai.Visible = ib_taisyogai

        If ii_keisu = 1 Then
            Me.Size = New Size(704, 261)
        Else
            Call ue_query()
        End If

        Me.Visible = True
    End Sub

    ''電話番号でのお客様検索
    Private Sub ue_query()
        Dim ls_sql As String = ""
        Dim lds_customer As DataSet = New DataSet

        ' OleDb binds the ? markers by position, not by name, so the parameters must be added in
        ' this order: three phone values, then the company.
        ls_sql = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, " & vbCrLf _
                    & "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, " & vbCrLf _
                    & "Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, Customer.receive_flg, Customer.seikyu_flg, " & vbCrLf _
                    & "Customer.non_search_flg, m_priority.colorcd FROM Customer LEFT OUTER JOIN m_priority ON " & vbCrLf _
                    & "Customer.company_cd = m_priority.company_cd and Customer.priority_cd = m_priority.priority_cd " & vbCrLf _
                    & "WHERE ( Replace( Customer.Customer_tel, '-', '') = ? OR " & vbCrLf _
                    & "Replace( Customer.Customer_keitai, '-', '') = ? OR " & vbCrLf _
                    & "Replace( Customer.Customer_tel2, '-', '') = ? ) AND " & vbCrLf _
                    & "Customer.company_cd = ? " & vbCrLf _
                    & "Order By Customer.non_search_flg, Customer.Customer_kana, Customer.Customer_name, Customer.customer_id ASC"

        Dim cnSQL As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ' If the connection cannot be set up, the method returns and the list stays empty.
        If Not MSSSqlConnect(cnSQL, True) Then
            Exit Sub
        End If

        ''データの読込み
        Try
        Using cmd As New System.Data.OleDb.OleDbCommand
            cmd.Connection = cnSQL
            cnSQL.Open()
            cmd.CommandText = ls_sql
            ' A Nothing phone number is sent as an empty string, and the same holds for the
            ' company below.
            cmd.Parameters.AddWithValue("@tel1", If(is_tel, ""))
            cmd.Parameters.AddWithValue("@tel2", If(is_tel, ""))
            cmd.Parameters.AddWithValue("@tel3", If(is_tel, ""))
            cmd.Parameters.AddWithValue("@company", If(CStr(Mod_variable.ClsGloval.gs_company), ""))
            Using dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                ' The list is cleared before filling, so a search replaces rather than appends.
                fps_list.RowCount = 0
                Cursor = Cursors.WaitCursor
                Dim i_cnt As Integer = 0

                If dr.HasRows = True Then
                    fp_list.SuspendLayout()


                    '読み込みrecの設定
                    Dim objrowcnt As FarPoint.Win.Spread.Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    Dim objMasterstType As FarPoint.Win.Spread.Model.DefaultSheetStyleModel = CType(fp_list.ActiveSheet.Models.Style, FarPoint.Win.Spread.Model.DefaultSheetStyleModel)

                    Dim nsStyle1 As FarPoint.Win.Spread.StyleInfo = fp_list.NamedStyles.Find("buttonstyle")
                    While dr.Read
                        ' i_cnt counts the rows read so far, so each record is appended as the new
                        ' last row.
                        objrowcnt.AddRows(i_cnt, 1)
                        Dim s_wk As String = ""
                        Dim l_wk As Long
                        ' A new button cell type is made for each row because each button shows
                        ' that row's own customer name; clicking it is handled in
                        ' fp_list_ButtonClicked.
                        Dim objbuttonCelltype1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                        objbuttonCelltype1.ShadowSize = 3

                        '表示内容
                        'お客様名
                        objbuttonCelltype1.Text = CStr(BlankCheckValue(dr.Item("Customer_name"), TypeS.Str))
                        fps_list.Cells(i_cnt, 0).CellType = objbuttonCelltype1

                        objrowcnt.SetValue(i_cnt, 0, BlankCheckValue(dr.Item("Customer_name"), TypeS.Str))
                        '県
                        objrowcnt.SetValue(i_cnt, 1, BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str))
                        '住所1
                        objrowcnt.SetValue(i_cnt, 2, BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str))
                        '住所2
                        objrowcnt.SetValue(i_cnt, 3, BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str))
                        '様方
                        objrowcnt.SetValue(i_cnt, 4, BlankCheckValue(dr.Item("Customer_name2"), TypeS.Str))

                        'お客様コード
                        l_wk = CLng(dr.Item("Customer_id"))
                        ' Column 5 holds the padded code for display, while column 6 keeps the
                        ' numeric code that ue_select reads back.
                        objrowcnt.SetValue(i_cnt, 5, l_wk.ToString("000000"))
                        objrowcnt.SetValue(i_cnt, 6, l_wk)
                        objrowcnt.SetValue(i_cnt, 7, BlankCheckValue(dr.Item("Customer_name"), TypeS.Str))
                        ' Rows whose flag is "1" store True in column 8 and get a red background;
                        ' if the colouring fails, the row is still kept.
                        If dr.Item("non_search_flg") = "1" Then
                            objrowcnt.SetValue(i_cnt, 8, True)
                            Try
                                fps_list.Rows.Item(i_cnt).BackColor = Color.Red
                            Catch ex As Exception

                            End Try
                        Else
                            objrowcnt.SetValue(i_cnt, 8, False)
                        End If

                        i_cnt = i_cnt + 1
                    End While

                    fp_list.ResumeLayout(True)
                    fp_list.Select()
                    ' After filling, the first row is active with its column 0 button cell
                    ' current.
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 1)
                    fps_list.SetActiveCell(0, 0)

                End If
            End Using
        End Using

        Finally
        ' Finally closes and disposes the connection and restores the cursor even when the query
        ' throws; the exception itself still propagates, since there is no Catch.
        If cnSQL.State = ConnectionState.Open Then cnSQL.Close()
        cnSQL.Dispose()

        Cursor = Cursors.Default                                 'カーソルを元に戻す
        End Try
    End Sub


    ''//エンターキーOFF
    Private Sub EnterKeyOff()
        'エンターキー　フォーカス移動禁止
        Dim inputMap1 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        ' Enter is mapped to no action so the sheet does not move the active cell, leaving
        ' fp_list_KeyDown to treat Enter as selecting the active row.
        inputMap1 = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub


    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        ' KeyData includes modifier keys, so only a plain Enter matches, not Shift+Enter.
        Select Case e.KeyData
            Case Keys.Enter
                Call ue_select(fps_list.ActiveRowIndex)
        End Select
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' Only buttons in column 0 select a customer.
        Select Case e.Column
            Case 0
                Call ue_select(e.Row)
        End Select
    End Sub
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        ' Header clicks are ignored, and other clicks only move the active row; choosing a
        ' customer needs Enter or the button.
        If e.RowHeader = True Then
            Exit Sub
        End If

        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub ue_select(ByVal row As Integer)
        ' Reads the hidden code, name and flag from columns 6 to 8, as written by ue_query.
        il_id = CLng(fps_list.Cells(row, 6).Value)
        is_name = CStr(fps_list.Cells(row, 7).Value)
        ib_taisyogai = CBool(fps_list.Cells(row, 8).Value)
        lbl_id.Text = il_id.ToString("000000")
        lbl_name.Text = is_name
        lbl_taisyogai.Visible = ib_taisyogai
    End Sub


    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        ' Closing leaves any customer chosen by ue_select in the fields; callers tell this case
        ' apart by is_kbn "no" and ib_rt False.
        is_kbn = "no"
        ib_rt = False
        Me.Close()
    End Sub

    Private Sub cb_select_Click(sender As System.Object, e As System.EventArgs) Handles cb_select.Click
        ' The select and copy buttons both set ib_rt True, and differ only in is_kbn.
        is_kbn = "select"
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub cb_copy_Click(sender As System.Object, e As System.EventArgs) Handles cb_copy.Click
        is_kbn = "copy"
        ib_rt = True
        Me.Close()
    End Sub
End Class
