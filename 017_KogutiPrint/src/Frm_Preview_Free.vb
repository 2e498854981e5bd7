' Shows a label print preview and then prints it. On load, list_name picks one of several
' label-printing classes; the form resets that object's page counters, runs its query with the
' label data, start number and margins, and attaches its PrintDocument to the preview control. The
' print button reads the printer, paper name and margins for the company and gs_dentype from the
' dentype table. It then lets the user adjust those values in Frm_Margin, re-runs the query,
' prints, deletes the PrintKoguti rows and closes. The EndPrint handler stores the page count that
' the last-page button uses.
Imports cmn

Public Class Frm_Preview_Free
    ''' <summary>
    ''' Both are read in the Load handler, so the caller must set them before the form is shown.
    ''' </summary>
    Public list_name, w_title As String
    ''' <summary>
    ''' Total page count, copied from the print object each time a print pass ends; it stays 0 until
    ''' the first pass finishes.
    ''' </summary>
    Private ii_max As Integer
    ''' <summary>
    ''' Late-bound print object, so members such as pd, key, ue_query and ag_status are resolved
    ''' only at run time.
    ''' </summary>
    Private obj As Object
    Public ag_label As Object
    ''' <summary>
    ''' First label position passed to the query; the margin dialog can change it before printing.
    ''' </summary>
    Public startno As Integer = 1

    ''' <summary>
    ''' Starts at 0, is overwritten by PageSet from the dentype row and then by the value confirmed
    ''' in Frm_Margin.
    ''' </summary>
    Private left_m As Decimal = 0  '耐圧テープへの場合の開始位置設定用パラメタを配置 1行目0,0列目0
    Private top_m As Decimal = 0  '耐圧テープへの場合の開始位置設定用パラメタを配置 1行目0,0列目0
    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Private Sub Frm_Preview_Free_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form is maximized and repainted before the preview is built, and the caption is set
        ' only afterwards.
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()

        ue_preview()
        Me.Text = w_title
        PrintPreviewControl1.Zoom = 1
    End Sub
    Private Sub ue_preview()
        Select Case list_name
            Case "LabelPrint"

                obj = New Cpt_label_print

                obj.pd.DefaultPageSettings.Landscape = False '縦　//
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin
            Case "LabelPrint_ZALRIDOR"

                obj = New Cpt_label_print_ZALRIDOR

                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin
            Case "LabelPrint_YP"

                obj = New Cpt_label_print_YP

                obj.pd.DefaultPageSettings.Landscape = False '縦　//
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin
            Case "LabelPrint_or"

                obj = New Cpt_label_print_or

                obj.pd.DefaultPageSettings.Landscape = False '縦　//
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin
            Case "LabelPrint_seino"

                obj = New Cpt_label_print_seino

                obj.pd.DefaultPageSettings.Landscape = False '縦　//
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin

            Case "LabelPrint_UNOMATI"

                obj = New Cpt_label_print_unomati

                obj.pd.DefaultPageSettings.Landscape = False '縦　//
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf endprin

        End Select
        ' Counters are reset before the query so each preview build starts from the first page
        ' with no total carried over.
        obj.key = 0
        obj.il_page = 1
        obj.il_totalpage = 0
        ue_query()
    End Sub
    Private Sub ue_query()
        Select Case list_name
            Case "LabelPrint"
                ' Every branch makes the same call with the label data, start number and the
                ' current margins.
                obj.ue_query(ag_label, startno, left_m, top_m)
            Case "LabelPrint_ZALRIDOR"
                obj.ue_query(ag_label, startno, left_m, top_m)
            Case "LabelPrint_YP"
                obj.ue_query(ag_label, startno, left_m, top_m)
            Case "LabelPrint_or"
                obj.ue_query(ag_label, startno, left_m, top_m)
            Case "LabelPrint_seino"
                obj.ue_query(ag_label, startno, left_m, top_m)
            Case "LabelPrint_UNOMATI"
                obj.ue_query(ag_label, startno, left_m, top_m)

        End Select

        ' When the query reports failure, the preview control keeps its previous document.
        If Not obj.ag_status Then Exit Sub

        Me.PrintPreviewControl1.Document = obj.pd

    End Sub
    Private Function PageSet() As Boolean
        ' With no pages counted, nothing is printed and no settings are read.
        If obj.il_totalpage = 0 Or obj.il_totalpage = Nothing Then
            Return False
        End If

        Dim s_paper As String = "", s_tmp As String = ""
        Dim dtype As Decimal = gs_dentype
        Dim s_printer As String = ""

        s_tmp = " SELECT left_margin, top_margin, papersizeno, default_printer,prtname " & _
                " FROM dentype " & _
                " WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'" & _
                "and dentype = '" & gs_dentype & "'"

        Dim ds As New DataSet
        If Not MySqlSelect(s_tmp, ds, True) Then
            MessageBox.Show("検索失敗")
            Return False
        End If
        If ds.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("該当の送り状が見つかりません。")
            Return False
        End If
        ' Columns that are null or empty convert to an empty string and are skipped, so earlier
        ' values are kept; with several rows, the last non-empty value wins.
        For Each ds_row As DataRow In ds.Tables(0).Rows

            If ds_row("left_margin").ToString <> Nothing Then
                left_m = ds_row("left_margin") '"左余白取得"
            End If
            If ds_row("top_margin").ToString <> Nothing Then
                top_m = ds_row("top_margin") '"上余白取得"
            End If
            If ds_row("prtname").ToString <> Nothing Then
                s_paper = ds_row("prtname").ToString '"用紙"
            End If

            If ds_row("default_printer").ToString <> Nothing Then
                s_printer = ds_row("default_printer").ToString '"プリンタ"
            End If


        Next

        If s_paper = Nothing Or s_printer = Nothing Or s_printer = "" Then
            MessageBox.Show("使用送り状登録で用紙又はプリンタの選択を行ってください。")
            Return False
        End If

        If s_printer <> "" Then
            Me.PrintPreviewControl1.Document.PrinterSettings.PrinterName = s_printer
        End If

        If s_paper <> "" Then
            ' The paper is chosen by exact name match against the printer's sizes; if no name
            ' matches, the document's current paper size stays.
            For Each pkSize As System.Drawing.Printing.PaperSize In Me.PrintPreviewControl1.Document.PrinterSettings.PaperSizes
                If pkSize.PaperName.Equals(s_paper) Then
                    Me.PrintPreviewControl1.Document.DefaultPageSettings.PaperSize = pkSize
                End If

            Next
        Else
            MessageBox.Show("用紙が設定されていないか変更されています。")
            Return False
        End If
        ' Margins are zeroed because placement comes from left_m and top_m passed to the query.
        Me.PrintPreviewControl1.Document.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Return True

    End Function
    Private Sub endprin(sender As Object, e As System.Drawing.Printing.PrintEventArgs)
        ' Runs at the end of every preview or print pass, so ii_max follows the latest page total.
        ii_max = obj.il_totalpage
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

        ' Resetting the counters here makes the later print pass start again from page 1.
        obj.key = 0
        obj.il_page = 1
        '印刷されていない場合はプレビュー印字されないため印刷前に一度プレビュー印字の呼び出し行う

        If PageSet() = False Then
            Exit Sub
        End If

        Dim tmp_top As Decimal = 0
        Dim tmp_left As Decimal = 0


        tmp_top = Me.top_m   '操作した値で置換する
        tmp_left = Me.left_m   '操作した値で置換する


        Dim frmindex As Frm_Margin
        frmindex = New Frm_Margin
        With frmindex
            .startno = Me.startno

            .top_margin = tmp_top
            .left_margin = tmp_left

            .ShowDialog()
        End With

        ' On cancel, the margins and start number stay unchanged and nothing prints.
        If frmindex.DialogResult = DialogResult.Cancel Then

            frmindex.Dispose()

        Else

            startno = frmindex.startno
            top_m = frmindex.top_margin
            left_m = frmindex.left_margin

            frmindex.Dispose()

            ' The query is re-run so the confirmed start number and margins take effect before
            ' printing.
            ue_query()

            obj.pagePreViewFlg = True
            Me.PrintPreviewControl1.InvalidatePreview()
            ' The preview leaves its own controller on the document under Mono: print through the standard one.
            PrintPreviewControl1.Document.PrintController = New System.Drawing.Printing.StandardPrintController
            PrintPreviewControl1.Document.Print()

            Dim ls_log As String = ""

            '使用済みのログを削除
            ls_log = "DELETE FROM PrintKoguti " & _
                               "Where UserName = SYSTEM_USER " & _
                               "And denno = " & gs_dentype

            MySqlDelete(ls_log, True)
            Close()

        End If

    End Sub

    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        Dim frm_index As Frm_Zoom

        frm_index = New Frm_Zoom
        frm_index.ShowDialog()

        ' The dialog returns a percentage, so a value of 150 gives a zoom of 1.5.
        PrintPreviewControl1.Zoom = frm_index.ii_zoom / 100

        frm_index.Dispose()

    End Sub

    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        Try
            PrintPreviewControl1.StartPage = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        Try
            ' StartPage is zero-based, so a total of 5 pages gives index 4; any exception from the
            ' setter is swallowed and the view stays put.
            PrintPreviewControl1.StartPage = ii_max - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        Try
            Dim ll_cnt As Integer
            ll_cnt = PrintPreviewControl1.StartPage
            ' Moves back one page from the current start page; any exception from the setter is
            ' ignored.
            PrintPreviewControl1.StartPage = ll_cnt - 1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        Try
            Dim ll_cnt As Integer
            ll_cnt = PrintPreviewControl1.StartPage
            ' Moves forward one page from the current start page; any exception from the setter is
            ' ignored.
            PrintPreviewControl1.StartPage = ll_cnt + 1
        Catch ex As Exception

        End Try
    End Sub
End Class
