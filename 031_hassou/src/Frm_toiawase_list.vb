' Shows a grid of print-status rows joined to their purchase slips and detail lines, filtered by
' one of three query modes, and hands the row the user picks back to the caller. The caller sets
' is_querykbn and the matching filter field before the form loads, because Load builds the grid
' right away through ue_query. A grid button click stores the row's slip number, registration date
' and row number in public fields and sets ib_rt to True, and the close button sets it to False.
' SetValue and GetValue swap the shared global settings object.
Imports cmn
Imports cls

Public Class Frm_toiawase_list
    Implements cls.If_plugin

    Private Sub Frm_toiawase_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The shared zoom flag decides whether the form's controls may be resized.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        Call ue_query()
    End Sub
    Private gs_selectforecolor As System.Drawing.Color = New System.Drawing.Color()
    Private gs_selectbackcolor As System.Drawing.Color = New System.Drawing.Color()

    ''' <summary>
    ''' Rebuilds the grid from scratch, so leaving early on a failed select leaves it empty.
    ''' </summary>
    Private Sub ue_query()

        fps_list.ActiveRowIndex = 0 : fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        Dim ls_sql As String = ""
        ls_sql = " SELECT DenType.denname,   "
        ls_sql &= " Print_status.Den_toiawase,   "
        ls_sql &= " Print_status.print_dt,   "
        ls_sql &= " Buy.Denno,   "
        ls_sql &= " Buy.den_toroku_dt,   "
        ls_sql &= " Buy.Customer_name irai_name, buy_detail.row_no,  "
        ls_sql &= " Buy_detail.Customer_name todoke_name, buy_detail.sort_no,  "
        ls_sql &= " Print_status.Kanri_no "
        ls_sql &= " FROM Print_status,   "
        ls_sql &= " Buy_detail,   "
        ls_sql &= " DenType,   "
        ls_sql &= " Buy "
        ls_sql &= " WHERE ( Buy_detail.Denno = Print_status.Denno ) and  "
        ls_sql &= " ( Buy_detail.den_toroku_dt = Print_status.den_toroku_dt ) and  "
        ls_sql &= " ( Buy_detail.row_no = Print_status.row_no ) and  "
        ls_sql &= " ( Buy_detail.company_cd = Print_status.company_cd ) and  "
        ls_sql &= " ( Buy_detail.dentype = DenType.dentype ) and  "
        ls_sql &= " ( Buy_detail.company_cd = DenType.company_cd ) and  "
        ls_sql &= " ( Buy.Denno = Buy_detail.Denno ) and  "
        ls_sql &= " ( Buy.den_toroku_dt = Buy_detail.den_toroku_dt ) and  "
        ls_sql &= " ( Buy.company_cd = Buy_detail.company_cd ) and  "
        ' Single quotes are doubled so the text stays inside its SQL literal.
        ls_sql &= " ( ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) )    "
        ' "toi" filters by inquiry number, "uke" by slip number plus registration date, and "irai"
        ' by requester id. Any other value adds no filter and lists every row of the company.
        If is_querykbn = "toi" Then
            ls_sql &= " and ( Print_status.Den_toiawase = '" & Replace(is_toiawase, "'", "''") & "' )"
        ElseIf is_querykbn = "uke" Then
            ls_sql &= " and ( Print_status.Denno = '" & il_denno.ToString & "' )"
            ' The date is sent as a yyyy/MM/dd string, so only the date part is matched.
            ls_sql &= " and ( Print_status.den_toroku_dt = '" & idt_uke.ToString("yyyy/MM/dd") & "' )"
        ElseIf is_querykbn = "irai" Then
            ls_sql &= " and ( Buy.Customer_id = " & il_irai.ToString & " )"
        End If
        Dim ds As New DataSet
        ' k tracks the grid row being filled, and stays equal to RowCount minus one after each
        ' increment.
        Dim k As Integer = 0
        If MySqlSelect(ls_sql, ds, True) = False Then Exit Sub
        For Each row1 As DataRow In ds.Tables(0).Rows
            fps_list.RowCount += 1
            fps_list.Cells(k, 1).Value = row1("denname").ToString
            ' Shows the slip as a padded number, for example Denno 123 and sort_no 4 give
            ' "000123-004". Longer numbers are not cut.
            fps_list.Cells(k, 2).Value = (row1("Denno").ToString).PadLeft(6, "0"c) & "-" & (row1("sort_no").ToString).PadLeft(3, "0"c)
            fps_list.Cells(k, 3).Value = Convert.ToDateTime(row1("den_toroku_dt")).ToString("yyyy/MM/dd")
            fps_list.Cells(k, 4).Value = row1("irai_name").ToString
            fps_list.Cells(k, 5).Value = row1("todoke_name").ToString
            ' Columns 6 to 8 keep the raw key values that the button handler reads back.
            fps_list.Cells(k, 6).Value = row1("Denno").ToString
            fps_list.Cells(k, 7).Value = row1("den_toroku_dt").ToString
            fps_list.Cells(k, 8).Value = row1("row_No").ToString
            k += 1
        Next
    End Sub
    Public ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ClsGloval = CType(val, Cls_GlovalValiable)
    End Sub
    Public il_denno As Long
    Public idt_uke As Date
    Public il_row As Long
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' The handler reads the clicked row's key columns, not the formatted display columns.
        il_denno = Convert.ToInt64(fps_list.Cells(e.Row, 6).Value)
        idt_uke = Convert.ToDateTime(fps_list.Cells(e.Row, 7).Value)
        il_row = Convert.ToInt64(fps_list.Cells(e.Row, 8).Value)
        ' ib_rt tells the caller that a row was chosen before the form closes.
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub
    Public is_querykbn As String = "toi"
    Public is_toiawase As String = ""
    Public il_irai As Long
    Public ib_rt As Boolean = False
End Class
