''' <summary>
''' A form that previews and prints one of three Crystal Reports for a date range. The range is
''' entered either as a year with start and end months or as two explicit dates. ue_preview parses
''' the inputs into idt_s and idt_e, which CreateSQL and the table adapter fills both read, and
''' passes the built report to SetReportSource, which puts it in the viewer and releases the
''' previous one. The cbo_print_kbn index picks the report in ue_preview, the SQL branch in
''' CreateSQL and the visible filters in its change handler, so all three must agree on what indexes
''' 0, 1 and 2 mean. ue_print prints whatever report the viewer currently holds, and FormClosing
''' releases it.
''' </summary>
Public Class Frm_task_print

    Public list_name As String
    ''' <summary>
    ''' Set by the caller before the form is shown; it becomes the window caption on Load and the
    ''' viewer's first tab text after each preview.
    ''' </summary>
    Public w_title As String

    ''' <summary>
    ''' The report range. ue_preview writes these and CreateSQL reads them, so they only hold a
    ''' usable range after ue_preview has parsed both ends. If the start parses but the end does
    ''' not, idt_s is new and idt_e keeps its earlier value, though no report is built in that case.
    ''' </summary>
    Private idt_s As Date
    Private idt_e As Date

    ''' <summary>
    ''' ReportSource is typed as Object and called late-bound, so each call sits in its own Try.
    ''' This way a failing Close still lets Dispose run, and a viewer with no report (Nothing)
    ''' throws and is simply ignored.
    ''' </summary>
    Private Sub Frm_seikyu_meisai_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '終了処理
        Try
            '帳票のプロセスをクローズ
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception
        End Try

        Try
            'オブジェクトのメモリー破棄
            CrystalReportViewer1.ReportSource.dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_task_print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.WindowState = FormWindowState.Maximized


        Me.Text = Me.w_title

        ' Controls are matched by the exact runtime type name, so a derived control with a
        ' different type name gets no Enter-key handler. The ExTextBox case is cast to TextBox,
        ' which requires that type to derive from TextBox.
        Dim ctl_pnl As Object
        For Each ctl_pnl In Me.Panel2.Controls
            Select Case ctl_pnl.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(ctl_pnl, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "CheckBox"
                    AddHandler DirectCast(ctl_pnl, CheckBox).KeyPress, AddressOf Me.conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(ctl_pnl, ComboBox).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        ' Same wiring for the date group box, where the radio buttons also get Enter-key
        ' navigation.
        For Each ctl_pnl In Me.gb_hiduke.Controls
            Select Case ctl_pnl.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(ctl_pnl, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    AddHandler DirectCast(ctl_pnl, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        '画面項目の初期化処理
        Dim com_dt As Date = Date.Today.Date

        ' Both month boxes start on the current month, so month mode defaults to a one-month
        ' range; for month 3 both show "03".
        Me.txt_y.Text = com_dt.Year.ToString
        Me.txt_ms.Text = com_dt.Month.ToString("00")
        Me.txt_me.Text = com_dt.Month.ToString("00")
        ' The parsed date is assigned to Text through implicit conversion, so the box shows the
        ' date in the current culture's format, which ue_preview later parses back.
        Me.txt_dts.Text = Date.Parse(com_dt.Year.ToString & "/" & com_dt.Month.ToString("00") & "/01")

        Dim re_last As Date
        ' GetMatujitu fills re_last through its second argument. The Year, Month and Day of the
        ' filled date build the explicit end date text.
        Call cmn.calcCommon.GetMatujitu(com_dt, re_last)

        Me.txt_dte.Text = Date.Parse(re_last.Year.ToString & "/" & re_last.Month.ToString("00") & "/" & re_last.Day.ToString("00"))

        ' Moving the index from -1 to 0 raises cbo_print_kbn_SelectedIndexChanged, which sets the
        ' filter visibility before the first preview runs.
        Me.cbo_print_kbn.SelectedIndex = 0

        ' The first preview is built during Load, so the form opens showing a report for the
        ' default range.
        Call ue_preview()

        Me.rb_dt2.Focus()

    End Sub

    ''' <summary>
    ''' Shared Enter-key handler. Character 13 moves focus to the next control in tab order,
    ''' including nested controls and wrapping at the end. If the new control is a text or masked
    ''' box, its text is then selected so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Dim ii As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If

    End Sub

    Private Sub ue_preview()

        ' Month mode. The start is the first day of txt_ms and the end is the last day of txt_me,
        ' both in the year in txt_y. A parse failure shows the error, focuses the year box and
        ' leaves the viewer unchanged.
        If Me.rb_dt1.Checked = True Then

            Try
                Me.idt_s = Date.Parse(Me.txt_y.Text & "/" & Me.txt_ms.Text & "/01")
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                Me.txt_y.Focus()
                Exit Sub
            End Try

            Try
                Dim ldt_m As Date
                ' The end day comes from the Day of the date that GetMatujitu fills for the first
                ' of the end month. For end month "06", if that Day is 30 the end date text is
                ' year/06/30.
                Call cmn.calcCommon.GetMatujitu(Date.Parse(Me.txt_y.Text & "/" & Me.txt_me.Text & "/01"), ldt_m)
                Me.idt_e = Date.Parse(Me.txt_y.Text & "/" & Me.txt_me.Text & "/" & ldt_m.Day.ToString)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                Me.txt_y.Focus()
                Exit Sub
            End Try

        Else

            ' Explicit mode parses each box on its own, so the focus goes to whichever box failed.
            Try
                Me.idt_s = Date.Parse(Me.txt_dts.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                Me.txt_dts.Focus()
                Exit Sub
            End Try

            Try
                Me.idt_e = Date.Parse(Me.txt_dte.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                Me.txt_dte.Focus()
                Exit Sub
            End Try

        End If

        ' Index 0 is the schedule report, 1 the three-year comparison and 2 the customer response
        ' list; indexes 0 and 2 get their rows from CreateSQL.
        Select Case Me.cbo_print_kbn.SelectedIndex

            Case 0      '予定表
                Dim lds_print As New DataSet
                Dim ls_sql As String = ""

                ls_sql = Me.CreateSQL

                ' When the query fails, the routine exits before SetReportSource, so the previous
                ' report stays in the viewer.
                If cmn.modMSSSql.MySqlSelect(ls_sql, lds_print, True) = False Then
                    Exit Sub
                End If

                Dim rpt_task As New Rpt_task_print

                rpt_task.SetDataSource(lds_print.Tables(0))

                ' Report parameters 0 and 1 receive the range start and end, which the report can
                ' print as its period.
                rpt_task.SetParameterValue(0, Me.idt_s)
                rpt_task.SetParameterValue(1, Me.idt_e)

                rpt_task.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                Call SetReportSource(rpt_task)

            Case 1

                ' The three-year report compares the same range shifted back one and two years.
                ' AddYears clamps a leap day, so an end of Feb 29 becomes Feb 28 in the shifted
                ' years.
                Dim dt_pre As Date = Me.idt_s.AddYears(-1)
                Dim dt_pre2 As Date = Me.idt_e.AddYears(-1)
                Dim dt_pre3 As Date = Me.idt_s.AddYears(-2)
                Dim dt_pre4 As Date = Me.idt_e.AddYears(-2)

                Dim Ta_task_3y_main As New Ds_premiumTableAdapters.t_task_3year_mainTableAdapter
                Dim Ta_task_3y_sub1 As New Ds_premiumTableAdapters.t_task_3year_sub1TableAdapter
                Dim Ta_task_3y_sub2 As New Ds_premiumTableAdapters.t_task_3year_sub2TableAdapter
                Dim Ta_task_3y_sub3 As New Ds_premiumTableAdapters.t_task_3year_sub3TableAdapter

                Dim Ds_prm As New Ds_premium

                Ta_task_3y_main.CommandTimeout = 0
                Ta_task_3y_sub1.CommandTimeout = 0
                Ta_task_3y_sub2.CommandTimeout = 0
                Ta_task_3y_sub3.CommandTimeout = 0

                ' Each adapter's Connection is passed to GetSQLCLIConnection before its Fill,
                ' which runs the queries over that connection.
                cmn.modMSSSql.GetSQLCLIConnection(Ta_task_3y_main.Connection, True)
                cmn.modMSSSql.GetSQLCLIConnection(Ta_task_3y_sub1.Connection, True)
                cmn.modMSSSql.GetSQLCLIConnection(Ta_task_3y_sub2.Connection, True)
                cmn.modMSSSql.GetSQLCLIConnection(Ta_task_3y_sub3.Connection, True)

                ' The main adapter takes the company code first and then all three ranges, while
                ' each sub adapter takes one range followed by the company code. The argument
                ' order differs between the two shapes, so keep it when editing.
                Ta_task_3y_main.Fill(Ds_prm.t_task_3year_main, GlovalValiable.ClsGloval.gs_company, Me.idt_s, Me.idt_e, dt_pre, dt_pre2, dt_pre3, dt_pre4)
                Ta_task_3y_sub1.Fill(Ds_prm.t_task_3year_sub1, Me.idt_s, Me.idt_e, GlovalValiable.ClsGloval.gs_company)
                Ta_task_3y_sub2.Fill(Ds_prm.t_task_3year_sub2, dt_pre, dt_pre2, GlovalValiable.ClsGloval.gs_company)
                Ta_task_3y_sub3.Fill(Ds_prm.t_task_3year_sub3, dt_pre3, dt_pre4, GlovalValiable.ClsGloval.gs_company)

                Dim rpt_task_main As New rpt_task_3year_main

                ' The same dataset goes to the main report and to subreports 0 to 2, and each
                ' report reads its own table from it.
                rpt_task_main.SetDataSource(Ds_prm)

                rpt_task_main.Subreports(0).SetDataSource(Ds_prm)
                rpt_task_main.Subreports(1).SetDataSource(Ds_prm)
                rpt_task_main.Subreports(2).SetDataSource(Ds_prm)

                ' Only the start of each of the three ranges is passed as a parameter; the end
                ' dates reach the report only through the filled tables.
                rpt_task_main.SetParameterValue(0, Me.idt_s)
                rpt_task_main.SetParameterValue(1, dt_pre)
                rpt_task_main.SetParameterValue(2, dt_pre3)

                rpt_task_main.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Call SetReportSource(rpt_task_main)

            Case 2

                ' Same flow as the schedule case; CreateSQL returns the customer response query
                ' here because the combo index is 2.
                Dim lds_print As New DataSet
                Dim ls_sql As String = ""

                ls_sql = Me.CreateSQL

                If cmn.modMSSSql.MySqlSelect(ls_sql, lds_print, True) = False Then
                    Exit Sub
                End If

                Dim rpt_Ct As New rpt_cust_taiou_list

                rpt_Ct.SetDataSource(lds_print.Tables(0))

                rpt_Ct.SetParameterValue(0, Me.idt_s)
                rpt_Ct.SetParameterValue(1, Me.idt_e)

                rpt_Ct.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                Call SetReportSource(rpt_Ct)

        End Select

        ' Searches the viewer's child controls by type name for PageView and then its TabControl,
        ' and renames the first tab to w_title. If those internal controls are not found, the tab
        ' text stays unchanged and nothing fails.
        With Me
            Dim CRV As Control
            For Each CRV In Me.CrystalReportViewer1.Controls
                If CRV.GetType().Name = "PageView" Then
                    Dim pageView As Control
                    For Each pageView In CRV.Controls
                        If pageView.GetType().Name = "TabControl" Then
                            CType(pageView, TabControl).TabPages(0).Text = Me.w_title
                        End If
                    Next
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' The new report is assigned before the old one is closed, so the viewer never points at a
    ''' closed document. On the first call there is no old report and the routine returns early.
    ''' </summary>
    Private Sub SetReportSource(ByVal new_rpt As Object)
        Dim old_rpt As Object = Me.CrystalReportViewer1.ReportSource
        Me.CrystalReportViewer1.ReportSource = new_rpt
        If old_rpt Is Nothing Then Exit Sub
        Try
            old_rpt.Close()
        Catch ex As Exception
        End Try
        Try
            old_rpt.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the report currently in the viewer through a print dialog. The report's own print
    ''' options are copied in to prefill the dialog, and the choices made are copied back before
    ''' printing.
    ''' </summary>
    Private Sub ue_print()

        If Me.CrystalReportViewer1.ReportSource Is Nothing Then Exit Sub

        'プリントダイアログ"print dialog control"
        Dim PrintDialog1 As New PrintDialog

        Try

            PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings

            '現在のプリンタ設定を利用する
            Me.CrystalReportViewer1.ReportSource.PrintOptions.Copyto(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)

            '印刷範囲設定を有効化する
            PrintDialog1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages
            '印刷範囲を指定する
            PrintDialog1.PrinterSettings.MaximumPage = Int16.MaxValue
            ' The page range opens as 1 to Int16.MaxValue with SomePages selected, so the whole
            ' report prints unless the user narrows the range.
            PrintDialog1.PrinterSettings.MinimumPage = 1
            PrintDialog1.PrinterSettings.FromPage = 1
            PrintDialog1.PrinterSettings.ToPage = Int16.MaxValue

            PrintDialog1.PrintToFile = False

            '範囲選択を有効化する
            PrintDialog1.AllowSelection = True

            'ページ指定を有効化する
            PrintDialog1.AllowSomePages = True

            '印刷部数を指定する(Min:0 Max:Int16.MaxValue)
            PrintDialog1.PrinterSettings.Copies = 1

            'ヘルプボタンを表示を有効化する
            PrintDialog1.ShowHelp = True

            'ユーザーガイド形式のUIを利用する
            PrintDialog1.UseEXDialog = True

            'ダイアログを表示して結果を受け取る(OKボタン押下時) 
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                '印刷中も操作を受け付ける
                Application.DoEvents()

                'プリンタ名の設定
                Me.CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName

                ' The chosen settings are pushed back into the report. The printer name is also
                ' set on the ReportClientDocument print options at the next line, and
                ' PrintToPrinter then receives the copies, collation and page range from the
                ' dialog.
                Me.CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)

                Me.CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                'Crystal Reportからプリントアウト
                Me.CrystalReportViewer1.ReportSource.PrintToPrinter( _
                                                                     PrintDialog1.PrinterSettings.Copies, _
                                                                     PrintDialog1.PrinterSettings.Collate, _
                                                                     PrintDialog1.PrinterSettings.FromPage, _
                                                                     PrintDialog1.PrinterSettings.ToPage)
            End If

        Finally

            'プリントダイアログを終了させる
            PrintDialog1.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Both filters are cleared first, so a name typed for one report is not applied to another.
    ''' Each case then shows the filters that the matching branch of CreateSQL uses.
    ''' </summary>
    Private Sub cbo_print_kbn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_print_kbn.SelectedIndexChanged
        Me.chk_taiou.Checked = False
        Me.txt_tanto.Text = ""

        Select Case DirectCast(sender, ComboBox).SelectedIndex
            Case 0
                Me.chk_taiou.Visible = True
                Me.txt_tanto.Visible = True
                Me.Label1.Text = "担当名:"
                Me.Label1.Visible = True
                Me.rb_dt2.Enabled = True
            Case 1
                ' The three-year report only runs in month mode. Checking rb_dt1 raises its
                ' CheckedChanged handler, which enables the month boxes, and disabling rb_dt2
                ' keeps the user from switching back.
                Me.rb_dt1.Checked = True
                Me.rb_dt2.Enabled = False

                Me.chk_taiou.Visible = False
                Me.txt_tanto.Visible = False
                Me.Label1.Visible = False
            Case 2
                Me.chk_taiou.Visible = False
                Me.txt_tanto.Visible = True
                ' For report 2 the same txt_tanto box filters by customer name instead of by
                ' person in charge.
                Me.Label1.Text = "お客様名:"
                Me.Label1.Visible = True
                Me.rb_dt2.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Builds the query text for report indexes 0 and 2 from idt_s, idt_e, the global company code
    ''' and txt_tanto, so ue_preview must set the range before calling it. Dates are written as
    ''' 'yyyy/MM/dd' literals and BETWEEN includes both end days.
    ''' </summary>
    Private Function CreateSQL() As String
        Dim ls_sql As String = ""
        Dim ls_tanto As String = ""
        ' Single quotes are doubled so each value stays inside one SQL string literal.
        Dim ls_company As String = Replace(GlovalValiable.ClsGloval.gs_company, "'", "''")

        ls_tanto = Replace(Me.txt_tanto.Text, "'", "''")

        Select Case Me.cbo_print_kbn.SelectedIndex

            Case 0      '予定表

                ' With chk_taiou checked, task rows and customer response rows are merged by UNION
                ' ALL into six matching columns: date, id or sequence number, comment or content,
                ' person or customer text, completion flag or '', and company name. ORDER BY 1, 2
                ' sorts the merged rows by column position.
                If Me.chk_taiou.Checked = True Then

                    ls_sql = "SELECT t_task.hiduke, t_task.id, t_task.comment, t_task.tanto, " & vbCrLf
                    ls_sql = ls_sql & "t_task.kanryo_flg, m_company.company_name " & vbCrLf
                    ls_sql = ls_sql & "FROM t_task, m_company " & vbCrLf
                    ls_sql = ls_sql & "WHERE (t_task.hiduke BETWEEN '" & Me.idt_s.ToString("yyyy/MM/dd") & "' AND '" & Me.idt_e.ToString("yyyy/MM/dd") & "') AND " & vbCrLf
                    ls_sql = ls_sql & "(t_task.company_cd = '" & ls_company & "') AND (m_company.company_cd = '" & ls_company & "') " & vbCrLf
                    ' This filter is added only to the task half of the union, so response rows
                    ' are listed whatever name is typed.
                    If ls_tanto <> "" Then
                        ls_sql = ls_sql & "AND (t_task.tanto LIKE '%" & ls_tanto & "%') " & vbCrLf
                    End If

                    ls_sql = ls_sql & "UNION ALL " & vbCrLf
                    ls_sql = ls_sql & "SELECT t_taiou_naiyo.taiou_dt, t_taiou_naiyo.seq_no, taiou_naiyo, " & vbCrLf
                    ' The keisyo code picks the honorific appended after the name (for example
                    ' '002' gives '御中'), and any other code adds nothing. CHAR(13) + CHAR(10) puts
                    ' the phone number on a second line of the same column.
                    ls_sql = ls_sql & "Customer.Customer_name + ' ' + case isnull(Customer.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end " & vbCrLf
                    ls_sql = ls_sql & "+ CHAR(13) + CHAR(10) + 'TEL: ' + Customer.Customer_tel, " & vbCrLf
                    ls_sql = ls_sql & "'', m_company.company_name " & vbCrLf
                    ls_sql = ls_sql & "FROM t_taiou_naiyo, Customer, m_company " & vbCrLf
                    ls_sql = ls_sql & "WHERE (t_taiou_naiyo.company_cd = Customer.company_cd) AND " & vbCrLf
                    ls_sql = ls_sql & "(t_taiou_naiyo.Customer_id = Customer.Customer_id) AND " & vbCrLf
                    ls_sql = ls_sql & "(t_taiou_naiyo.taiou_dt BETWEEN '" & Me.idt_s.ToString("yyyy/MM/dd") & "' AND '" & Me.idt_e.ToString("yyyy/MM/dd") & "') AND " & vbCrLf
                    ls_sql = ls_sql & "(m_company.company_cd = '" & ls_company & "') AND (t_taiou_naiyo.company_cd = '" & ls_company & "') " & vbCrLf
                    ls_sql = ls_sql & "ORDER BY 1, 2"
                Else
                    ' Without the checkbox the query returns five columns with no id, although it
                    ' still sorts by t_task.id.
                    ls_sql = "SELECT t_task.hiduke, t_task.comment, t_task.tanto, t_task.kanryo_flg, " & vbCrLf
                    ls_sql = ls_sql & "m_company.company_name FROM t_task, m_company " & vbCrLf
                    ls_sql = ls_sql & "WHERE (t_task.hiduke BETWEEN '" & Me.idt_s.ToString("yyyy/MM/dd") & "' AND '" & Me.idt_e.ToString("yyyy/MM/dd") & "') AND " & vbCrLf
                    ls_sql = ls_sql & "(t_task.company_cd = '" & ls_company & "') AND (m_company.company_cd = '" & ls_company & "') " & vbCrLf
                    If ls_tanto <> "" Then
                        ls_sql = ls_sql & "AND (t_task.tanto LIKE '%" & ls_tanto & "%') " & vbCrLf
                    End If
                    ls_sql = ls_sql & "ORDER BY t_task.hiduke, t_task.id"
                End If

            ' ue_preview fills report index 1 through table adapters and never calls CreateSQL for
            ' it.
            Case 1
                ls_sql = "" & vbCrLf
                ls_sql = ls_sql & "" & vbCrLf

            Case 2
                ' The honorific is built the same way as in the union query and aliased as
                ' Customer_name. Rows are ordered by response date, then by customer kana and
                ' name.
                ls_sql = "SELECT Customer.Customer_name + ' ' + case isnull(Customer.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end as Customer_name, "
                ls_sql = ls_sql & "t_taiou_naiyo.taiou_dt, Customer.Customer_tel, " & vbCrLf
                ls_sql = ls_sql & "t_taiou_naiyo.taiou_naiyo, m_company.company_name " & vbCrLf
                ls_sql = ls_sql & "FROM t_taiou_naiyo, Customer, m_company " & vbCrLf
                ls_sql = ls_sql & "WHERE (t_taiou_naiyo.company_cd = Customer.company_cd) AND " & vbCrLf
                ls_sql = ls_sql & "(t_taiou_naiyo.Customer_id = Customer.Customer_id) AND " & vbCrLf
                ls_sql = ls_sql & "(t_taiou_naiyo.company_cd = '" & ls_company & "') AND " & vbCrLf
                ls_sql = ls_sql & "(t_taiou_naiyo.taiou_dt BETWEEN '" & Me.idt_s.ToString("yyyy/MM/dd") & "' AND '" & Me.idt_e.ToString("yyyy/MM/dd") & "') AND " & vbCrLf
                ls_sql = ls_sql & "(m_company.company_cd = '" & ls_company & "') " & vbCrLf
                If ls_tanto <> "" Then
                    ls_sql = ls_sql & "AND (Customer.Customer_name LIKE '%" & ls_tanto & "%') " & vbCrLf
                End If
                ls_sql = ls_sql & "ORDER BY t_taiou_naiyo.taiou_dt, Customer.Customer_kana, Customer.Customer_name"

        End Select

        Return ls_sql
    End Function

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        Call ue_print()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_preview()
    End Sub

    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click

        Me.CrystalReportViewer1.ShowFirstPage()
    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        Me.CrystalReportViewer1.ShowPreviousPage()
    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        Me.CrystalReportViewer1.ShowNextPage()
    End Sub

    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        Me.CrystalReportViewer1.ShowLastPage()
    End Sub

    ''' <summary>
    ''' The zoom dialog is modal, so ii_zoom is read only after it closes and before it is disposed.
    ''' </summary>
    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        Dim Zoom As New cmn.Frm_Zoom
        Zoom.ShowDialog()
        Me.CrystalReportViewer1.Zoom(Zoom.ii_zoom)
        Zoom.Dispose()
    End Sub

    ''' <summary>
    ''' The handler does not test Checked and runs on both checking and unchecking, switching input
    ''' to the year and month boxes and disabling the explicit date boxes and calendar buttons.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt1.CheckedChanged
        Me.txt_y.Enabled = True
        Me.txt_ms.Enabled = True
        Me.txt_me.Enabled = True
        Me.txt_dts.Enabled = False
        Me.txt_dte.Enabled = False
        Me.cb_calendar_s.Enabled = False
        Me.cb_calendar_e.Enabled = False

    End Sub

    ''' <summary>
    ''' The mirror of rb_dt1_CheckedChanged, enabling the explicit date boxes and calendar buttons.
    ''' </summary>
    Private Sub rb_dt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt2.CheckedChanged
        Me.txt_y.Enabled = False
        Me.txt_ms.Enabled = False
        Me.txt_me.Enabled = False
        Me.txt_dts.Enabled = True
        Me.txt_dte.Enabled = True
        Me.cb_calendar_s.Enabled = True
        Me.cb_calendar_e.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens a new, non-modal calendar on each click. It is preset from the start date box when
    ''' that text parses, otherwise the preset is skipped, and it is placed just under the box using
    ''' screen coordinates. Its Click_day event writes the picked day back through setdate_s.
    ''' </summary>
    Private Sub cb_calendar_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click
        Dim fr_c As New cmn.Frm_Calendar

        If Me.txt_dts.Text <> "" Then
            Try
                fr_c.idt_selectDate = CDate(Me.txt_dts.Text)
            Catch ex As Exception
            End Try
        End If

        fr_c.Location = Me.txt_dts.PointToScreen(New Point(0, 20))
        AddHandler fr_c.Click_day, AddressOf setdate_s
        fr_c.Show()
    End Sub

    ''' <summary>
    ''' Writes the picked date in the same yyyy/MM/dd form that ue_preview parses.
    ''' </summary>
    Private Sub setdate_s(ByVal dt As Date)
        Me.txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as cb_calendar_s_Click, but for the end date box; the result goes through setdate_e.
    ''' </summary>
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click
        Dim fr_c As New cmn.Frm_Calendar

        If Me.txt_dte.Text <> "" Then
            Try
                fr_c.idt_selectDate = CDate(Me.txt_dte.Text)
            Catch ex As Exception
            End Try
        End If

        fr_c.Location = Me.txt_dte.PointToScreen(New Point(0, 20))
        AddHandler fr_c.Click_day, AddressOf setdate_e
        fr_c.Show()
    End Sub

    Private Sub setdate_e(ByVal dt As Date)
        Me.txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub
End Class
