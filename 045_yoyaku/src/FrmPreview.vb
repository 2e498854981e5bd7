' Shows one of several Crystal Reports in a maximized viewer, with the report chosen by list_name.
' The caller must set list_name and the data that branch uses (meiboid, ds, idt_hiduke/idt_hidukee
' or ds_fax) before the form loads. Load sets the title and calls ue_preview, which binds the
' report and then renames the viewer's first tab to w_title. Print, export, paging and zoom act on
' whatever report ue_preview last assigned. In Fax mode, Button2 edits the HONBUN text through
' Frm_kakunin and rebuilds the preview.
Option Explicit On

Public Class FrmPreview

    ''' <summary>
    ''' Selects the branch in ue_preview; a value matching no Case leaves the viewer's current
    ''' report in place, though the tab is still renamed.
    ''' </summary>
    Public list_name As String
    Public w_title As String 'ウィンドウ・タイトル
    Public is_syocd As String
    ''' <summary>
    ''' Read only by YoyakuJokyo, as report parameters 0 and 1.
    ''' </summary>
    Public idt_hiduke, idt_hidukee As Date 'スタート_対象日
    ' structure of fax
    Public ds_fax As New DsList
    ''' <summary>
    ''' The caller fills this; table 0 is the YoyakuJokyo data source.
    ''' </summary>
    Public ds As System.Data.DataSet = New System.Data.DataSet()
    ''' <summary>
    ''' Passed to Frm_kakunin and read back; if it goes from True to False there, the preview
    ''' closes.
    ''' </summary>
    Public ib_yusenflg As Boolean = False
    ''' <summary>
    ''' Sets Button2's visibility in Fax mode and is forwarded to Frm_kakunin.
    ''' </summary>
    Public ib_savevisible As Boolean = False
    ''' <summary>
    ''' Receives the body text from the last Frm_kakunin edit; this form does not read it back.
    ''' </summary>
    Public is_honbun As String = ""
    ''' <summary>
    ''' Passed with gs_company as the meibo_list Fill arguments.
    ''' </summary>
    Public meiboid As String
    Private Sub Frm_PreviewLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        '-------------- タイトル --------------
        Me.Text = w_title
        '
        Call ue_preview()
    End Sub

    ''' <summary>
    ''' Also called from cb_search and Button2, so it can run more than once on the same viewer.
    ''' </summary>
    Private Sub ue_preview()

        Dim l_tem, l_temi As Object
        Dim i As Object
        Select Case list_name
            Case "meiboList"
                cb_search.Visible = False
                Button1.Visible = False
                Dim tAdapter As New DsListTableAdapters.meibo_listTableAdapter
                Dim ds_ As New DsList
                tAdapter.Fill(ds_.meibo_list, meiboid, GlovalValiable.ClsGloval.gs_company)
                Dim report As Object = New rpt_meibo_list
                report.SetDataSource(ds_)
                report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                CrystalReportViewer1.ReportSource = report

            Case "YoyakuJokyo"
                cb_search.Visible = False
                Dim report As Object = New CrptYoyakuMeisai
                report.SetDataSource(ds.Tables(0))
                ' An unset Date (0001/01/01) gives ToOADate 0, so both dates are replaced with
                ' 1899/12/30, the date that OA value 0 stands for.
                If idt_hiduke.ToOADate = 0 Then
                    idt_hiduke = "1899/12/30"
                    idt_hidukee = "1899/12/30"
                End If
                report.SetParameterValue(0, idt_hiduke)
                report.SetParameterValue(1, idt_hidukee)
                report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = report

            Case "Fax"
                cb_search.Visible = False
                Button2.Visible = ib_savevisible
                ' Captured before the swap so the previous document can be closed and disposed
                ' once the viewer points at the new one; on a Button2 rerun this frees the earlier
                ' fax report.
                Dim old_report As Object = CrystalReportViewer1.ReportSource
                l_tem = New Object
                l_tem = New crp_fax
                ' The relative path is resolved against the current directory; if the file exists,
                ' crp_faxdm replaces crp_fax.
                If My.Computer.FileSystem.FileExists("DMF.dll") = True Then
                    l_tem = New crp_faxdm
                End If
                l_tem.SetDataSource(ds_fax)
                l_tem.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = l_tem
                If TypeOf old_report Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                    CType(old_report, CrystalDecisions.CrystalReports.Engine.ReportDocument).Close()
                    CType(old_report, CrystalDecisions.CrystalReports.Engine.ReportDocument).Dispose()
                End If

            Case "SelectedList"
                cb_search.Visible = False
                Button1.Visible = False
                Button2.Visible = False
                Dim tAdapter As New DsListTableAdapters.selected_listTableAdapter
                Dim ds_ As New DsList
                ' A CommandTimeout of 0 lets the fill wait without a time limit; the connection
                ' goes through GetSQLCLIConnection before Fill.
                tAdapter.CommandTimeout = 0
                cmn.modMSSSql.GetSQLCLIConnection(tAdapter.Connection, True)
                tAdapter.Fill(ds_.selected_list, GlovalValiable.ClsGloval.gs_company)
                Dim report As Object = New rpt_selected_list
                report.SetDataSource(ds_)
                report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                CrystalReportViewer1.ReportSource = report

        End Select

        ' Finds the PageView child and its TabControl by type name, then titles the first tab; if
        ' neither is found, nothing changes.
        For Each l_temi In Me.CrystalReportViewer1.Controls
            If l_temi.GetType.Name = "PageView" Then
                For Each i In l_temi.Controls
                    If i.GetType.Name = "TabControl" Then
                        CType(i, TabControl).TabPages(0).Text = w_title
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' The report prints only when the dialog returns OK, using the chosen printer, copies, collate
    ''' and page range; cancelling prints nothing.
    ''' </summary>
    Private Sub ue_print()


        Dim l_PrintDialog1 As New PrintDialog
        Try
            With l_PrintDialog1
                .PrinterSettings = New Printing.PrinterSettings
                With .PrinterSettings
                    .PrintRange = Printing.PrintRange.SomePages
                    ' Preset to the span 1..32767, so unless the user narrows it, every page up to
                    ' that bound prints.
                    .MaximumPage = 32767
                    .MinimumPage = 1
                    .FromPage = 1
                    .ToPage = 32767
                End With
                .PrintToFile = False
                .AllowSelection = True
                .AllowSomePages = True
                .PrinterSettings.Copies = 1
                .ShowHelp = True
                .UseEXDialog = True
                '
                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' The printer name is set before PrintToPrinter so the job goes to the printer
                    ' picked in the dialog.
                    CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = .PrinterSettings.PrinterName
                    CrystalReportViewer1.ReportSource.PrintToPrinter(.PrinterSettings.Copies, .PrinterSettings.Collate, .PrinterSettings.FromPage, .PrinterSettings.ToPage)
                End If
            End With
        Finally
            l_PrintDialog1.Dispose()
        End Try
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ue_preview()
    End Sub

    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click
        CrystalReportViewer1.ShowFirstPage()
    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        CrystalReportViewer1.ShowPreviousPage()
    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        CrystalReportViewer1.ShowNextPage()
    End Sub

    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        CrystalReportViewer1.ShowLastPage()
    End Sub

    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        Dim ldlg_zoom As New cmn.Frm_Zoom

        ldlg_zoom.ShowDialog()
        ' ii_zoom is applied however the dialog was closed.
        CrystalReportViewer1.Zoom(ldlg_zoom.ii_zoom)
        ldlg_zoom.Dispose()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CrystalReportViewer1.ExportReport()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Keeps the HONBUN of the last row; an empty table leaves "".
        Dim honbun As String = ""
        For Each dr As DataRow In ds_fax.FAXSOUHU.Rows
            honbun = dr("HONBUN")
        Next

        Dim dlg As New Frm_kakunin
        dlg.is_honbun = honbun
        dlg.ib_savevisible = Me.ib_savevisible
        dlg.ib_yusenflg = Me.ib_yusenflg
        dlg.ShowDialog()
        ' When the dialog clears a flag that was set, the edit is not written back and the form
        ' closes.
        If Me.ib_yusenflg = True And dlg.ib_yusenflg = False Then
            Me.ib_yusenflg = False
            dlg.Dispose()
            Me.Close()
            Exit Sub
        End If

        ' The edited text goes into every row; ue_preview then rebinds ds_fax so the preview shows
        ' it.
        For Each dr As DataRow In ds_fax.FAXSOUHU.Rows
            dr("HONBUN") = dlg.is_honbun
        Next
        Me.ib_yusenflg = dlg.ib_yusenflg
        Me.is_honbun = dlg.is_honbun
        dlg.Dispose()
        ue_preview()
    End Sub
End Class
