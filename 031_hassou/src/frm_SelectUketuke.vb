''' <summary>
''' A dialog for choosing a Buy slip: on load it lists up to 20 of the current company's slips,
''' newest update first, and the user either types a slip number or clicks a row. A typed number is
''' resolved to the latest den_toroku_dt stored for that Denno, while a double-clicked row supplies
''' its own date. Either choice closes the form with the results in the public fields ib_rt, is_kbn,
''' il_no and idt_dt for the caller to read. ib_mode is read in Load, so it must be set before the
''' form is shown, and every query reads the company code from the shared global object.
''' </summary>
Public Class frm_SelectUketuke
    Implements cls.If_plugin
    ''' <summary>
    ''' Set True only by choosing a slip or pressing cb_lookup; cb_close sets it False.
    ''' </summary>
    Public ib_rt As Boolean = False
    ''' <summary>
    ''' "no" means il_no and idt_dt hold a chosen slip; "lookup" means cb_lookup was pressed and
    ''' those two fields were not set.
    ''' </summary>
    Public is_kbn As String = "no"
    Public il_no As Long
    Public idt_dt As Date

    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing
    ''' <summary>
    ''' Only "uketuke" hides cb_lookup; any other value shows it.
    ''' </summary>
    Public ib_mode As String = "lookup"

    ''' <summary>
    ''' Enter runs the same check and lookup as cb_ukeno.
    ''' </summary>
    Private Sub txt_ukeno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ukeno.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ue_queryNo()
        End If
    End Sub

    ''' <summary>
    ''' Empty text and "0" both count as no number; in either case the dialog stays open and focus
    ''' returns to the text box.
    ''' </summary>
    Private Sub ue_queryNo()
        Dim ll_no As Long
        Dim ldt_dt As Date
        If txt_ukeno.Text = "0" Or txt_ukeno.Text = "" Then
            MessageBox.Show("受付番号を入力してください。")
            txt_ukeno.Text = ""
            txt_ukeno.Select()
            txt_ukeno.Focus()
            Exit Sub
        End If

        ' MaxLength 6 keeps this at most 999999; non-numeric text is rejected with a message.
        If Not Long.TryParse(txt_ukeno.Text, ll_no) Then
            MessageBox.Show("受付番号を入力してください。")
            txt_ukeno.Select()
            txt_ukeno.Focus()
            Exit Sub
        End If

        ' When no row is found, wf_getKey has already shown its message, so the dialog simply
        ' stays open.
        If wf_getKey(ll_no, ldt_dt) = False Then
            Exit Sub
        Else
            ue_OpenUketuke(ll_no, ldt_dt)
        End If


    End Sub

    ''' <summary>
    ''' Every slip choice passes through here, so the result fields are filled before Close.
    ''' </summary>
    Private Sub ue_OpenUketuke(no As Long, dt As DateTime)

        ib_rt = True
        is_kbn = "no"
        il_no = no
        idt_dt = dt
        Me.Close()

    End Sub

    ''' <summary>
    ''' One Denno can have several registration dates, so the descending ORDER BY with TOP 1 picks
    ''' the newest one. A failed select returns False without a message from this method. The
    ''' company code has its single quotes doubled inside the literal.
    ''' </summary>
    Private Function wf_getKey(no As Long, ByRef dt As DateTime) As Boolean
        Dim ls_select As String = ""

        ls_select = ls_select & " SELECT TOP 1 Buy.den_toroku_dt  "
        ls_select = ls_select & " FROM Buy "
        ls_select = ls_select & " WHERE ( Buy.Denno = " & no.ToString() & " ) AND  "
        ls_select = ls_select & " ( Buy.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) "
        ls_select = ls_select & " ORDER BY Buy.den_toroku_dt DESC  ;"



        Dim ds As New DataSet


        If cmn.modMSSSql.MySqlSelect(ls_select, ds, True) = False Then
            Return False
        Else
            If ds.Tables(0).Rows.Count <= 0 Then
                MessageBox.Show("入力された受付伝票は登録されていません")
                Return False
            End If
            ' TOP 1 yields at most one row, so dt is assigned once.
            For Each dr As DataRow In ds.Tables(0).Rows

                dt = Convert.ToDateTime(dr.Item("den_toroku_dt"))

            Next
            ds.Dispose()
            Return True
        End If


    End Function


    Private Sub ue_query()

        Dim ls_select As String

        ls_select = ""

        ls_select = "  SELECT TOP 20 Buy.Denno,   "
        ls_select = ls_select & "  Buy.Customer_name, Buy.Customer_name2,  "
        ls_select = ls_select & "   Buy.koshin_dt , buy.den_toroku_dt ,"
        ' kensu counts the buy_detail rows that match this slip's company, Denno and
        ' den_toroku_dt.
        ls_select = ls_select & " (select Count(*) from buy_detail where buy.company_cd = buy_detail.company_cd and buy.denno = buy_detail.denno and buy.den_toroku_dt = buy_detail.den_toroku_dt ) kensu "
        ls_select = ls_select & "   FROM Buy "
        ls_select = ls_select & " WHERE Buy.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' "
        ls_select = ls_select & " ORDER BY Buy.koshin_dt DESC"


        Dim ds As New DataSet


        If cmn.modMSSSql.MySqlSelect(ls_select, ds, True) = False Then
            Return
        End If
        If Not (ds.Tables(0).Rows.Count > 0) Then
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            ds.Dispose()

        End If

        ' The grid is emptied before refilling, so no earlier rows remain.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        Dim i As Integer = 0

        For Each dr As DataRow In ds.Tables(0).Rows

            fps_list.RowCount = fps_list.RowCount + 1
            ' For example, Denno 42 is shown as "000042", and the click handlers turn it back into
            ' 42 with Convert.ToInt64.
            fps_list.Cells(i, 0).Value = dr.Item("Denno").ToString().PadLeft(6, "0"c)
            ' When BlankCheckValue reports the first name as blank, Customer_name2 is shown
            ' instead.
            If cmn.cmnModule.BlankCheckValue(dr.Item("Customer_name"), cmn.cmnModule.TypeS.Str).ToString() = "" Then
                fps_list.Cells(i, 1).Value = dr.Item("Customer_name2")
            Else
                fps_list.Cells(i, 1).Value = dr.Item("Customer_name")
            End If

            fps_list.Cells(i, 2).Value = dr.Item("koshin_dt")
            fps_list.Cells(i, 3).Value = dr.Item("den_toroku_dt")
            ' A slip with no detail rows is painted red.
            If dr.Item("kensu") = 0 Then
                fps_list.Rows(i).BackColor = Color.Red
            End If
            i = i + 1

        Next

        ds.Dispose()
    End Sub

    ''' <summary>
    ''' GetValue and SetValue pass the shared global object in and out; the queries take gs_company
    ''' from it.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Mod_variable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' A single click only copies the number into the text box; the dialog stays open.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            Exit Sub
        End If

        Dim ll_no As Long

        ll_no = Convert.ToInt64((fps_list.Cells(e.Row, 0).Value))

        txt_ukeno.Text = ll_no.ToString()

    End Sub

    ''' <summary>
    ''' The date comes straight from column 3 rather than from wf_getKey, so the clicked row's own
    ''' registration date is returned even when the same number also has a newer one.
    ''' </summary>
    Private Sub fp_list_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick

        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            Exit Sub
        End If
        Dim ll_no As Long
        Dim ldt_dt As Date

        ll_no = Convert.ToInt64((fps_list.Cells(e.Row, 0).Value))
        ' The full registration date, time of day included, is handed back.
        ldt_dt = Convert.ToDateTime((fps_list.Cells(e.Row, 3).Value))

        txt_ukeno.Text = ll_no.ToString()

        ue_OpenUketuke(ll_no, ldt_dt)

    End Sub


    Private Sub frm_SelectUketuke_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ib_mode = "uketuke" Then
            cb_lookup.Visible = False
        Else
            cb_lookup.Visible = True
        End If
        ue_query()
        txt_ukeno.Text = ""
        txt_ukeno.Select()
        txt_ukeno.Focus()
        ' The common selection colours are applied to the grid's selection style.
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

    End Sub

    ''' <summary>
    ''' Cancel: is_kbn, il_no and idt_dt keep their earlier values.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' il_no and idt_dt are not set here, so the caller should rely on is_kbn alone.
    ''' </summary>
    Private Sub cb_lookup_Click(sender As Object, e As EventArgs) Handles cb_lookup.Click
        ib_rt = True
        is_kbn = "lookup"
        Me.Close()

    End Sub

    Private Sub cb_ukeno_Click(sender As Object, e As EventArgs) Handles cb_ukeno.Click
        ue_queryNo()
    End Sub
End Class
