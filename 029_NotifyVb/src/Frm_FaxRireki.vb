Imports System.Data.OleDb

''' <summary>
''' FAX送信状況: the faxes queued in t_fax_rireki for this company, newest first.
''' </summary>
Public Class Frm_FaxRireki

    Private Sub Frm_FaxRireki_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ue_query()
    End Sub

    Public Sub ue_query()
        Dim con As New OleDbConnection
        If cmn.modMSSSql.MSSSqlConnect(con, True) = False Then
            Exit Sub
        End If

        Dim dt As New DataTable
        Try
            Dim cmd As New OleDbCommand("SELECT jikko_dt, kanryo_dt, jokyo, customer_id, Customer_name, fax_no, file_path FROM t_fax_rireki WHERE company_cd = ? ORDER BY id DESC", con)
            cmd.Parameters.AddWithValue("company_cd", gs_companycd)
            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            con.Dispose()
        End Try

        FpSpread1_Sheet1.RowCount = 0
        For Each row As DataRow In dt.Rows
            Dim i As Integer = FpSpread1_Sheet1.RowCount
            FpSpread1_Sheet1.RowCount += 1
            For c As Integer = 0 To dt.Columns.Count - 1
                FpSpread1_Sheet1.Cells(i, c).Value = row(c).ToString()
            Next
        Next
    End Sub

    Private Sub cb_refresh_Click(sender As System.Object, e As System.EventArgs) Handles cb_refresh.Click
        ue_query()
    End Sub

    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class
