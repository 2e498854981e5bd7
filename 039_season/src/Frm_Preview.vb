Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Preview and print of the order forms and lists of 注文書一括印刷 and the customer lists, chosen by list_name.
''' </summary>
Public Class Frm_Preview
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Public list_name As String
    Public w_title As String
    Public ds_syolist As DataSet
    Public ds_irailist As DataSet
    Public is_syoflg As String = "0"
    Public is_suflg As String = "0"
    Public biko1 As String = ""
    Public biko2 As String = ""
    Public dbiko1 As String = ""
    Public dbiko2 As String = ""
    Public dbiko3 As String = ""
    Public dbiko4 As String = ""
    Public dbiko5 As String = ""
    Public dbiko6 As String = ""
    Public dentype As String = ""
    Public denname As String = ""
    Public printer_name As String = ""
    Public paperno As String = ""

    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Panel1 = New Panel With {.Dock = DockStyle.Top, .Height = 50}
        cb_print = New Button With {.Name = "cb_print", .Text = "印刷", .Location = New Point(8, 8), .Size = New Size(100, 34)}
        cb_close = New Button With {.Name = "cb_close", .Text = "閉じる", .Location = New Point(116, 8), .Size = New Size(100, 34)}
        CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}
        Panel1.Controls.AddRange(New Control() {cb_print, cb_close})
        Controls.Add(CrystalReportViewer1)
        Controls.Add(Panel1)
        ClientSize = New Size(1000, 680)
        Name = "Frm_Preview"
    End Sub

    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.Text = w_title
        ue_preview()
    End Sub

    Private Sub Frm_Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>list_name picks the report; the order forms read w_tyumon, the lists w_cust_print.</summary>
    Private Sub ue_preview()
        Dim rpt As ReportDocument = Nothing

        Select Case list_name
            Case "TyumonsyoYoko" : rpt = New rpt_tyumonsyo_yoko
            Case "TyumonsyoYokoSetai" : rpt = New rpt_tyumonsyo_yoko_setai
            Case "TyumonsyoYokov2" : rpt = New rpt_tyumonsyo_yoko
            Case "TyumonsyoYokov2Setai" : rpt = New rpt_tyumonsyo_yoko_setai
            Case "TyumonsyoTate" : rpt = New rpt_tyumonsyo_tate
            Case "TyumonsyoTateSetai" : rpt = New rpt_tyumonsyo_tate_setai
            Case "TyumonsyoTate2" : rpt = New rpt_tyumonsyo_tate_v2
            Case "TyumonsyoTate2Setai" : rpt = New rpt_tyumonsyo_tate_v2_setai
            Case "TyumonsyoTate3" : rpt = New rpt_tyumonsyo_tate_v3
            Case "TyumonsyoTate3Setai" : rpt = New rpt_tyumonsyo_tate_v3_setai
            Case "TyumonRireki" : rpt = New rpt_tyumon_rireki_main
        End Select

        If rpt IsNot Nothing Then
            Dim ta As New Ds_seasonTableAdapters.tyumonsyoTableAdapter
            Dim ds As New Ds_season.tyumonsyoDataTable
            ta.Connection.ConnectionString = GetSQLCLIConnectionString()
            ta.Fill(ds, ClsGloval.gs_company)
            rpt.SetDataSource(ds)
            If ds_syolist IsNot Nothing AndAlso ds_syolist.Tables.Count > 0 Then rpt.Subreports(0).SetDataSource(ds_syolist.Tables(0))
            If ds_irailist IsNot Nothing AndAlso ds_irailist.Tables.Count > 0 Then rpt.Subreports(1).SetDataSource(ds_irailist.Tables(0))
            rpt.SetParameterValue("syohin_flg", is_syoflg)
            rpt.SetParameterValue("suryo_flg", is_suflg)
            rpt.SetParameterValue("biko1", biko1)
            rpt.SetParameterValue("biko2", biko2)
            rpt.SetParameterValue("detail_biko", String.Join(" ", New String() {dbiko1, dbiko2, dbiko3, dbiko4, dbiko5, dbiko6}).Trim())
        ElseIf list_name = "CustRireki" Then
            Dim ta_h As New kihon.Ds_kihonTableAdapters.cust_rireki_hTableAdapter
            Dim ta_d As New kihon.Ds_kihonTableAdapters.cust_rireki_dTableAdapter
            Dim ds As New kihon.Ds_kihon
            ta_h.Connection.ConnectionString = GetSQLCLIConnectionString()
            ta_d.Connection.ConnectionString = GetSQLCLIConnectionString()
            Dim dt_s As Date = If(ClsGloval.ukes = Date.MinValue, New Date(1900, 1, 1), ClsGloval.ukes)
            Dim dt_e As Date = If(ClsGloval.ukee = Date.MinValue, New Date(9998, 12, 31), ClsGloval.ukee)
            ta_h.Fill(ds.cust_rireki_h, ClsGloval.gs_company, dt_s, dt_e)
            ta_d.Fill(ds.cust_rireki_d, ClsGloval.gs_company, dt_s, dt_e)
            rpt = New kihon.rpt_cust_rireki_main
            rpt.SetDataSource(ds)
            rpt.Subreports(0).SetDataSource(ds)
            rpt.SetParameterValue(0, "購入履歴名簿")
        ElseIf list_name = "SelectedList" Then
            Dim ds As New Ds_season.selected_listDataTable
            Dim sql As String = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_kana, Customer.Customer_zip, " &
                "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_keitai, " &
                "Customer.Customer_email, Customer.keisyo, Customer.send_flg, Customer.receive_flg, Customer.seikyu_flg, m_company.company_name " &
                "FROM w_cust_print INNER JOIN Customer ON w_cust_print.company_cd = Customer.company_cd AND w_cust_print.Customer_id = Customer.Customer_id " &
                "INNER JOIN m_company ON w_cust_print.company_cd = m_company.company_cd " &
                "WHERE w_cust_print.company_cd = @company_cd AND w_cust_print.sysuser = SYSTEM_USER ORDER BY Customer.Customer_kana, Customer.Customer_id"
            Using cn As New SqlClient.SqlConnection(GetSQLCLIConnectionString()), da As New SqlClient.SqlDataAdapter(sql, cn)
                da.SelectCommand.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)
                da.Fill(ds)
            End Using
            rpt = New ReportClass With {.Name = "抽出者リスト"}
            rpt.SetDataSource(ds)
        End If

        If rpt Is Nothing Then Exit Sub
        If printer_name <> "" Then rpt.PrintOptions.PrinterName = printer_name
        CrystalReportViewer1.ReportSource = rpt
    End Sub

    Private Function ue_print() As Boolean
        Using dlg As New PrintDialog
            dlg.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            If printer_name <> "" Then dlg.PrinterSettings.PrinterName = printer_name
            If dlg.ShowDialog() <> DialogResult.OK Then Return False
            CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = dlg.PrinterSettings.PrinterName
            CrystalReportViewer1.ReportSource.PrintToPrinter(dlg.PrinterSettings.Copies, dlg.PrinterSettings.Collate, 0, 0)
        End Using
        Return True
    End Function

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        If CrystalReportViewer1.ReportSource Is Nothing Then Exit Sub
        If ue_print() AndAlso dentype <> "" Then
            Dim kobetu As Frm_kobetu_print = Application.OpenForms.OfType(Of Frm_kobetu_print).FirstOrDefault()
            If kobetu IsNot Nothing Then
                kobetu.ue_rireki()
                Exit Sub
            End If
            Using season As New cls.Cls_Season
                season.CreatePrintRireki(dentype, denname & "を印刷", ClsGloval.gs_company)
            End Using
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
