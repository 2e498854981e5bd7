''' <summary>
''' 発送状況照会 detail: the order lines behind one count of frm_haso_jokyo (one product, or one
''' sender when SyukeiKijun is Irainusi), for the registration dates idt_hiduke to idt_hidukee.
''' </summary>
Public Class frm_hasou_jokyo_detail
    Inherits System.Windows.Forms.Form

    Public is_prtflg As String = ""
    Public is_syohincd As String
    Public is_syohinname As String
    Public idt_hiduke As Date
    Public idt_hidukee As Date
    Public SyukeiKijun As EnumSyukeiKijun = EnumSyukeiKijun.Syohin

    Friend WithEvents dgv_list As New DataGridView
    Friend WithEvents cb_close As New Button

    Private Sub frm_hasou_jokyo_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "発送状況照会 " & is_syohinname
        Me.Size = New Size(900, 500)
        dgv_list.Dock = DockStyle.Fill
        dgv_list.ReadOnly = True
        dgv_list.AllowUserToAddRows = False
        cb_close.Text = "戻る"
        cb_close.Dock = DockStyle.Bottom
        Me.Controls.Add(dgv_list)
        Me.Controls.Add(cb_close)

        Dim sql As String = "SELECT v_syohin_detail.Denno 受付番号, v_syohin_detail.den_toroku_dt 受付日, Buy.Customer_name 依頼主, " &
            "v_syohin_detail.syohin_id1 商品, v_syohin_detail.Syohin_su1 数量, v_syohin_detail.hasou_dt 発送日 " &
            "FROM v_syohin_detail INNER JOIN Buy ON Buy.company_cd = v_syohin_detail.company_cd AND Buy.Denno = v_syohin_detail.Denno AND Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt " &
            "WHERE v_syohin_detail.company_cd = ? AND v_syohin_detail.den_toroku_dt BETWEEN ? AND ? "
        If SyukeiKijun = EnumSyukeiKijun.Irainusi Then
            sql &= "AND Buy.Customer_id = ? AND v_syohin_detail.hasou_dt IS NULL "
        Else
            sql &= "AND v_syohin_detail.syohin_id1 = ? "
            If is_prtflg = "" Then
                sql &= "AND v_syohin_detail.hasou_dt IS NOT NULL "
            Else
                sql &= "AND v_syohin_detail.hasou_dt IS NULL AND v_syohin_detail.print_flg = '" & If(is_prtflg = "1", "1", "0") & "' "
            End If
        End If
        sql &= "ORDER BY v_syohin_detail.den_toroku_dt, v_syohin_detail.Denno"

        Dim table As New DataTable
        Dim cn As New OleDb.OleDbConnection
        If cmn.modMSSSql.MSSSqlConnect(cn, True) = False Then Exit Sub
        Using cm As New OleDb.OleDbCommand(sql, cn)
            cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
            cm.Parameters.AddWithValue("?", idt_hiduke)
            cm.Parameters.AddWithValue("?", idt_hidukee)
            cm.Parameters.AddWithValue("?", is_syohincd)
            Using da As New OleDb.OleDbDataAdapter(cm)
                da.Fill(table)
            End Using
        End Using
        cn.Close()
        dgv_list.DataSource = table
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class
