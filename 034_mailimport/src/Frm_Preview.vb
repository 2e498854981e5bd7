' Previews a report in a maximized form. On load, the list_name the caller set picks which dataset
' to fill and bind to the Crystal viewer, and w_title becomes both the window caption and the
' viewer's tab text. The print button opens a printer dialog seeded from the report's own print
' options and prints the chosen pages. The other buttons drive the viewer's paging and zoom, and
' closing the form closes and disposes the report source. Through If_plugin, a host hands in a
' shared value object with SetValue and reads it back with GetValue.
Imports cmn

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Public Class Frm_Preview
    Implements cls.If_plugin

    ''' <summary>
    ''' The caller sets these before the form loads: list_name picks the report in ue_preview,
    ''' w_title labels the window and tab, and id is the key passed to Fill.
    ''' </summary>
    Public list_name As String, w_title As String, id As String

    ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType throws InvalidCastException when val is not a cls.Cls_GlovalValiable.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub


    ''' <summary>
    ''' Close and dispose each sit in their own Try, so an exception from close still lets dispose
    ''' run and neither step stops the form from closing.
    ''' </summary>
    Private Sub Frm_seikyu_meisai_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception
        End Try
        Try
            Me.CrystalReportViewer1.ReportSource.dispose()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized
        Me.Text = w_title
        ue_preview()
    End Sub

    Private Sub ue_preview()
        Dim rptDocument As Object
        Dim ctl As Object
        Dim ctl2 As Object

        ' Only "MailCheck" binds a report; any other list_name leaves the viewer without a source,
        ' but the tab retitling below still runs.
        Select Case Me.list_name
            Case "MailCheck"
                Dim da As New Ds_listTableAdapters.MailDataTableAdapter
                Dim ds As New Ds_list
                ' A timeout of 0 lets the fill query run with no time limit.
                da.CommandTimeout = 0
                GetSQLCLIConnection(da.Connection, True)
                da.Fill(ds.MailData, id)
                For Each r As DataRow In ds.MailData
                    ' Removing carriage returns turns CRLF breaks into bare LF, so a body of "a" &
                    ' vbCrLf & "b" becomes "a" & vbLf & "b".
                    r("body") = BlankCheckValue(r("body"), cmnModule.TypeS.Str).ToString().Replace(vbCr, "")
                Next
                rptDocument = New rpt_mailcheck
                rptDocument.SetDataSource(ds)
                rptDocument.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                Me.CrystalReportViewer1.ReportSource = rptDocument
        End Select

        'ページタイトル変更
        For Each ctl In Me.CrystalReportViewer1.Controls
            ' The viewer's inner controls are matched by type name as a string, and only the first
            ' tab page is renamed.
            If ctl.GetType().Name = "PageView" Then
                For Each ctl2 In ctl.Controls
                    If ctl2.GetType().Name = "TabControl" Then
                        CType(ctl2, TabControl).TabPages(0).Text = Me.w_title

                    End If
                Next
            End If
        Next


    End Sub

    Private Function ue_print() As Boolean
        ue_print = True

        'PrintDialog
        Dim printDialog As New PrintDialog
        Try
            printDialog.PrinterSettings = New PrinterSettings()

            ' Copying the report's options into fresh settings makes the dialog open on the
            ' report's printer and page setup.
            Me.CrystalReportViewer1.ReportSource.PrintOptions.Copyto(printDialog.PrinterSettings, printDialog.PrinterSettings.DefaultPageSettings)

            printDialog.PrinterSettings.PrintRange = PrintRange.SomePages
            ' The last page number bounds the range, so a 5-page report gives Min 1, Max 5, From
            ' 1, To 5, and the default prints every page.
            Dim pg As Integer = Me.CrystalReportViewer1.ReportSource.FormatEngine.GetLastPageNumber(New ReportPageRequestContext)
            printDialog.PrinterSettings.MaximumPage = pg
            printDialog.PrinterSettings.MinimumPage = 1
            printDialog.PrinterSettings.FromPage = printDialog.PrinterSettings.MinimumPage
            printDialog.PrinterSettings.ToPage = printDialog.PrinterSettings.MaximumPage
            printDialog.PrintToFile = False
            printDialog.AllowSelection = True
            printDialog.AllowSomePages = True
            printDialog.PrinterSettings.Copies = 1
            printDialog.ShowHelp = True
            printDialog.UseEXDialog = True
            ' On OK, the chosen printer is written back to the report before printing; the extra
            ' copies to the report's options sit in a Try, so a failure there still lets printing
            ' go ahead.
            If printDialog.ShowDialog() = DialogResult.OK Then
                System.Windows.Forms.Application.DoEvents()

                Me.CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = printDialog.PrinterSettings.PrinterName
                Try
                    Me.CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(printDialog.PrinterSettings, printDialog.PrinterSettings.DefaultPageSettings)
                    Me.CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions.PrinterName = printDialog.PrinterSettings.PrinterName
                Catch ex As Exception
                End Try
                ' Prints using the copies, collation and page range the user picked in the dialog.
                Me.CrystalReportViewer1.ReportSource.PrintToPrinter(printDialog.PrinterSettings.Copies, printDialog.PrinterSettings.Collate, printDialog.PrinterSettings.FromPage, printDialog.PrinterSettings.ToPage)
                ue_print = True
            Else
                ue_print = False
            End If
        Finally
            printDialog.Dispose()
        End Try
    End Function

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub


    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        ue_preview()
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
        Dim frm As Frm_Zoom
        frm = New Frm_Zoom
        frm.ShowDialog()
        ' ii_zoom is read after the modal dialog closes and before the dialog is disposed.
        Me.CrystalReportViewer1.Zoom(frm.ii_zoom)
        frm.Dispose()

    End Sub
End Class
