Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' The preview of this part's lists: list_name picks the report; ds holds the rows the calling
''' screen queried, or the preview reads them itself (invoice lines, receipts, payment details,
''' shipping list).
''' </summary>
Public Class Frm_Preview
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
    Public ds As New DataSet
    Public il_seikyuno As Long
    Public idt_regdt As Date
    Public SeikyuListNo As String = ""
    'NyukinMeisai: 1 入金日で絞る / tuisekiItiran: H 発送日 Y 予定日 U 受付日 S 請求
    Public HidukeKbn As String = ""
    Public dt_s As Date
    Public dt_e As Date

    Private Sub Frm_Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.Text = w_title
        ue_preview()
    End Sub

    Private Function OutTax() As Boolean
        Return ClsGloval.gs_taxkbn = "0"
    End Function

    Private Sub ue_preview()
        Dim rpt As ReportClass = Nothing
        Dim dsS As New DsSeikyu
        Select Case list_name
            Case "SeikyuSelectList"
                rpt = New rpt_SeikyuSelectList
                rpt.SetDataSource(ds.Tables(0))
            Case "SeikyuItiran"
                If OutTax() Then rpt = New rpt_seikyu_itiran_outtax Else rpt = New rpt_seikyu_itiran
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Case "NyukinList"
                rpt = New rpt_NyukinSelectList
                rpt.SetDataSource(ds.Tables(0))
            Case "SeikyuMeisaiItiran"
                Fill(dsS.SeikyuMeisaiItiran, "SELECT t_seikyu.seikyu_cd, c.Customer_name AS seikyu_name, Buy.Customer_id AS irai_id, Buy.Customer_name AS irai_name, " &
                     "v.Customer_id AS todoke_id, v.Customer_name AS todoke_name, v.syohin_id1 AS syohin_id, ISNULL(v.syohin_name1, v.Syohin_name) AS syohin_name, " &
                     "v.Syohin_su1 AS syohin_suryo, v.Syohin_tanka1 AS syohin_tanka, v.Syohin_amount1 AS syohin_amount, v.sort_no, v.Soryo, t_seikyu.seikyu_no, " &
                     "t_seikyu.seikyu_reg_dt, t_seikyu.seikyu_dt, t_seikyu.nebiki_amount, t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, v.Denno, m_company.company_name " &
                     "FROM t_seikyu INNER JOIN Buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt " &
                     "INNER JOIN v_syohin_detail AS v ON v.company_cd = Buy.company_cd AND v.Denno = Buy.Denno AND v.den_toroku_dt = Buy.den_toroku_dt " &
                     "INNER JOIN m_company ON m_company.company_cd = t_seikyu.company_cd " &
                     "LEFT OUTER JOIN Customer AS c ON c.company_cd = t_seikyu.company_cd AND c.Customer_id = t_seikyu.seikyu_cd " &
                     "WHERE t_seikyu.company_cd = ? AND t_seikyu.seikyu_no = ? AND t_seikyu.seikyu_reg_dt = ? ORDER BY v.Denno, v.row_no, v.kbn",
                     ClsGloval.gs_company, il_seikyuno, idt_regdt)
                If OutTax() Then rpt = New rpt_Seikyu_MeisaiOutTax Else rpt = New rpt_Seikyu_Meisai
                rpt.SetDataSource(CType(dsS.SeikyuMeisaiItiran, DataTable))
            Case "ryosyusyo"
                Fill(dsS.Seikyusyo, "EXEC dbo.Ryosyusyo ?", ClsGloval.gs_company)
                rpt = New ReportClass
                rpt.SetDataSource(CType(dsS.Seikyusyo, DataTable))
            Case "NyukinMeisai"
                Dim ta As New DsSeikyuTableAdapters.NyukiMeisaiTableAdapter
                If HidukeKbn = "1" Then
                    ta.FillBy(dsS.NyukiMeisai, ClsGloval.gs_company, dt_s, dt_e)
                Else
                    ta.Fill(dsS.NyukiMeisai, ClsGloval.gs_company)
                End If
                rpt = New Rpt_NyukinMeisai
                rpt.SetDataSource(CType(dsS.NyukiMeisai, DataTable))
            Case "tuisekiItiran"
                Dim ta As New DsSeikyuTableAdapters.TuisekiItiranTableAdapter
                ta.Fill(dsS.TuisekiItiran)
                rpt = New rpt_tuiseki_itiran_seikyu
                rpt.SetDataSource(CType(dsS.TuisekiItiran, DataTable))
                rpt.SetParameterValue("HidukeKbn", HidukeKbn)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Case "NyukinGokei", "NyukinGokeiMonth"
                rpt = New rpt_NyukinGokei_OutTax
                rpt.SetDataSource(ds.Tables(0))
            Case Else
                rpt = New ReportClass
                rpt.SetDataSource(ds.Tables(0))
        End Select
        rpt.SetParameterValue("title", w_title)
        CrystalReportViewer1.ReportSource = rpt
    End Sub

    Private Sub Fill(table As DataTable, sql As String, ParamArray values() As Object)
        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
            Using cm As New OleDb.OleDbCommand(sql, cn)
                For Each v As Object In values
                    cm.Parameters.AddWithValue("?", v)
                Next
                Using da As New OleDb.OleDbDataAdapter(cm)
                    da.Fill(table)
                End Using
            End Using
        Finally
            cn.Close()
        End Try
    End Sub

    Private Function ue_print() As Boolean
        Dim objPrintDialog As New PrintDialog
        Try
            objPrintDialog.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            objPrintDialog.AllowSomePages = True
            If objPrintDialog.ShowDialog <> DialogResult.OK Then Return False
            CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = objPrintDialog.PrinterSettings.PrinterName
            CrystalReportViewer1.ReportSource.PrintToPrinter(objPrintDialog.PrinterSettings.Copies, objPrintDialog.PrinterSettings.Collate, 0, 0)
            Return True
        Finally
            objPrintDialog.Dispose()
        End Try
    End Function

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        CrystalReportViewer1.ShowFirstPage()
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        CrystalReportViewer1.ShowPreviousPage()
    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        CrystalReportViewer1.ShowNextPage()
    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        CrystalReportViewer1.ShowLastPage()
    End Sub

    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        Dim dlg As New cmn.Frm_Zoom
        dlg.ShowDialog()
        CrystalReportViewer1.Zoom(dlg.ii_zoom)
        dlg.Dispose()
    End Sub
End Class
