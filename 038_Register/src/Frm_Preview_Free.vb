''' <summary>
''' Shows a maximized, landscape print preview for label printing and implements the plugin
''' interface, which hands a shared global settings object in and out through Mod_variable. The
''' caller sets the public fields (title, start number, slip type and name, dataset) before showing
''' the form. On load it resets obj's page counters, runs obj's query from startno and, if that
''' succeeds, attaches obj.pd to the preview control. The EndPrint handler stores the page total in
''' ii_max for the last-page button. Printing goes through a page-range dialog, and when list_name
''' is "LabelPrint" a print history entry is written afterwards.
''' </summary>
Public Class Frm_Preview_Free
    Implements cls.If_plugin
#Region "プロパティ"
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType raises InvalidCastException if val holds some other type.
        Mod_variable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

#End Region
    Public list_name As String
    Public w_title As String
    Dim ii_max As Integer
    ''' <summary>
    ''' All handlers share this one instance, which holds the PrintDocument pd and the page
    ''' counters.
    ''' </summary>
    Dim obj As Cpt_label_print = New Cpt_label_print
    Public startno As Integer = 1            '開始ページ
    Public dentype As String = ""            '伝票種類
    Public denname As String = ""            '伝票名称
    Public ds As DataSet = New DataSet       'プリントデータ用

    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() の呼び出しの後で初期化を追加します。
    End Sub
    Private Sub Frm_Preview_Free_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        Me.Refresh()

        ue_preview()
        Me.Text = w_title

        '表示倍率設定

        PrintPreviewControl1.Zoom = 1
    End Sub
    Private Sub ue_preview()
        obj.pd.DefaultPageSettings.Landscape = True

        obj.ds = ds
        ' ue_preview runs only from Load, so the handler is attached once per form instance.
        AddHandler obj.pd.EndPrint, AddressOf Me.endprin '印刷終了時のイベント
        ' The counters are reset before the query so that page numbering starts at 1 and the total
        ' is counted again.
        obj.key = 0
        obj.il_page = 1
        obj.il_totalpage = 0
        ue_query()
    End Sub
    Private Sub ue_query()
        obj.ue_query(startno, False)
        ' On failure the control gets no document and the preview stays empty.
        If obj.ag_status = False Then
            Exit Sub
        End If
        PrintPreviewControl1.Document = obj.pd
    End Sub
    Private Sub endprin( _
  ByVal sender As Object, _
  ByVal e As System.Drawing.Printing.PrintEventArgs)
        ' The preview control renders pages by running a print pass, so this fires after
        ' rendering. Until then ii_max is 0.
        ii_max = obj.il_totalpage
    End Sub
#Region "ボタン制御"
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        Dim buf As New cmn.Frm_Zoom
        buf.ShowDialog()
        ' ii_zoom is a percentage; for example, 150 gives Zoom 1.5.
        PrintPreviewControl1.Zoom = buf.ii_zoom / 100

        buf.Dispose()
    End Sub

    '印刷ボタン


    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        If obj.il_totalpage = 0 Or obj.il_totalpage = 0 Then
            Exit Sub
        End If
        'プリントダイアログから印刷


        Dim PrintDialog1 As New PrintDialog
        PrintDialog1.UseEXDialog = True
        PrintDialog1.Document = PrintPreviewControl1.Document

        PrintDialog1.AllowSomePages = True
        PrintDialog1.PrinterSettings.MinimumPage = 1
        ' The range is bounded by the counted total; for example, 5 pages preselects 1 to 5.
        PrintDialog1.PrinterSettings.MaximumPage = obj.il_totalpage
        PrintDialog1.PrinterSettings.FromPage = PrintDialog1.PrinterSettings.MinimumPage
        PrintDialog1.PrinterSettings.ToPage = PrintDialog1.PrinterSettings.MaximumPage
        'プリンタが選択されたらプリントする
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' PrintDialog.Document shares the document's PrinterSettings, so the printer and page
            ' range chosen above apply to this print.
            ' The preview leaves its own controller on the document under Mono: print through the standard one.
            PrintPreviewControl1.Document.PrintController = New System.Drawing.Printing.StandardPrintController
            PrintPreviewControl1.Document.Print()
            '印刷履歴の書込み
            If list_name = "LabelPrint" Then
                '印刷履歴
                Dim ls As New cls.Cls_Season
                Dim prtname As String = denname & "を印刷"
                ' This runs only after Print returns. A failed history write just exits, and the
                ' output has already been sent.
                If ls.CreatePrintRireki(dentype, prtname, ClsGloval.gs_company) = False Then
                    Exit Sub
                End If
            End If

        End If

    End Sub
    '先頭ページ
    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click
        Try
            ' StartPage is a zero-based page index.
            PrintPreviewControl1.StartPage = 0
        Catch ex As Exception

        End Try

    End Sub
    '最終ページ
    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        Try
            ' ii_max is a count, so with 5 pages the last index is 4.
            PrintPreviewControl1.StartPage = ii_max - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        Try
            Dim istrt As Integer = PrintPreviewControl1.StartPage
            ' On the first page this sets -1, which the control rejects with an exception; the
            ' empty Catch discards it and the page stays unchanged.
            PrintPreviewControl1.StartPage = istrt - 1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        Try
            Dim istrt As Integer = PrintPreviewControl1.StartPage
            ' Moving past the last page is left to the control, and the Catch discards any
            ' exception it raises.
            PrintPreviewControl1.StartPage = istrt + 1
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
