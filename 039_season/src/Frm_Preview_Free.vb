' A plugin print-preview form that builds a report object chosen by list_name, runs its query and
' binds that object's PrintDocument (pd) to the preview control. The report object is held
' late-bound in obj and read by the print, margin and page buttons, so ue_preview must run first,
' on Load, before anything reads obj. The EndPrint hook copies the report's page total into ii_max
' for the last-page button. Printing offers the page range 1..il_totalpage in a print dialog and,
' for labels, records a print history entry afterwards.
Imports cmn
Imports cls

Public Class Frm_Preview_Free
    Implements If_plugin
    Public list_name As String
    Public w_title As String
    Private ii_max As Integer
    Private obj As Object
    Public ag_label As LabelInfo
    Public startno As Integer = 1
    Public dentype As String = ""
    Public denname As String = ""
    Private CustBarcodeFlg As Boolean = False
    ''' <summary>
    ''' GetValue and SetValue read and replace Mod_variable.ClsGloval, the shared global object,
    ''' through the If_plugin interface.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Mod_variable.ClsGloval = val
    End Sub
    Private Sub Frm_Preview_Free_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The window is maximized and repainted before the query runs, so the preview is laid out
        ' at full size when the document is bound.
        Me.WindowState = FormWindowState.Maximized    '2012.06.12
        Me.Refresh()                                        '2012.06.12
        ue_preview()
        Me.Text = w_title
        PrintPreviewControl1.Zoom = 1
    End Sub
    Private Sub ue_preview()

        Select Case list_name
            Case "LabelPrint"
                obj = New Cpt_label_print
                ' EndPrint fires once the preview has rendered every page, so ii_max is set only
                ' after the first render.
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin

            Case "CustTyumon"
                cb_margin.Visible = False
                obj = New Cpt_Prilato_tyumon_print
                Try

                    ' This default name is handed to GetIniFile for the TYUMONSYO/PRINTER entry;
                    ' any error is swallowed and the document keeps its current printer.
                    Dim prnname As String = "注文書印刷"
                    GetIniFile("TYUMONSYO", "PRINTER", prnname)
                    obj.pd.PrinterSettings.PrinterName = prnname

                Catch ex As Exception
                End Try
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin

        End Select


        ' The paging counters are reset before the query, so page numbering restarts at 1 and the
        ' total is counted again.
        obj.key = 0                                            '２００９．２
        obj.il_page = 1                           '印刷されたページカウント
        obj.il_totalpage = 0
        ue_query()
    End Sub
    Private Sub ue_query()

        Select Case list_name
            Case "LabelPrint"
                ' Labels need the label layout, the start position and the barcode flag; the
                ' margin dialog can change the last two and then calls ue_query again.
                obj.ue_query(ag_label, startno, CustBarcodeFlg)
            Case "CustTyumon"
                obj.ue_query()
        End Select


        ' When the report signals failure, the preview control is left without this document.
        If obj.ag_status = False Then Exit Sub
        PrintPreviewControl1.Document = obj.pd

    End Sub
    Private Sub endprin(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        ' il_totalpage is filled in while pages render, so it holds the total only after a render
        ' has finished.
        ii_max = obj.il_totalpage
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub


    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        Dim zoom = New cmn.Frm_Zoom
        zoom.ShowDialog()
        PrintPreviewControl1.Zoom = zoom.ii_zoom / 100
        zoom.Dispose()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Dim obj_printdialog As PrintDialog

        ' An Integer compared with Nothing is compared with 0, so both tests catch the case where
        ' no pages were counted.
        If obj.il_totalpage = 0 Or obj.il_totalpage = Nothing Then Exit Sub

        '印刷設定
        obj_printdialog = New PrintDialog

        obj_printdialog.UseEXDialog = True

        '明細行ドロップ後の印刷時のIndexOutOfRangeエラー対応 20150915
        obj_printdialog.Document = PrintPreviewControl1.Document
        '明細行ドロップ後の印刷時のIndexOutOfRangeエラー対応 20150915

        obj_printdialog.AllowSomePages = True

        ' The dialog starts with every page selected; a 5-page report offers From 1 To 5.
        obj_printdialog.PrinterSettings.MinimumPage = 1
        obj_printdialog.PrinterSettings.MaximumPage = obj.il_totalpage
        obj_printdialog.PrinterSettings.FromPage = obj_printdialog.PrinterSettings.MinimumPage
        obj_printdialog.PrinterSettings.ToPage = obj_printdialog.PrinterSettings.MaximumPage

        If obj_printdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The preview leaves its own controller on the document under Mono: print through the standard one.
            PrintPreviewControl1.Document.PrintController = New System.Drawing.Printing.StandardPrintController
            PrintPreviewControl1.Document.Print()
            If list_name = "LabelPrint" Then
                Dim clsCrep As New Cls_Season
                Dim rireki_name As String = denname & "を印刷"
                ' The history entry is written only for labels and only after Print returns; a
                ' False result just ends the handler.
                If clsCrep.CreatePrintRireki(dentype, rireki_name, ClsGloval.gs_company) = False Then
                    Exit Sub
                End If
            End If
        End If

    End Sub

    Private Sub cb_margin_Click(sender As Object, e As EventArgs) Handles cb_margin.Click
        Dim numtop As String = ""
        Dim numleft As String = ""
        Dim li_top_margin As Decimal
        Dim li_left_margin As Decimal


        Select Case list_name
            Case "LabelPrint"
                GetIniFile("Label", "TopMargin", numtop)
                GetIniFile("Label", "LeftMargin", numleft)
        End Select

        ' A missing or empty ini value gives a margin of 0.
        If numtop = "" Or numtop = Nothing Then
            li_top_margin = 0
        Else
            li_top_margin = CDec(numtop)
        End If

        If numleft = "" Or numleft = Nothing Then
            li_left_margin = 0
        Else
            li_left_margin = CDec(numleft)
        End If

        Dim win2 = New cmn.Frm_Margin

        win2.startno = startno
        win2.top_margin = li_top_margin
        win2.left_margin = li_left_margin
        win2.ParentName = list_name
        win2.bln_barcode = CustBarcodeFlg
        win2.LabelName = ag_label.LabelName
        win2.ShowDialog()

        ' On Cancel nothing is saved and the preview is not rebuilt.
        If win2.DialogResult = Windows.Forms.DialogResult.Cancel Then
            win2.Dispose()
            Exit Sub
        End If

        startno = win2.startno
        li_top_margin = win2.top_margin
        li_left_margin = win2.left_margin
        CustBarcodeFlg = win2.bln_barcode
        win2.Dispose()

        ' Both margins are saved to the ini first, then ue_query rebuilds the label pages with the
        ' new start number and barcode flag.
        Select Case list_name
            Case "LabelPrint"
                SetIniFile("Label", "LeftMargin", li_left_margin.ToString)
                SetIniFile("Label", "TopMargin", li_top_margin.ToString)
                ue_query()
        End Select

        ' InvalidatePreview makes the control render the document again.
        obj.pagePreViewFlg = True
        PrintPreviewControl1.InvalidatePreview()


    End Sub

    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        Try
            ' StartPage is zero-based, so 0 shows the first page; errors from paging are ignored.
            PrintPreviewControl1.StartPage = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        Try
            ' With 5 pages, ii_max - 1 gives StartPage 4.
            PrintPreviewControl1.StartPage = ii_max - 1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        Try
            Dim current_page As Integer = PrintPreviewControl1.StartPage
            ' Going below page 0 or past the end is left to the control, and any exception it
            ' raises is swallowed.
            PrintPreviewControl1.StartPage = current_page - 1
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        Try
            Dim current_page As Integer = PrintPreviewControl1.StartPage
            PrintPreviewControl1.StartPage = current_page + 1
        Catch ex As Exception
        End Try
    End Sub
End Class
