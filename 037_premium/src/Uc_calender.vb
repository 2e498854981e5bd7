''' <summary>
''' The shell's month calendar beside the task list. A day click selects that day's tasks
''' (ue_selectdate), 月表示 shows the month's tasks (ue_change_task "M"), a double click opens that
''' day's waybills (ue_takuhai_date). Days holding tasks of the current company are bold.
''' </summary>
Public Class Uc_calender
    Inherits System.Windows.Forms.UserControl

    Public Event ue_takuhai_date(ByVal ag_date As Date)
    Public Event ue_change_task(ByVal ag_kbn As String)
    Public Event ue_selectdate(ByVal ag_date As Date)

    Friend WithEvents cb_prev As New Button
    Friend WithEvents lbl_year As New Label
    Friend WithEvents cb_month As New ComboBox
    Friend WithEvents cb_next As New Button
    Friend WithEvents cb_month_task As New Button
    Private lbl_days(41) As Label
    Private ToolTip1 As New ToolTip

    Private ii_year As Integer = Date.Today.Year
    Private ii_month As Integer = Date.Today.Month
    Private idt_select As Date = Date.Today
    Private ib_creating As Boolean = False

    Public Sub New()
        Me.Size = New Size(367, 213)
        cb_prev.Text = "<"
        cb_prev.SetBounds(2, 2, 28, 24)
        lbl_year.SetBounds(34, 2, 50, 24)
        lbl_year.TextAlign = ContentAlignment.MiddleRight
        Dim lbl_nen As New Label With {.Text = "年", .TextAlign = ContentAlignment.MiddleLeft}
        lbl_nen.SetBounds(84, 2, 20, 24)
        cb_month.DropDownStyle = ComboBoxStyle.DropDownList
        For m As Integer = 1 To 12
            cb_month.Items.Add(m.ToString)
        Next
        cb_month.SetBounds(106, 3, 44, 22)
        Dim lbl_tuki As New Label With {.Text = "月", .TextAlign = ContentAlignment.MiddleLeft}
        lbl_tuki.SetBounds(152, 2, 20, 24)
        cb_next.Text = ">"
        cb_next.SetBounds(174, 2, 28, 24)
        cb_month_task.Text = "月表示"
        cb_month_task.SetBounds(290, 2, 74, 24)
        Me.Controls.AddRange(New Control() {cb_prev, lbl_year, lbl_nen, cb_month, lbl_tuki, cb_next, cb_month_task})

        Dim youbi() As String = {"日", "月", "火", "水", "木", "金", "土"}
        For c As Integer = 0 To 6
            Dim h As New Label With {.Text = youbi(c), .TextAlign = ContentAlignment.MiddleCenter}
            h.SetBounds(2 + c * 52, 28, 52, 18)
            h.ForeColor = If(c = 0, Color.Red, If(c = 6, Color.Blue, Color.Black))
            Me.Controls.Add(h)
        Next
        For i As Integer = 0 To 41
            Dim l As New Label
            l.TextAlign = ContentAlignment.MiddleCenter
            l.BorderStyle = BorderStyle.FixedSingle
            l.SetBounds(2 + (i Mod 7) * 52, 46 + (i \ 7) * 27, 52, 27)
            l.Name = "lbl_day" & i.ToString
            AddHandler l.Click, AddressOf Day_Click
            AddHandler l.DoubleClick, AddressOf Day_DoubleClick
            ToolTip1.SetToolTip(l, "ダブルクリックでこの日の送り状印刷")
            lbl_days(i) = l
            Me.Controls.Add(l)
        Next
    End Sub

    Private Sub Uc_calender_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        lbl_year.Text = ii_year.ToString
        cb_month.Text = ii_month.ToString
        CalenderCreate(ii_year, ii_month, Nothing)
    End Sub

    ''' <summary>
    ''' Draws the month. ag_task holds the days with tasks (column hiduke); Nothing reads them from t_task.
    ''' </summary>
    Public Sub CalenderCreate(ByVal ag_year As Integer, ByVal ag_month As Integer, ByVal ag_task As DataSet)
        ib_creating = True
        ii_year = ag_year
        ii_month = ag_month
        lbl_year.Text = ag_year.ToString
        cb_month.Text = ag_month.ToString
        ib_creating = False

        Dim first As New Date(ag_year, ag_month, 1)
        Dim last As Date = first.AddMonths(1).AddDays(-1)

        If ag_task Is Nothing Then
            ag_task = New DataSet
            Try
                Dim con As System.Data.SqlClient.SqlConnection = Nothing
                If cmn.modMSSSql.GetSQLCLIConnection(con, False) Then
                    Using cmd As New System.Data.SqlClient.SqlCommand("Select Distinct hiduke From t_task Where company_cd = @company_cd and hiduke between @dt_s and @dt_e", con)
                        cmd.Parameters.AddWithValue("@company_cd", GlovalValiable.ClsGloval.gs_company)
                        cmd.Parameters.AddWithValue("@dt_s", first)
                        cmd.Parameters.AddWithValue("@dt_e", last)
                        Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                            da.Fill(ag_task)
                        End Using
                    End Using
                    con.Close()
                End If
            Catch ex As Exception
            End Try
        End If

        Dim taskdays As New List(Of Date)
        If ag_task IsNot Nothing AndAlso ag_task.Tables.Count > 0 Then
            For Each r As DataRow In ag_task.Tables(0).Rows
                If Not IsDBNull(r("hiduke")) Then taskdays.Add(CDate(r("hiduke")).Date)
            Next
        End If

        Dim offset As Integer = CInt(first.DayOfWeek)
        For i As Integer = 0 To 41
            Dim l As Label = lbl_days(i)
            Dim d As Integer = i - offset + 1
            If d >= 1 AndAlso d <= last.Day Then
                Dim dt As New Date(ag_year, ag_month, d)
                l.Text = d.ToString
                l.Tag = dt
                l.Enabled = True
                l.ForeColor = If(dt.DayOfWeek = DayOfWeek.Sunday, Color.Red, If(dt.DayOfWeek = DayOfWeek.Saturday, Color.Blue, Color.Black))
                l.BackColor = If(dt = idt_select, Color.LightSkyBlue, If(dt = Date.Today, Color.LightYellow, Color.White))
                l.Font = New Font(Me.Font, If(taskdays.Contains(dt), FontStyle.Bold Or FontStyle.Underline, FontStyle.Regular))
            Else
                l.Text = ""
                l.Tag = Nothing
                l.Enabled = False
                l.BackColor = Color.WhiteSmoke
            End If
        Next
    End Sub

    ''' <summary>
    ''' Redraws the month shown, after tasks were saved or the company changed.
    ''' </summary>
    Public Sub CalenderReCreate()
        CalenderCreate(ii_year, ii_month, Nothing)
    End Sub

    Private Sub Day_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim l As Label = CType(sender, Label)
        If l.Tag Is Nothing Then Exit Sub
        idt_select = CDate(l.Tag)
        CalenderCreate(ii_year, ii_month, Nothing)
        RaiseEvent ue_selectdate(idt_select)
        RaiseEvent ue_change_task("D")
    End Sub

    Private Sub Day_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim l As Label = CType(sender, Label)
        If l.Tag Is Nothing Then Exit Sub
        RaiseEvent ue_takuhai_date(CDate(l.Tag))
    End Sub

    Private Sub cb_month_task_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_month_task.Click
        RaiseEvent ue_selectdate(New Date(ii_year, ii_month, 1))
        RaiseEvent ue_change_task("M")
    End Sub

    Private Sub cb_prev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_prev.Click
        Dim d As Date = New Date(ii_year, ii_month, 1).AddMonths(-1)
        CalenderCreate(d.Year, d.Month, Nothing)
    End Sub

    Private Sub cb_next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_next.Click
        Dim d As Date = New Date(ii_year, ii_month, 1).AddMonths(1)
        CalenderCreate(d.Year, d.Month, Nothing)
    End Sub

    Private Sub cb_month_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_month.SelectedIndexChanged
        If ib_creating OrElse cb_month.SelectedIndex < 0 Then Exit Sub
        CalenderCreate(ii_year, cb_month.SelectedIndex + 1, Nothing)
    End Sub

End Class
