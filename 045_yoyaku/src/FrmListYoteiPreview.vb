' Windows Forms plugin screen that fills a dataset for a chosen year and month and shows it as a
' Crystal Reports calendar or list in a viewer, with print, page-navigation and zoom buttons. Load
' defaults the month to today and builds the first preview, and the search button and the
' radio-button handlers rebuild it. The host shares its global object through GetValue and
' SetValue, and ue_preview reads the company code from that object, so SetValue must run before
' the form loads.
Imports System.Data.SqlClient

Imports cmn.modMSSSql
Imports cmn.modDB
Imports cls

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms

Public Class FrmListYoteiPreview
    Implements cls.If_plugin

    Public list_name As String
    Public w_title As String = "発送予定数量印刷"  'フォームタイトル


    '# グローバルクラスの読み込み
    Public Overloads ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property
    Public Overloads Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue


        ' The cast throws if the host passes anything other than a Cls_GlovalValiable.
        GlovalValiable.ClsGloval = CType(val, Cls_GlovalValiable)
    End Sub

    Private Sub FrmListPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized
        Me.Text = w_title

        ' Only controls directly inside Panel3 are wired, and the type name must match exactly, so
        ' controls nested in other containers or subclassed types get no Enter handling.
        For Each ctrolABC In Panel3.Controls
            Select Case ctrolABC.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ctrolABC, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    AddHandler CType(ctrolABC, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        ' Year and zero-padded month feed the year/MM/01 string that ue_preview parses.
        mtb_y.Text = DateTime.Today.Year.ToString
        mtb_ms.Text = DateTime.Today.Month.ToString("00")

        'プレビュー
        ue_preview()

        rb_cal.Focus()

        ' These handlers are attached only after the first preview, so the default radio state set
        ' at load does not trigger extra previews.
        AddHandler rb_cal.CheckedChanged, AddressOf Me.rb_cal_CheckedChanged
        AddHandler rb_list.CheckedChanged, AddressOf Me.rb_list_CheckedChanged

    End Sub
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = Chr(13) Then

            ' SelectNextControl moves forward through tab stops, into nested containers, and wraps
            ' around, so Enter acts like Tab.
            Dim wb As Boolean = SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case Is = "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case Else
            End Select

        End If

    End Sub

    Private Sub ue_preview()


        Dim tableAdapters As New DsListTableAdapters.v_syohin_detailTableAdapter
        Dim data As New DsList
        Dim wk_rpt As Object = New Object
        Dim dv As New DataView

        Dim t_date As DateTime
        Try
            ' If the text does not parse, the message is shown and the method returns, leaving the
            ' previously shown report in the viewer.
            t_date = DateTime.Parse(mtb_y.Text + "/" + mtb_ms.Text + "/01")

        Catch ex As Exception
            MessageBox.Show("日付の指定が間違っています。")
            mtb_y.Focus()
            Exit Sub
        End Try

        '月初めの日付
        Dim kid As Integer
        ' DayOfWeek counts Sunday as 0, so a month starting on Wednesday (3) gives kid = -2, the
        ' Monday two days before, and a Sunday start gives 1, which the next line turns into -6.
        kid = 1 - t_date.DayOfWeek
        If kid > 0 Then kid = kid - 7 'その月の初日が日曜なら、先週の月曜から表示する

        Dim first_date As DateTime = t_date.AddDays(kid)

        ' A timeout of 0 lets the fill wait without limit.
        tableAdapters.CommandTimeout = 0
        GetSQLCLIConnection(tableAdapters.Connection, True)
        ' Calendar mode queries from the Monday before the month start so the first week is
        ' complete, and list mode passes the month's first day for both date arguments.
        If rb_cal.Checked = True Then
            'カレンダー形式
            tableAdapters.Fill(data.v_syohin_detail, first_date, GlovalValiable.ClsGloval.gs_company, t_date)

            dv = data.v_syohin_detail.DefaultView
            wk_rpt = New CrptYoyakuCalendar
        Else
            '一覧形式
            tableAdapters.Fill(data.v_syohin_detail, t_date, GlovalValiable.ClsGloval.gs_company, t_date)

            dv = data.v_syohin_detail.DefaultView
            wk_rpt = New crptYoyakuList
        End If

        ' wk_rpt is typed Object, so SetDataSource, PrintOptions and the report type are resolved
        ' by late binding at run time.
        wk_rpt.SetDataSource(dv)


        wk_rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        CrystalReportViewer1.ReportSource = wk_rpt

        ' Walks the viewer's internal child controls by type name to rename its first tab to the
        ' form title.
        For Each tabs In CrystalReportViewer1.Controls

            If tabs.GetType.Name = "PageView" Then

                For Each wkpage In tabs.Controls
                    If wkpage.GetType.Name = "TabControl" Then
                        CType(wkpage, TabControl).TabPages(0).Text = w_title
                    End If
                Next


            End If


        Next
    End Sub

    Private Sub ue_print()
        Dim PrintDialog1 As New System.Windows.Forms.PrintDialog
        Try


            PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            ' Seeds the dialog with the report's current printer and page settings so it opens on
            ' them.
            CrystalReportViewer1.ReportSource.PrintOptions.Copyto(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)
            PrintDialog1.PrinterSettings.PrintRange = Printing.PrintRange.SomePages

            Dim make_page As Integer
            ' The last page number from the format engine becomes the upper bound of the page
            ' range, and the range defaults to every page.
            make_page = CrystalReportViewer1.ReportSource.FormatEngine.GetLastPageNumber(New ReportPageRequestContext)

            PrintDialog1.PrinterSettings.MaximumPage = make_page
            PrintDialog1.PrinterSettings.MinimumPage = 1
            PrintDialog1.PrinterSettings.FromPage = PrintDialog1.PrinterSettings.MinimumPage
            PrintDialog1.PrinterSettings.ToPage = PrintDialog1.PrinterSettings.MaximumPage
            PrintDialog1.PrintToFile = False
            PrintDialog1.AllowSelection = True
            PrintDialog1.AllowSomePages = True

            PrintDialog1.PrinterSettings.Copies = 1
            PrintDialog1.ShowHelp = True
            PrintDialog1.UseEXDialog = True


            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Application.DoEvents()
                CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                Try
                    ' A failure while copying the dialog settings back is ignored, and printing
                    ' still goes ahead on the chosen printer with the requested copies and page
                    ' range.
                    CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)
                Catch ex As Exception

                End Try
                CrystalReportViewer1.ReportSource.PrintToPrinter(PrintDialog1.PrinterSettings.Copies, PrintDialog1.PrinterSettings.Collate, PrintDialog1.PrinterSettings.FromPage, PrintDialog1.PrinterSettings.ToPage)
            End If
        Finally
            ' The dialog is disposed whether printing succeeds, is cancelled or throws.
            PrintDialog1.Dispose()
        End Try
    End Sub

    '閉じるボタン
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '印刷ボタン
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click

        Call ue_print()

    End Sub

    '検索ボタン
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_preview()
    End Sub

    '最初ボタン
    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click
        CrystalReportViewer1.ShowFirstPage()
    End Sub

    '前へボタン
    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        CrystalReportViewer1.ShowPreviousPage()
    End Sub

    '次へボタン
    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        CrystalReportViewer1.ShowNextPage()
    End Sub

    '最後ボタン
    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        CrystalReportViewer1.ShowLastPage()
    End Sub

    '倍率ボタン
    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        'ダイアログからズーム値を取得
        Dim dlg As New cmn.Frm_Zoom
        dlg.ShowDialog()
        'ズーム適用
        CrystalReportViewer1.Zoom(dlg.ii_zoom)
        dlg.Dispose()
    End Sub


    Private Sub rb_list_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' CheckedChanged fires on both radio buttons when the choice switches, so only the newly
        ' checked one rebuilds the preview, and it does so once per switch.
        If rb_list.Checked = False Then
            Exit Sub
        End If

        ue_preview()

    End Sub

    Private Sub rb_cal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If rb_cal.Checked = False Then
            Exit Sub
        End If

        ue_preview()

    End Sub

End Class
