Imports cmn.modMSSSql

''' <summary>
''' リピーター選択: finds a sender by phone number (typed, or handed over by the phone system as
''' is_num) and lists the deliveries of the sender's past orders; the ticked ones open in
''' frm_uketuke as a new order through ue_repeat.
''' </summary>
Public Class Frm_SelectRepeat
    Implements cls.If_plugin

    Public CtiFlg As Boolean = False
    Public is_num As String = ""

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_SelectRepeat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim heads() As String = {"選択", "受付番号", "受付日", "依頼主", "お届け先", "商品", "Denno", "den_toroku_dt", "row_no", "customer_id", "seikyu_cd"}
        For i As Integer = 0 To heads.Length - 1
            fps_list.ColumnHeader.Cells(0, i).Text = heads(i)
            fps_list.Columns(i).Visible = (i < 6)
        Next
        fps_list.Columns(0).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        fps_list.Columns(3).Width = 160
        fps_list.Columns(4).Width = 160
        fps_list.Columns(5).Width = 160
        If is_num <> "" Then
            txt_tel.Text = is_num
            ue_query()
        End If
    End Sub

    Private Sub txt_tel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_tel.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ue_query()
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub Frm_SelectRepeat_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub cb_repeat_Click(sender As Object, e As EventArgs) Handles cb_repeat.Click
        ue_repeat()
    End Sub

    ''' <summary>The deliveries of the orders whose sender has this phone number (hyphens ignored), newest first.</summary>
    Private Sub ue_query()
        fps_list.RowCount = 0
        Dim tel As String = txt_tel.Text.Replace("-", "").Trim
        If tel = "" Then
            MessageBox.Show("電話番号を入力してください。")
            txt_tel.Select()
            Exit Sub
        End If

        Dim sql As String = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy_detail.row_no, Buy.Customer_id, Buy.seikyu_cd, Buy.Customer_name AS irai_name, " &
            "Buy_detail.Customer_name AS todoke_name, Buy_detail.syohin_name1 FROM Buy, Buy_detail " &
            "WHERE Buy_detail.company_cd = Buy.company_cd AND Buy_detail.Denno = Buy.Denno AND Buy_detail.den_toroku_dt = Buy.den_toroku_dt " &
            "AND Buy.company_cd = ? AND ( replace(Buy.Customer_tel, '-', '') = ? OR replace(Buy.Customer_keitai, '-', '') = ? ) " &
            "ORDER BY Buy.den_toroku_dt DESC, Buy.Denno DESC, Buy_detail.row_no"
        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
            cn.Open()
            Using cmd As New OleDb.OleDbCommand(sql, cn)
                cmd.Parameters.AddWithValue("@p1", ClsGloval.gs_company)
                cmd.Parameters.AddWithValue("@p2", tel)
                cmd.Parameters.AddWithValue("@p3", tel)
                Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                    Dim row As Integer = 0
                    Do While dr.Read()
                        fps_list.RowCount = row + 1
                        fps_list.Cells(row, 0).Value = (row = 0)
                        fps_list.Cells(row, 1).Value = dr("Denno").ToString.PadLeft(6, "0"c)
                        fps_list.Cells(row, 2).Value = Convert.ToDateTime(dr("den_toroku_dt")).ToString("yyyy/MM/dd")
                        fps_list.Cells(row, 3).Value = dr("irai_name").ToString
                        fps_list.Cells(row, 4).Value = dr("todoke_name").ToString
                        fps_list.Cells(row, 5).Value = dr("syohin_name1").ToString
                        fps_list.Cells(row, 6).Value = dr("Denno").ToString
                        fps_list.Cells(row, 7).Value = dr("den_toroku_dt")
                        fps_list.Cells(row, 8).Value = dr("row_no").ToString
                        fps_list.Cells(row, 9).Value = dr("Customer_id").ToString
                        fps_list.Cells(row, 10).Value = dr("seikyu_cd").ToString
                        row += 1
                    Loop
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

        If fps_list.RowCount = 0 Then
            MessageBox.Show("該当する注文がありません。")
            txt_tel.Select()
        End If
    End Sub

    ''' <summary>Opens a new order in frm_uketuke with the sender of the first ticked row and every ticked delivery.</summary>
    Private Sub ue_repeat()
        Dim first As Integer = -1
        Dim details As New List(Of cls.str_buydetail)
        For i As Integer = 0 To fps_list.RowCount - 1
            If Convert.ToBoolean(fps_list.Cells(i, 0).Value) = False Then Continue For
            If first < 0 Then first = i
            Dim d As New cls.str_buydetail
            d.Denno = fps_list.Cells(i, 6).Value.ToString
            d.den_toroku_dt = Convert.ToDateTime(fps_list.Cells(i, 7).Value).ToString("yyyy/MM/dd")
            d.row_no = fps_list.Cells(i, 8).Value.ToString
            d.company_cd = ClsGloval.gs_company
            details.Add(d)
        Next
        If first < 0 Then
            MessageBox.Show("リピートする注文を選択してください。")
            Exit Sub
        End If

        Dim buy As New cls.str_buy
        Dim olddetail() As cls.str_buydetail = {New cls.str_buydetail}
        buy.Denno = fps_list.Cells(first, 6).Value.ToString
        buy.den_toroku_dt = Convert.ToDateTime(fps_list.Cells(first, 7).Value).ToString("yyyy/MM/dd")
        buy.company_cd = ClsGloval.gs_company
        Dim detail() As cls.str_buydetail = details.ToArray
        Using tyumon As New cls.Cls_Tyumon
            If tyumon.SearchKeyTyumon(buy, olddetail) = False OrElse
                tyumon.SearchKeyTyumonDetail_repeat(fps_list.Cells(first, 10).Value.ToString, fps_list.Cells(first, 9).Value.ToString, detail, ClsGloval) = False Then
                MessageBox.Show("注文の検索に失敗しました。")
                Exit Sub
            End If
        End Using

        Dim form As New frm_uketuke(ClsGloval)
        form.SetValue(ClsGloval)
        form.ue_repeat(buy, detail)
        form.ShowDialog()
        form.Dispose()
        Me.Close()
    End Sub

End Class
