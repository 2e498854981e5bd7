''' <summary>
''' 祝日期間設定: the company's holiday period (m_user_option id 1, golden_week_s/e). Reservations
''' with 祝日期間中の送付 不可 get no orders inside it.
''' </summary>
Public Class FrmUerOption
    Implements cls.If_plugin

    Private Sub FrmUerOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        If Not MySqlSelectParm("SELECT golden_week_s, golden_week_e FROM m_user_option WHERE company_cd = ? and id = '1'", {"@company_cd"}, {ClsGloval.gs_company}, ds, True) Then Exit Sub
        dtp_golden_s.Checked = False
        dtp_golden_e.Checked = False
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = ds.Tables(0).Rows(0)
        If Not IsDBNull(dr("golden_week_s")) Then
            dtp_golden_s.Value = CDate(dr("golden_week_s"))
            dtp_golden_s.Checked = True
        End If
        If Not IsDBNull(dr("golden_week_e")) Then
            dtp_golden_e.Value = CDate(dr("golden_week_e"))
            dtp_golden_e.Checked = True
        End If
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        If dtp_golden_s.Checked AndAlso dtp_golden_e.Checked AndAlso dtp_golden_s.Value.Date > dtp_golden_e.Value.Date Then
            MessageBox.Show("期間の指定が間違っています。")
            dtp_golden_s.Focus()
            Exit Sub
        End If
        Dim dts As String = If(dtp_golden_s.Checked, dtp_golden_s.Value.ToString("yyyy/MM/dd"), Nothing)
        Dim dte As String = If(dtp_golden_e.Checked, dtp_golden_e.Value.ToString("yyyy/MM/dd"), Nothing)

        Dim ds As New DataSet
        If Not MySqlSelectParm("SELECT id FROM m_user_option WHERE company_cd = ? and id = '1'", {"@company_cd"}, {ClsGloval.gs_company}, ds, True) Then Exit Sub
        Dim sql As String
        If ds.Tables(0).Rows.Count = 0 Then
            sql = "INSERT INTO m_user_option (golden_week_s, golden_week_e, company_cd, id) VALUES (?, ?, ?, '1')"
        Else
            sql = "UPDATE m_user_option SET golden_week_s = ?, golden_week_e = ?, koshin_dt = getdate() WHERE company_cd = ? and id = '1'"
        End If
        If ParmExecute(sql, {"@golden_week_s", "@golden_week_e", "@company_cd"}, {dts, dte, ClsGloval.gs_company}, True) Then
            sWaitTime(1000, "保存しました")
        End If
    End Sub

    Private Sub cb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_back.Click
        Me.Close()
    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

End Class
