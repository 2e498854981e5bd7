''' <summary>
''' 入金明細: the payments (t_nyukin) of one invoice, entered line by line; the invoice keeps
''' their total and the latest payment date.
''' </summary>
Public Class Frm_nyukin_meisai

    Public seikyu_no As Long
    Public seikyu_reg_dt As Date

    Private dt As New DataTable

    Private Sub Frm_nyukin_meisai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dsN As New DataSet
        If MySqlSelect("SELECT nyukin_cd, nyukin_name FROM Nyukin WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ORDER BY nyukin_cd", dsN, True) Then
            col_nyukin_cd.DataSource = dsN.Tables(0)
            col_nyukin_cd.ValueMember = "nyukin_cd"
            col_nyukin_cd.DisplayMember = "nyukin_name"
        End If
        lbl_seikyu_no.Text = "請求№ " & seikyu_no.ToString("000000")

        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
            Using cm As New OleDb.OleDbCommand("SELECT nyukin_cd, nyukin_dt, nyukin_amount, biko FROM t_nyukin WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ? ORDER BY row_no", cn)
                cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
                cm.Parameters.AddWithValue("?", seikyu_no)
                cm.Parameters.AddWithValue("?", seikyu_reg_dt)
                Using da As New OleDb.OleDbDataAdapter(cm)
                    da.Fill(dt)
                End Using
            End Using
        Finally
            cn.Close()
        End Try
        dgv_nyukin.DataSource = dt
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        dgv_nyukin.EndEdit()
        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        cn.Open()
        Dim tr As OleDb.OleDbTransaction = cn.BeginTransaction
        Try
            Exec(cn, tr, "DELETE FROM t_nyukin WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ?", ClsGloval.gs_company, seikyu_no, seikyu_reg_dt)
            Dim row_no As Integer = 0
            For Each r As DataRow In dt.Rows
                If r.RowState = DataRowState.Deleted OrElse IsDBNull(r("nyukin_amount")) Then Continue For
                row_no += 1
                Exec(cn, tr, "INSERT INTO t_nyukin (company_cd, seikyu_no, seikyu_reg_dt, row_no, nyukin_cd, nyukin_dt, nyukin_amount, biko, toroku_dt, koshin_dt) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     ClsGloval.gs_company, seikyu_no, seikyu_reg_dt, row_no, r("nyukin_cd"), r("nyukin_dt"), r("nyukin_amount"), r("biko"), Now, Now)
            Next
            Exec(cn, tr, "UPDATE t_seikyu SET nyukin_amount = ( SELECT SUM( nyukin_amount ) FROM t_nyukin WHERE t_nyukin.company_cd = t_seikyu.company_cd AND t_nyukin.seikyu_no = t_seikyu.seikyu_no AND t_nyukin.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ), " &
                 "nyukin_dt = ( SELECT MAX( nyukin_dt ) FROM t_nyukin WHERE t_nyukin.company_cd = t_seikyu.company_cd AND t_nyukin.seikyu_no = t_seikyu.seikyu_no AND t_nyukin.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ), koshin_dt = ? " &
                 "WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ?", Now, ClsGloval.gs_company, seikyu_no, seikyu_reg_dt)
            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            MessageBox.Show("入金明細の登録に失敗しました。" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            cn.Close()
        End Try
        Me.Close()
    End Sub

    Private Shared Sub Exec(cn As OleDb.OleDbConnection, tr As OleDb.OleDbTransaction, sql As String, ParamArray values() As Object)
        Using cm As New OleDb.OleDbCommand(sql, cn, tr)
            For Each v As Object In values
                cm.Parameters.AddWithValue("?", If(v, DBNull.Value))
            Next
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
