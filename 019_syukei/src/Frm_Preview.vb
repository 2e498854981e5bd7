Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' The preview of this part's lists: list_name picks the report, ds holds the rows the calling screen queried.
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
    '0:受付日 1:発送日
    Public is_dtkbn As String = "0"
    '0:依頼主基準 1:届け先基準
    Public is_kijun As String = "0"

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

    Private Sub ue_preview()
        Dim rpt As ReportClass = Nothing
        Select Case list_name
            Case "ZennentaihiTuki"
                rpt = New rpt_zennentaihi_tuki
                rpt.SetDataSource(ds.Tables(0))
                rpt.SetParameterValue(0, is_dtkbn)
                rpt.SetParameterValue(1, is_kijun)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Case "ZennentaihiHi"
                rpt = New rpt_zennentaihi_hi
                rpt.SetDataSource(ds.Tables(0))
                rpt.SetParameterValue(0, is_dtkbn)
                rpt.SetParameterValue(1, is_kijun)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Case "KenbetuBunrui", "KenbetuKen"
                rpt = New rpt_kenbetu
                rpt.SetDataSource(ds.Tables(0))
                rpt.SetParameterValue(0, w_title)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Case "UriageSyukei"
                rpt = New rpt_uriage_syukei_before5
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        End Select
        CrystalReportViewer1.ReportSource = rpt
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
