' Lets the user pick one printed slip by receipt number, by inquiry number, or from a grid of
' recent slips, and hands the choice back to the caller through public fields before closing. Both
' typed lookups resolve the key against Print_status. A single match fills il_denno, idt_dt and
' il_row directly, several matches open Frm_toiawase_list to choose one, and no match stops with a
' message. ue_Opentuiseki then sets ib_rt and ib_mode and closes the form, so the caller reads
' those fields after the dialog returns. Every query filters by the company code in ClsGloval,
' which SetValue must supply before the form loads.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn.modMSSSql

Public Class frm_SelectToiawase
    Implements cls.If_plugin
    ''' <summary>
    ''' True when the form closes with a chosen slip or a lookup request; the close button sets it
    ''' False, and any other close path leaves the initial False.
    ''' </summary>
    Public ib_rt As Boolean = False
    Public il_denno As Int64
    Public idt_dt As Date
    Public il_row As Int64
    ''' <summary>
    ''' "etc" after a slip is chosen, "lookup" after the lookup button, otherwise still empty.
    ''' </summary>
    Public ib_mode As String = ""
    Private gs_selectforecolor As System.Drawing.Color = New System.Drawing.Color()
    Private gs_selectbackcolor As System.Drawing.Color = New System.Drawing.Color()
    ''' <summary>
    ''' Set by the caller before showing; sakuseikanryo changes the title, hides the lookup button
    ''' and moves focus to the inquiry box on load.
    ''' </summary>
    Public ib_openkbn As openkbn = openkbn.tuiseki
    Public Enum openkbn
        tuiseki = 1
        sakuseikanryo = 2
    End Enum

    Private Sub txt_ukeno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ukeno.KeyPress
        ' ChrW(13) is the Enter key, so pressing Enter runs the same lookup as the receipt-number
        ' button.
        If e.KeyChar = ChrW(13) Then
            ue_queryNo()
        End If
    End Sub

    Private Sub txt_toi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_toi.KeyPress
        If e.KeyChar = ChrW(13) Then
            ue_querytoi()
        End If
    End Sub
    Private Sub ue_querytoi()
        Dim ll_cnt As Long
        If txt_toi.Text = "" Then
            MessageBox.Show("問い合わせ番号を入力してください。")
            txt_toi.Text = ""
            txt_toi.Select()
            txt_toi.Focus()
            Exit Sub
        End If

        ' The count is -1 when the query fails, 0 when nothing matched (a message is already
        ' shown), 1 when the fields are already filled, and above 1 when the user must pick from
        ' the list.
        ll_cnt = wf_get_toiawase(txt_toi.Text)
        If ll_cnt > 1 Then
            If ue_Double_list("toi") = False Then
                Exit Sub
            End If
        ElseIf ll_cnt > 0 Then
        Else
            Exit Sub
        End If

        ue_Opentuiseki()

    End Sub
    Private Sub ue_queryNo()
        ' "0" and empty input are rejected before conversion; any other text is left for
        ' Convert.ToInt64 to judge.
        If txt_ukeno.Text = "0" Or txt_ukeno.Text = "" Then
            MessageBox.Show("受付番号を入力してください。")
            txt_ukeno.Text = ""
            txt_ukeno.Select()
            txt_ukeno.Focus()
            Exit Sub
        End If

        ' Non-numeric text and values outside the Int64 range both throw here and land in the
        ' catch below.
        Try
            il_denno = Convert.ToInt64(txt_ukeno.Text)

        Catch ex As Exception
            MessageBox.Show("数字を入力してください。")
            Exit Sub
        End Try

        ' The receipt number alone does not give the registration date, and the Print_status count
        ' needs both, so the date is looked up first.
        If wf_getKey() = False Then
            Exit Sub
        End If

        ue_openNo()
    End Sub

    Private Sub ue_openNo()
        Dim ll_cnt As Long = wf_get_uketuke()

        If ll_cnt > 1 Then
            If ue_Double_list("uke") = False Then
                Exit Sub
            End If
        ElseIf ll_cnt > 0 Then
        Else
            Exit Sub
        End If
        '追跡画面を開く
        ue_Opentuiseki()

    End Sub
    ''' <summary>
    ''' Stores the latest den_toroku_dt of the typed receipt number in idt_dt; it returns False when
    ''' the query fails or the slip is not in Buy.
    ''' </summary>
    Private Function wf_getKey() As Boolean
        Dim ls_sql As String = ""
        Dim ds_ret As DataSet

        ls_sql = ls_sql & " SELECT TOP 1 Buy.den_toroku_dt  "
        ls_sql = ls_sql & " FROM Buy "
        ' il_denno is numeric and goes into the SQL unquoted; the company code has its single
        ' quotes doubled so they cannot end the literal.
        ls_sql = ls_sql & " WHERE ( Buy.Denno = " & il_denno.ToString & " ) AND  "
        ls_sql = ls_sql & " ( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) "
        ls_sql = ls_sql & " ORDER BY Buy.den_toroku_dt DESC  ;"
        ds_ret = New DataSet

        If MySqlSelect(ls_sql, ds_ret, True) = False Then
            Return False
        End If

        If ds_ret.Tables(0).Rows.Count > 0 Then
        Else
            MessageBox.Show("入力された受付伝票は登録されていません")
            Return False
        End If

        ' TOP 1 with the descending order returns at most one row, so the loop sets idt_dt once.
        For Each dr As DataRow In ds_ret.Tables(0).Rows
            idt_dt = Convert.ToDateTime(dr.Item("den_toroku_dt"))
        Next

        ds_ret.Dispose()
        Return True
    End Function

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        ' A single click only copies the slip number (column 6) into the receipt box; the lookup
        ' still needs Enter or the button.
        txt_ukeno.Text = Convert.ToInt64(fps_list.Cells(e.Row, 6).Value)
    End Sub

    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        il_denno = Convert.ToInt64(fps_list.Cells(e.Row, 6).Value)
        ' Only the date part is kept, which matches the yyyy/MM/dd comparisons the other lookups
        ' use.
        idt_dt = Convert.ToDateTime(fps_list.Cells(e.Row, 4).Value).Date
        il_row = Convert.ToInt64(fps_list.Cells(e.Row, 5).Value)
        ue_Opentuiseki()
    End Sub
    ''' <summary>
    ''' Marks a successful choice and closes; the caller then reads il_denno, idt_dt and il_row.
    ''' </summary>
    Private Sub ue_Opentuiseki()
        ib_rt = True
        ib_mode = "etc"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the multi-match list modally with the current key and mode ("uke" or "toi"), then
    ''' copies the chosen slip back. It returns False and leaves the fields unchanged if the list
    ''' closes without a choice.
    ''' </summary>
    Private Function ue_Double_list(ByVal kbn As String) As Boolean
        Dim cls_list As New Frm_toiawase_list
        ' The list gets the same global object, so its queries use the same company code.
        cls_list.SetValue(ClsGloval) 'GlovalClass

        cls_list.il_denno = Me.il_denno
        cls_list.idt_uke = Me.idt_dt
        cls_list.is_querykbn = kbn
        cls_list.is_toiawase = txt_toi.Text
        cls_list.ShowDialog()

        If cls_list.ib_rt = False Then
            cls_list.Dispose()
            Return False
        End If

        Me.il_denno = cls_list.il_denno
        Me.idt_dt = cls_list.idt_uke
        Me.il_row = cls_list.il_row

        cls_list.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Counts Print_status rows for il_denno, the date in idt_dt and the company. When exactly one
    ''' row matches, it also loads that row's number, date and row_no into the fields.
    ''' </summary>
    Private Function wf_get_uketuke() As Long
        Dim ls_sql As String
        Dim ds_ret As DataSet
        Dim ll_kensu As Long = 0

        ls_sql = ""
        ls_sql = ls_sql & " SELECT count(*) kensu"
        ls_sql = ls_sql & " FROM Print_status "
        ls_sql = ls_sql & " WHERE ( Print_status.Denno = " & il_denno.ToString & " ) AND  "
        ' The date is sent as a yyyy/MM/dd string, so any time of day in idt_dt plays no part in
        ' the match.
        ls_sql = ls_sql & " ( Print_status.den_toroku_dt = '" & idt_dt.ToString("yyyy/MM/dd") & "' ) AND  "
        ls_sql = ls_sql & " ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ;"
        ds_ret = New DataSet

        If MySqlSelect(ls_sql, ds_ret, True) = False Then
            ds_ret.Dispose()
            Return -1
        End If

        For Each dr As DataRow In ds_ret.Tables(0).Rows
            ll_kensu = Convert.ToInt64(dr.Item("kensu"))
        Next

        ds_ret.Dispose()
        If ll_kensu = 0 Then
            MessageBox.Show("問い合わせの対象となる伝票はありません。")

            Return 0
        ElseIf ll_kensu = 1 Then

            ls_sql = " Select Print_status.denno, "
            ls_sql = ls_sql & " Print_status.den_toroku_dt, "
            ls_sql = ls_sql & " Print_status.row_no "
            ls_sql = ls_sql & " From Print_status "
            ls_sql = ls_sql & " WHERE ( Print_status.Denno = " & il_denno.ToString & " ) AND  "
            ls_sql = ls_sql & " ( Print_status.den_toroku_dt = '" & idt_dt.ToString("yyyy/MM/dd") & "' ) AND  "
            ls_sql = ls_sql & " ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ;"

            ds_ret = New DataSet

            If MySqlSelect(ls_sql, ds_ret, True) = False Then
                ds_ret.Dispose()
                Return -1
            End If

            For Each dr As DataRow In ds_ret.Tables(0).Rows
                il_denno = Convert.ToInt64(dr.Item("denno"))
                il_row = Convert.ToInt64(dr.Item("row_no"))
                idt_dt = Convert.ToDateTime(dr.Item("den_toroku_dt"))
            Next

            ds_ret.Dispose()
            Return 1
        Else
            ' With several matches the fields are left as they are and only the count returns, so
            ' the caller can open the choice list.
            Return ll_kensu
        End If
    End Function

    ''' <summary>
    ''' Same count-then-load pattern as wf_get_uketuke, keyed on the typed inquiry number instead of
    ''' the receipt number and date.
    ''' </summary>
    Private Function wf_get_toiawase(ByVal toi As String) As Long
        Dim ls_sql As String
        Dim ds_ret As DataSet
        Dim ll_kensu As Long


        ls_sql = ""
        ls_sql = " SELECT Count(*) kensu  "
        ls_sql = ls_sql & " FROM Print_status "
        ' The typed inquiry number has its quotes doubled before it goes into the literal.
        ls_sql = ls_sql & " WHERE Print_status.Den_toiawase = '" & Replace(toi, "'", "''") & "' and "
        ls_sql = ls_sql & " Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        ds_ret = New DataSet

        If MySqlSelect(ls_sql, ds_ret, True) = False Then
            ds_ret.Dispose()
            Return -1
        End If

        For Each dr As DataRow In ds_ret.Tables(0).Rows
            ll_kensu = Convert.ToInt64(dr.Item("kensu"))
        Next

        ds_ret.Dispose()
        If ll_kensu > 0 Then
        Else
            MessageBox.Show("入力された問い合わせ番号は登録されていません")
            Return 0
        End If
        If ll_kensu = 1 Then

            ls_sql = " Select Print_status.denno, "
            ls_sql = ls_sql & " Print_status.den_toroku_dt, "
            ls_sql = ls_sql & " Print_status.row_no "
            ls_sql = ls_sql & " From Print_status "
            ls_sql = ls_sql & " WHERE ( ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
            ls_sql = ls_sql & " ( Print_status.Den_toiawase = '" & Replace(toi, "'", "''") & "' ) )   ;"

            ds_ret = New DataSet

            If MySqlSelect(ls_sql, ds_ret, True) = False Then
                ds_ret.Dispose()
                Return -1
            End If

            For Each dr As DataRow In ds_ret.Tables(0).Rows
                il_denno = Convert.ToInt64(dr.Item("denno"))
                il_row = Convert.ToInt64(dr.Item("row_no"))
                idt_dt = Convert.ToDateTime(dr.Item("den_toroku_dt"))
            Next

            ds_ret.Dispose()
            Return 1
        Else
            Return ll_kensu
        End If

    End Function
    ''' <summary>
    ''' Fills the grid on load with the 20 most recently updated printed detail rows. Each
    ''' buy_detail row becomes one grid row, so one slip can appear more than once.
    ''' </summary>
    Private Sub ue_query()
        Dim ls_sql As String
        Dim ds_ret As DataSet
        Dim ll_cnt As Integer

        ls_sql = ""
        ls_sql = "  SELECT TOP 20 Buy.Denno,   "
        ls_sql = ls_sql & "  Buy.Customer_name,  buy_detail.customer_name as todokename, "
        ls_sql = ls_sql & "   Buy.koshin_dt , buy.den_toroku_dt, buy_detail.sort_no, buy_detail.row_no "
        ls_sql = ls_sql & "   FROM Buy left outer join buy_detail on buy.denno = buy_detail.denno and  "
        ls_sql = ls_sql & " buy.den_toroku_dt = buy_detail.den_toroku_dt and buy.company_cd = buy_detail.company_cd "
        ls_sql = ls_sql & " WHERE Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and buy_detail.print_flg = '1' and dentype <> '999' "
        ls_sql = ls_sql & " ORDER BY Buy.koshin_dt DESC"

        ds_ret = New DataSet

        If MySqlSelect(ls_sql, ds_ret, True) = False Then
            Exit Sub
        End If

        ' With no rows the grid is left empty.
        If ds_ret.Tables(0).Rows.Count > 0 Then
        Else
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            ds_ret.Dispose()
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        ll_cnt = 0
        For Each dr As DataRow In ds_ret.Tables(0).Rows
            fps_list.RowCount = fps_list.RowCount + 1
            ' Shows the slip number padded to 6 digits and the sort number padded to 3, for
            ' example Denno 123 and sort_no 4 give "000123-004".
            fps_list.Cells(ll_cnt, 0).Value = dr.Item("Denno").ToString().PadLeft(6, "0") & "-" & dr.Item("sort_no").ToString().PadLeft(3, "0")

            fps_list.Cells(ll_cnt, 1).Value = dr.Item("Customer_name")
            fps_list.Cells(ll_cnt, 2).Value = dr.Item("todokename")

            fps_list.Cells(ll_cnt, 3).Value = dr.Item("koshin_dt")
            ' Columns 4 to 6 hold the date, row number and slip number that the click handlers
            ' read back.
            fps_list.Cells(ll_cnt, 4).Value = dr.Item("den_toroku_dt")
            fps_list.Cells(ll_cnt, 5).Value = dr.Item("row_no")
            fps_list.Cells(ll_cnt, 6).Value = dr.Item("denno")
            ll_cnt = ll_cnt + 1
        Next

        ds_ret.Dispose()


    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Must be called before the form loads, since the Load handler's query already reads the
    ''' company code from this object.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub frm_SelectUketuke_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ue_query()
        txt_toi.Text = ""
        txt_ukeno.Text = ""
        txt_ukeno.Select()
        txt_ukeno.Focus()
        '色をセットする
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        ' In this mode the inquiry box is selected after the receipt box, so it ends up holding
        ' the cursor.
        If ib_openkbn = openkbn.sakuseikanryo Then
            cb_lookup.Visible = False
            Me.Text = "作成完了・登録"
            txt_toi.Select()
        End If


    End Sub
    ''' <summary>
    ''' Cancels: the caller sees ib_rt False and ignores the selection fields.
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns without choosing a slip; ib_mode "lookup" tells the caller which request this was.
    ''' </summary>
    Private Sub cb_lookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_lookup.Click
        ib_rt = True
        ib_mode = "lookup"
        Me.Close()
    End Sub

    Private Sub cb_toiawase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_toiawase.Click
        ue_querytoi()
    End Sub

    Private Sub cb_ukeno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ukeno.Click
        ue_queryNo()
    End Sub
End Class
