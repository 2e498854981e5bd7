' Previews and prints one Crystal Report chosen by list_name, with data either loaded here through
' table adapters or taken from the public ds. The caller sets the public fields before showing the
' form. Load then maximizes the form, sets the caption and calls ue_preview, which builds the
' report, binds it to CrystalReportViewer1 and renames the viewer's tab. The print button runs
' ue_print, which hands the user's printer choice back to the report and prints. If dentype is
' set, it then records a print history entry. Closing the form closes and disposes the bound
' report.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports cmn.modMSSSql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports cls.modFunction
Imports cmn.modMSExcel

Public Class Frm_Preview
    Implements cls.If_plugin

    'インタフェース設定
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns the object stored by SetValue, so the host can pass the shared object in and
            ' read it back; its gs_company value filters every query below.
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Selects the Case in ue_preview; a value matching no Case leaves no report bound, but the tab
    ''' rename still runs.
    ''' </summary>
    Public list_name As String
    Public w_title As String

    ''' <summary>
    ''' Read only by the BarcodeSyohin, ListSyohin and BarcodeCustomer cases through Tables(0), so
    ''' for those names the caller must fill it before Load; the other cases declare their own local
    ''' ds.
    ''' </summary>
    Public ds As New DataSet
    ''' <summary>
    ''' Start and end dates, used only by the CustRireki case as the fill range for both history
    ''' tables.
    ''' </summary>
    Public idt_s As Date
    Public idt_e As Date

    ''' <summary>
    ''' An empty dentype means printing leaves no history entry; denname becomes the start of the
    ''' history message.
    ''' </summary>
    Public dentype As String = ""
    Public denname As String = ""
    ''' <summary>
    ''' Applied only in the CustMeiboRenzoku case; paperno must be integer text because it goes
    ''' through CInt.
    ''' </summary>
    Public printer_name As String = ""
    Public paperno As String = ""

    ''' <summary>
    ''' Close and dispose each sit in their own Try, so a failure in one, for example when no report
    ''' was bound, neither skips the other nor stops the form from closing.
    ''' </summary>
    Private Sub Frm_seikyu_meisai_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception

        End Try
        Try
            CrystalReportViewer1.ReportSource.dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized

        Me.Text = w_title

        ' Runs after the caption is set; ue_preview also reads w_title directly for the tab label.
        ue_preview()

    End Sub

    Private Sub ue_preview()

        Select Case list_name
            Case "BarcodeSoryo"
                Dim ta As New Ds_kihonTableAdapters.m_soryoTableAdapter
                Dim ds As New Ds_kihon
                ' A CommandTimeout of 0 lets the fill run with no time limit; every adapter in
                ' this method sets it before filling.
                ta.CommandTimeout = 0
                ' The adapter's connection is passed to GetSQLCLIConnection before Fill; each
                ' adapter fill in this method follows the same order.
                GetSQLCLIConnection(ta.Connection, True)
                ta.Fill(ds.m_soryo)
                Dim rpt = New Rpt_barcode_soryo
                rpt.SetDataSource(ds)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt
            Case "BarcodeSyohin"
                Dim rpt = New Rpt_barcode_syohin
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt
            Case "ListSyohin"
                Dim rpt = New Rpt_list_syohin
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                CrystalReportViewer1.ReportSource = rpt
            Case "BarcodeCustomer"
                Dim rpt = New Rpt_barcode_customer
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt
            Case "CustRireki"
                Dim ta_h As New Ds_kihonTableAdapters.cust_rireki_hTableAdapter
                Dim ta_d As New Ds_kihonTableAdapters.cust_rireki_dTableAdapter
                Dim ds As New Ds_kihon
                ta_h.CommandTimeout = 0
                ta_d.CommandTimeout = 0


                GetSQLCLIConnection(ta_h.Connection, True)
                GetSQLCLIConnection(ta_d.Connection, True)
                ' Header and detail are filled with the same company and date range so the two
                ' tables line up; the main report and its first subreport are then both bound to
                ' this dataset.
                ta_h.Fill(ds.cust_rireki_h, ClsGloval.gs_company, idt_s, idt_e)
                ta_d.Fill(ds.cust_rireki_d, ClsGloval.gs_company, idt_s, idt_e)


                Dim rpt = New rpt_cust_rireki_main

                rpt.SetDataSource(ds)
                rpt.Subreports(0).SetDataSource(ds)
                ' Parameter 0 of the report receives the fixed list title.
                rpt.SetParameterValue(0, "購入履歴名簿")
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt

            Case "CustMeibo", "CustMeibo2"
                Dim ta As New Ds_kihonTableAdapters.cust_meiboTableAdapter
                Dim ds As New Ds_kihon
                ta.CommandTimeout = 0
                GetSQLCLIConnection(ta.Connection, True)
                ta.Fill(ds.cust_meibo, ClsGloval.gs_company)


                ' Declared As Object so either report class can be assigned, with later calls
                ' resolved late-bound.
                Dim rpt As Object
                If list_name = "CustMeibo" Then
                    rpt = New rpt_cust_meibo
                ElseIf list_name = "CustMeibo2" Then
                    rpt = New rpt_cust_meibo2
                Else
                    rpt = New rpt_cust_meibo_renzokusi
                End If
                rpt.SetDataSource(ds)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait

                CrystalReportViewer1.ReportSource = rpt

            Case "IraiMeibo", "IraiMeibo2"
                Dim ta As New DsListTableAdapters.IraiTodokeMeiboTableAdapter
                Dim ds As New DsList
                ta.CommandTimeout = 0
                GetSQLCLIConnection(ta.Connection, True)
                Dim rpt As Object
                If list_name = "IraiMeibo" Then
                    ' Every branch fills with the company and "1"; only the report class differs
                    ' between them.
                    ta.Fill(ds.IraiTodokeMeibo, ClsGloval.gs_company, "1")
                    rpt = New Rpt_irai_todoke_meibo
                ElseIf list_name = "IraiMeibo2" Then
                    ta.Fill(ds.IraiTodokeMeibo, ClsGloval.gs_company, "1")
                    rpt = New Rpt_irai_todoke_meibo2
                Else
                    ta.Fill(ds.IraiTodokeMeibo, ClsGloval.gs_company, "1")
                    rpt = New Rpt_irai_todoke_meibo2
                End If
                rpt.SetDataSource(ds)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt

            Case "CustMeiboRenzoku"
                Dim ta As New Ds_kihonTableAdapters.cust_meiboTableAdapter
                Dim ds As New Ds_kihon
                ta.CommandTimeout = 0
                GetSQLCLIConnection(ta.Connection, True)
                ta.Fill(ds.cust_meibo, ClsGloval.gs_company)
                Dim rpt = New rpt_cust_meibo_renzokusi
                rpt.SetDataSource(ds)
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                CrystalReportViewer1.ReportSource = rpt

                ' The printer name is set on both PrintOptions and the ReportClientDocument's
                ' print options so both layers match, and the paper size comes from paperno, so
                ' "9" becomes 9.
                CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = printer_name
                CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions().PrinterName = printer_name
                CrystalReportViewer1.ReportSource.PrintOptions.PaperSize = CInt(paperno)
        End Select

        'タブの表示名をタイトルに変更
        Dim vParent As Object, vChild As Object       ' 変数
        ' Finds the viewer's tab control by the runtime type names PageView and TabControl and
        ' renames its first tab to w_title; if neither name matches, nothing changes.
        For Each vParent In CrystalReportViewer1.Controls
            If vParent.GetType.Name = "PageView" Then
                For Each vChild In vParent.Controls
                    If vChild.GetType.Name = "TabControl" Then
                        CType(vChild, TabControl).TabPages(0).Text = w_title
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False when the dialog is cancelled and True after printing; an exception outside the
    ''' inner Try still propagates, with the dialog disposed in Finally.
    ''' </summary>
    Private Function ue_print() As Boolean
        ue_print = True

        Dim objPrintDialog As New PrintDialog
        Try
            'プリンターの選択画面を表示し、印刷を行う
            ' ReportViewer のプリントオプションの既定のプリンタ設定と
            ' CrystalPrintDialog でユーザーの選択した設定が異なっています
            ' そのため、特に何もせず[OK]で Print を実行するとプリンタ選択
            ' で選択されたプリンタではなく、印刷オプションの既定プリンタで
            ' 印刷されてしまいます
            '同様にPrintRange などもコピーしておかなければなりません
            'Crystal9. NetViwer/CrystalPrintDialog/デフォルトプリンタ設定と ReportViewer の不具合 より

            objPrintDialog.PrinterSettings = New System.Drawing.Printing.PrinterSettings

            ' Seeds the dialog with the report's current printer and page settings, so it opens on
            ' the report's printer rather than the system default.
            CrystalReportViewer1.ReportSource.PrintOptions.Copyto(objPrintDialog.PrinterSettings, objPrintDialog.PrinterSettings.DefaultPageSettings)

            'ページ範囲を選択されたページのみに設定
            objPrintDialog.PrinterSettings.PrintRange = Printing.PrintRange.SomePages

            '全ページ数を取得
            Dim lastPageNumber As Integer
            ' The page count comes from the format engine; a 12-page report, for example, opens
            ' the dialog with pages 1 to 12 preselected.
            lastPageNumber = CrystalReportViewer1.ReportSource.FormatEngine.GetLastPageNumber(New CrystalDecisions.Shared.ReportPageRequestContext())

            'ページ範囲に　開始ページ=1、終了ページ＝全ページ数を設定
            objPrintDialog.PrinterSettings.MaximumPage = lastPageNumber
            objPrintDialog.PrinterSettings.MinimumPage = 1
            objPrintDialog.PrinterSettings.FromPage = objPrintDialog.PrinterSettings.MinimumPage
            objPrintDialog.PrinterSettings.ToPage = objPrintDialog.PrinterSettings.MaximumPage

            objPrintDialog.PrintToFile = False
            objPrintDialog.AllowSelection = True
            objPrintDialog.AllowSomePages = True
            objPrintDialog.PrinterSettings.Copies = 1
            objPrintDialog.ShowHelp = True
            objPrintDialog.UseEXDialog = True

            If objPrintDialog.ShowDialog = DialogResult.OK Then
                ' Lets pending window messages run so the closed dialog is repainted away before
                ' the print job starts.
                Application.DoEvents()

                ' The printer name is set before the inner Try, so the chosen printer is kept even
                ' if the settings copy below throws and is swallowed.
                CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = objPrintDialog.PrinterSettings.PrinterName

                Try

                    CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(objPrintDialog.PrinterSettings, objPrintDialog.PrinterSettings.DefaultPageSettings)

                    CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions().PrinterName = objPrintDialog.PrinterSettings.PrinterName
                    CrystalReportViewer1.ReportSource.PrintOptions.CustomPaperSource = objPrintDialog.PrinterSettings.DefaultPageSettings.PaperSource
                Catch ex As Exception

                End Try
                ' Copies, collation and the From/To page range are all taken from the dialog's
                ' settings after the user's edits.
                CrystalReportViewer1.ReportSource.PrintToPrinter(objPrintDialog.PrinterSettings.Copies, objPrintDialog.PrinterSettings.Collate, objPrintDialog.PrinterSettings.FromPage, objPrintDialog.PrinterSettings.ToPage)
                ' Assigning the report back to ReportSource rebinds the viewer to the same report
                ' after printing.
                CrystalReportViewer1.ReportSource = CrystalReportViewer1.ReportSource
                ue_print = True
            Else
                Return False
            End If

        Finally
            objPrintDialog.Dispose()
        End Try

    End Function

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        If ue_print() Then
            ' A history entry is written only after a confirmed print and a non-empty dentype; it
            ' gets denname followed by "を印刷" and the company, and a False result just ends the
            ' handler.
            If dentype = "" Then

            Else
                Dim season As New cls.Cls_Season
                If Not season.CreatePrintRireki(dentype, denname & "を印刷", ClsGloval.gs_company) Then Exit Sub
            End If
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        ' Rebuilds the report from the current field values, with the same effect as the call made
        ' on Load.
        ue_preview()
    End Sub

    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        ' The four page buttons forward straight to the viewer's page navigation.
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
        Dim dlg As cmn.Frm_Zoom
        dlg = New cmn.Frm_Zoom
        dlg.ShowDialog()
        ' ii_zoom is read after the modal dialog closes and before it is disposed, then passed to
        ' the viewer as the zoom value.
        CrystalReportViewer1.Zoom(dlg.ii_zoom)
        dlg.Dispose()
    End Sub
End Class
