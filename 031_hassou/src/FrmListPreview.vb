' Hosts a Crystal Reports viewer where the user sets a date range, picks a filter with the radio
' buttons, edits slip remarks and the is_nohindt text, and prints the report. On load it wires
' Enter-key focus movement, fills the date boxes, sets is_nohindt and dmfflg from list_name and
' the program folder, and then calls ue_preview. ue_preview is called again by cb_search and after
' each accepted settings dialog. Remarks accepted in a dialog go through UpdTempBiko before
' ue_preview, which writes them to the Buy rows picked by the company code, denno and dt. The
' shared ClsGloval object arrives through the plugin interface's SetValue and supplies the company
' code and the season date used here.
Option Explicit On
Imports cmn.Report
Imports CrystalDecisions.Shared
Imports System.Text
Imports cmn.modMSSSql
Imports cmn.CommonConst
Imports print.AdvancePrinterSetting
Imports KogutiPrint.KoguchiPrinter
Imports KogutiPrint.KoguchiPrinter.BoxPrinter
Imports KogutiPrint.KoguchiPrinter.ZipPrinter
Imports KogutiPrint.CustomerPrinter
Imports KogutiPrint.AtenaPrinter
Imports KogutiPrint.ShiireRequest

Partial Public Class FrmListPreview
    Implements cls.If_plugin
    ''' <summary>
    ''' Chooses per-list behaviour: "ryosyusyo" keeps the is_nohindt set by the caller at load,
    ''' "YoteiList" stops the radio buttons from relabelling Label1, and the value is handed in to
    ''' the print settings dialog.
    ''' </summary>
    Public list_name As String
    ''' <summary>
    ''' Becomes the window caption in the Load handler.
    ''' </summary>
    Public w_title As String
    Public dt As Date
    Public denno As Long
    Public rowno As Long
    Public ds As New DataSet
    Public is_prtflg As String
    Public idt_s As Date
    Public idt_e As Date
    ''' <summary>
    ''' Starts False and is set once in the Load handler from a file check in the program folder.
    ''' </summary>
    Private dmfflg As Boolean = False
    Public SyukeiKijun As EnumSyukeiKijun = EnumSyukeiKijun.Syohin
    Private is_biko1 As String
    Private is_biko2 As String
    Private is_biko3 As String
    Private is_biko4 As String
    ''' <summary>
    ''' Set to today as yyyy/MM/dd at load unless list_name is "ryosyusyo". It is exchanged with the
    ''' print settings dialog in cb_nohindt_Click.
    ''' </summary>
    Public is_nohindt As String
    ''' <summary>
    ''' Starts at 0. cb_nohindt_Click passes it to the print settings dialog and takes back the
    ''' dialog's value on OK.
    ''' </summary>
    Private ii_atena As Integer = 0
    ''' <summary>
    ''' Returns the same ClsGloval object that SetValue stored, so the host sees any change made to
    ''' it through this form.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' CType raises InvalidCastException if val is not a cls.Cls_GlovalValiable. The ByRef argument
    ''' itself is never reassigned.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
    '--------------------------------------------------------
    'フォームクロジング
    '概要:
    '引数:
    '戻値:
    Private Sub Frm_seikyu_meisai_FormClosing(sender As Object, _
                                              e As FormClosingEventArgs) _
                                              Handles MyBase.FormClosing
        ' ReportSource is typed Object, so Close and Dispose are late-bound calls. Each call has
        ' its own Try, so a failure in Close still lets Dispose run. A failure can happen, for
        ' example, when ReportSource is Nothing. All errors are ignored, so closing the form is
        ' never blocked.
        Try
            Me.CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception

        End Try
        Try
            Me.CrystalReportViewer1.ReportSource.dispose()
        Catch ex As Exception

        End Try
    End Sub

    '------------------------------------------------------------
    'フォームロード
    '概要:
    '引数:
    '戻値:
    Private Sub FrmListPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '全画面
        Me.WindowState = FormWindowState.Maximized
        Me.Text = w_title

        'イベント追加
        Dim obj As Object
        Dim objTypeName As String

        'エンターキーイベント追加
        For Each obj In Me.Panel2.Controls
            ' Only direct children of Panel2 are visited, and they are matched by runtime type
            ' name. Only a control whose class is named exactly ExTextBox gets the Enter handler.
            ' The cast to TextBox is what exposes its KeyPress event.
            objTypeName = obj.GetType().Name
            Select Case objTypeName
                Case "ExTextBox"
                    AddHandler CType(obj, System.Windows.Forms.TextBox).KeyPress, AddressOf Me.conKeyPress
                Case Else
            End Select
        Next

        ' Same wiring for radio buttons placed directly in GroupBox1, so Enter also moves focus
        ' out of the filter choice.
        For Each obj In Me.GroupBox1.Controls
            objTypeName = obj.GetType().Name
            Select Case objTypeName
                Case "RadioButton"
                    AddHandler CType(obj, System.Windows.Forms.RadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else
            End Select
        Next

        Dim date_s As Date
        Dim date_e As Date
        ' For a Date, Nothing is the default value, so this tests whether a season date has been
        ' set. If so, the range starts on the first day of that month. For example, a season date
        ' in month 7 gives that year followed by /07/01.
        If ClsGloval.gdt_season <> Nothing Then
            date_s = Date.Parse(ClsGloval.gdt_season.Date.Year.ToString + "/" + ClsGloval.gdt_season.Date.Month.ToString("00") + "/01")
        Else
            ' Without a season date, the range starts at a fixed date.
            date_s = Date.Parse("2005/04/01").Date
        End If
        date_e = Date.Today.Date
        ' A Date is assigned to Text through implicit conversion, so the box shows the current
        ' culture's date format. The calendar callbacks write yyyy/MM/dd text instead.
        Me.txt_dts.Text = date_s
        ' Today's parts are joined as yyyy/MM/dd and parsed back into a Date, so the box ends up
        ' holding today in the same culture format as the start box.
        Me.txt_dte.Text = Date.Parse(date_e.Year.ToString + "/" + date_e.Month.ToString("00") + "/" + date_e.Day.ToString("00"))


        ' For "ryosyusyo" the value set by the caller is left as it is. Every other list starts
        ' with today's date.
        If Me.list_name = "ryosyusyo" Then
        Else
            Me.is_nohindt = Date.Today.ToString("yyyy/MM/dd")
        End If
        Try
            ' dmfflg becomes True only when DMF.dll exists in the application's folder. An
            ' exception from the file check counts as not found.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\DMF.dll") Then
                dmfflg = True
            Else
                dmfflg = False
            End If
        Catch ex As Exception
            dmfflg = False
        End Try

        ' ue_preview is called only after the date boxes, is_nohindt and dmfflg have been set
        ' above. Focus then goes to rb_hassou.
        ue_preview()

        Me.rb_hassou.Focus()

    End Sub
    '----------------------------------------------------------------------
    'キーイベント時
    '概要:
    '引数:
    '戻値: 
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter moves focus to the next tab-stop control. The SelectNextControl flags are forward,
        ' tab stops only, nested controls included and wrap-around. If focus lands on an
        ' ExTextBox, its text is selected so that typing replaces it. e.Handled is not set, so the
        ' key still reaches the control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim selret As Boolean
            selret = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim objectTypeName As String
            objectTypeName = Me.ActiveControl.GetType().Name
            Select Case objectTypeName
                Case "ExTextBox"
                    CType(Me.ActiveControl, ExTextBoxs.ExTextBox).SelectAll()
            End Select
        End If
    End Sub

    '------------------------------------------------------------------
    '印刷
    '概要:
    '引数:
    '戻値:
    Private Sub ue_print()

        ' Shows a print dialog pre-filled from the report's print options, then prints the pages
        ' and copies the user chose. The dialog is disposed in Finally. An exception outside the
        ' inner Try still propagates to cb_print_Click after that.
        Dim cd As New PrintDialog

        Try
            'プリンタオブジェクトの生成
            cd.PrinterSettings = New System.Drawing.Printing.PrinterSettings

            ' メソッドにPrinterSettingsを渡し、プリンタ情報を設定
            Me.CrystalReportViewer1.ReportSource.PrintOptions.Copyto(cd.PrinterSettings, cd.PrinterSettings.DefaultPageSettings)

            ' The page range is set to SomePages with From and To covering every page, so the
            ' dialog opens on the full range. For example, a 12-page report gives MinimumPage 1,
            ' MaximumPage 12, FromPage 1 and ToPage 12. A user entry of 3-5 then prints pages 3 to
            ' 5.
            cd.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
            ' GetLastPageNumber with a new ReportPageRequestContext asks the report's format
            ' engine for its page count. That count bounds the page numbers the dialog accepts.
            Dim ii_tate As Integer = Me.CrystalReportViewer1.ReportSource.FormatEngine().GetLastPageNumber(New ReportPageRequestContext)
            cd.PrinterSettings.MaximumPage = ii_tate
            cd.PrinterSettings.MinimumPage = 1
            cd.PrinterSettings.FromPage = cd.PrinterSettings.MinimumPage
            cd.PrinterSettings.ToPage = cd.PrinterSettings.MaximumPage


            'ファイルに出力のチェックボックス表示
            cd.PrintToFile = False

            'ページ指定ボタン表示
            cd.AllowSelection = True

            ' Enables the page-range entry whose bounds were set above.
            cd.AllowSomePages = True


            'ダイアログで選択された部数分印刷する
            cd.PrinterSettings.Copies = 1

            'ヘルプボタンを表示
            cd.ShowHelp = True

            '新しいダイアログで表示
            cd.UseEXDialog = True

            'ダイアログを開く
            If cd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' IE7フリーズ回避
                System.Windows.Forms.Application.DoEvents()

                ' プリンタ名を設定
                Me.CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = cd.PrinterSettings.PrinterName
                ' The printer name was already set on PrintOptions just before this block. If
                ' copying the settings back or setting the client document's printer name fails,
                ' the error is ignored and printing still goes to that printer.
                Try
                    Me.CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(cd.PrinterSettings, cd.PrinterSettings.DefaultPageSettings)
                    Me.CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions().PrinterName = cd.PrinterSettings.PrinterName
                Catch ex As Exception

                End Try

                ' Uses the dialog's copies, collation and page bounds. With the default range
                ' these are 1 and the last page number.
                Me.CrystalReportViewer1.ReportSource.PrintToPrinter(cd.PrinterSettings.Copies, cd.PrinterSettings.Collate, cd.PrinterSettings.FromPage, cd.PrinterSettings.ToPage)


            End If
        Finally
            cd.Dispose()
        End Try

    End Sub
    '------------------------------------------------------------
    '納品メール用納品明細データ
    '概要:
    '引数:
    '戻値:
    Private Function ue_queryNohinMeisai() As String
        ' Builds, as text, one query over Buy, v_syohin_detail and buy_detail_utiwake for the slip
        ' selected by denno, dt and the company code. Four UNION ALL branches share the same 50
        ' columns. Branches with union_no 1 take the lines of v_syohin_detail, and branches with
        ' union_no 2 take the matching buy_detail_utiwake rows. pagenum 1 and 2 output the whole
        ' set twice.
        Dim ls_sql As New StringBuilder

        ' The whole result takes its column names from this first branch, while the later branches
        ' are matched only by position. Every branch must therefore keep the same 50 columns in
        ' the same order with compatible types, and the ORDER BY numbers depend on that order.
        ls_sql.AppendLine("  SELECT 1 as union_no,")
        ls_sql.AppendLine("			1 as pagenum,")
        ls_sql.AppendLine("			Buy.Denno,  ")
        ls_sql.AppendLine("Buy.den_toroku_dt, ")
        ls_sql.AppendLine("         Buy.Customer_name irai_name,  ")
        ls_sql.AppendLine("			Buy.Customer_name2 irai_kaisya, ")
        ls_sql.AppendLine("			Buy.Customer_add1 irai_add1,   ")
        ls_sql.AppendLine("         Buy.Customer_add2 irai_add2,   ")
        ls_sql.AppendLine("         Buy.Customer_add3 irai_add3,")
        ls_sql.AppendLine("			Buy.Customer_zip irai_zip,")
        ls_sql.AppendLine("			buy.customer_id irai_id,")
        ls_sql.AppendLine("			buy.customer_tel irai_tel,")
        ls_sql.AppendLine("         Buy.Customer_nyukin,   ")
        ls_sql.AppendLine("         Buy.Customer_hurikomi,   ")
        ls_sql.AppendLine("         Buy.Nyukin_Status,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_id todoke_id,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_name todoke_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add1 todoke_add1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add2 todoke_add2,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add3 todoke_add3,   ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_name1 syohin_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_su1 as suryo,  ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_amount1 as amount,   ")
        ls_sql.AppendLine("			v_syohin_detail.Syohin_TANKA1 as tanka,")
        ls_sql.AppendLine("         v_syohin_detail.kibo_hi,   ")
        ls_sql.AppendLine("         DenType.denname,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosiprn,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosi,   ")
        ' keisyo codes 001, 002 and 003 become the honorific suffixes 様, 御中 and 先生. Any other
        ' code, or NULL, falls to ELSE and gives an empty string.
        ls_sql.AppendLine("         case Buy.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end as irai_keisyo,   ")
        ls_sql.AppendLine("         m_noshi.noshi_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.row_no,")
        ls_sql.AppendLine("			v_syohin_detail.sort_no,")
        ls_sql.AppendLine("			'1' as flg,   ")
        ls_sql.AppendLine("         v_syohin_detail.haitatsu_kibo_dt,")
        ls_sql.AppendLine("			m_company.company_cd,   ")
        ls_sql.AppendLine("         m_company.company_name,   ")
        ls_sql.AppendLine("         m_company.company_zip,   ")
        ls_sql.AppendLine("         m_company.company_add1,   ")
        ls_sql.AppendLine("         m_company.company_add2,   ")
        ls_sql.AppendLine("         m_company.company_tel,   ")
        ls_sql.AppendLine("         m_company.company_fax,   ")
        ls_sql.AppendLine("			m_company.daihyo_name  ,")
        ls_sql.AppendLine("			v_syohin_detail.Soryo,")
        ls_sql.AppendLine("			v_syohin_detail.kbn,")
        ' This branch has no source for juryo, tani or narabi, so it fills them with constants.
        ' The cast gives tani an nvarchar(50) value rather than a bare literal.
        ls_sql.AppendLine("			0.00 juryo,")
        ls_sql.AppendLine("			cast( '' as nvarchar(50) ) tani,")
        ls_sql.AppendLine("			v_syohin_detail.customer_name2 todoke_kaisya,")
        ls_sql.AppendLine("			v_syohin_detail.customer_zip todoke_zip,")
        ls_sql.AppendLine("			case v_syohin_detail.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end todoke_keisyo,")
        ls_sql.AppendLine("			0 narabi")
        ' DenType and m_noshi are left joins, so a missing slip type or noshi code leaves denname
        ' or noshi_name NULL instead of dropping the line.
        ls_sql.AppendLine("    FROM v_syohin_detail LEFT OUTER JOIN DenType ON v_syohin_detail.dentype = DenType.dentype and v_syohin_detail.company_cd = dentype.company_cd ")
        ls_sql.AppendLine(" LEFT OUTER JOIN m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd and v_syohin_detail.company_cd = m_noshi.company_cd,   ")
        ls_sql.AppendLine("         Buy LEFT OUTER JOIN CUSTOMER ON BUY.SEIKYU_CD = CUSTOMER.CUSTOMER_ID AND BUY.COMPANY_CD = CUSTOMER.COMPANY_CD")
        ' m_company has no join condition. It is limited only by the company_cd = :com filter
        ' below, so the company columns are repeated on every row.
        ls_sql.AppendLine(", m_company  ")
        ls_sql.AppendLine("   WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( Buy.company_cd = v_syohin_detail.company_cd )and  ")
        ' :denno, :hiduke and :com are placeholders replaced in the text before the query is
        ' returned. They are not bound parameters.
        ls_sql.AppendLine("         ( ( Buy.Denno = :denno ) and")
        ls_sql.AppendLine("		   ( Buy.den_toroku_dt = :hiduke ) and")
        ls_sql.AppendLine("			( Buy.company_cd = :com ) and ")
        ls_sql.AppendLine("			( m_company.company_cd = :com) ) ")
        ls_sql.AppendLine("UNION ALL")
        ' Second branch, for breakdown rows. Each buy_detail_utiwake row that matches a detail
        ' line on Denno, date, company, row_no, sort_no and kbn is output with a full-width space
        ' before its name, amount 0 and Soryo 0. Its narabi_jun supplies the last column.
        ls_sql.AppendLine("SELECT 2 as union_no,")
        ls_sql.AppendLine("			1 as pagenum,")
        ls_sql.AppendLine("			Buy.Denno,  ")
        ls_sql.AppendLine("Buy.den_toroku_dt, ")
        ls_sql.AppendLine("         Buy.Customer_name,  ")
        ls_sql.AppendLine("			Buy.Customer_name2, ")
        ls_sql.AppendLine("			Buy.Customer_add1,   ")
        ls_sql.AppendLine("         Buy.Customer_add2,   ")
        ls_sql.AppendLine("         Buy.Customer_add3 ,")
        ls_sql.AppendLine("			Buy.Customer_zip,")
        ls_sql.AppendLine("			buy.customer_id,")
        ls_sql.AppendLine("			buy.customer_tel,")
        ls_sql.AppendLine("         Buy.Customer_nyukin,   ")
        ls_sql.AppendLine("         Buy.Customer_hurikomi,   ")
        ls_sql.AppendLine("         Buy.Nyukin_Status,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_id,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add2,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add3,   ")
        ls_sql.AppendLine("         '　' + buy_detail_utiwake.Syohin_name,   ")
        ls_sql.AppendLine("         buy_detail_utiwake.Syohin_su,   ")
        ls_sql.AppendLine("         0 as amount,   ")
        ls_sql.AppendLine("			buy_detail_utiwake.syohin_tanka,")
        ls_sql.AppendLine("         v_syohin_detail.kibo_hi,   ")
        ls_sql.AppendLine("         DenType.denname,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosiprn,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosi,   ")
        ls_sql.AppendLine("         case Buy.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,   ")
        ls_sql.AppendLine("         m_noshi.noshi_name,   ")
        ls_sql.AppendLine("         buy_detail_utiwake.row_no,")
        ls_sql.AppendLine("			buy_detail_utiwake.sort_no,")
        ls_sql.AppendLine("			'1' as flg,   ")
        ls_sql.AppendLine("         v_syohin_detail.haitatsu_kibo_dt,")
        ls_sql.AppendLine("			m_company.company_cd,   ")
        ls_sql.AppendLine("         m_company.company_name,   ")
        ls_sql.AppendLine("         m_company.company_zip,   ")
        ls_sql.AppendLine("         m_company.company_add1,   ")
        ls_sql.AppendLine("         m_company.company_add2,   ")
        ls_sql.AppendLine("         m_company.company_tel,   ")
        ls_sql.AppendLine("         m_company.company_fax,   ")
        ls_sql.AppendLine("			m_company.daihyo_name  ,")
        ls_sql.AppendLine("			0,")
        ls_sql.AppendLine("			buy_detail_utiwake.kbn,")
        ls_sql.AppendLine("			buy_detail_utiwake.juryo,")
        ls_sql.AppendLine("			buy_detail_utiwake.tani,")
        ls_sql.AppendLine("			v_syohin_detail.customer_name2,")
        ls_sql.AppendLine("			v_syohin_detail.customer_zip,")
        ls_sql.AppendLine("			case v_syohin_detail.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,")
        ls_sql.AppendLine("			buy_detail_utiwake.narabi_jun")
        ls_sql.AppendLine("    FROM v_syohin_detail LEFT OUTER JOIN DenType ON v_syohin_detail.dentype = DenType.dentype and v_syohin_detail.company_cd = dentype.company_cd ")
        ls_sql.AppendLine(" LEFT OUTER JOIN m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd and v_syohin_detail.company_cd = m_noshi.company_cd,   ")
        ls_sql.AppendLine("         Buy LEFT OUTER JOIN CUSTOMER ON BUY.SEIKYU_CD = CUSTOMER.CUSTOMER_ID AND BUY.COMPANY_CD = CUSTOMER.COMPANY_CD")
        ' buy_detail_utiwake is an inner comma join, so only detail lines that have breakdown rows
        ' produce output in this branch.
        ls_sql.AppendLine(", m_company  ,buy_detail_utiwake")
        ls_sql.AppendLine("   WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( Buy.company_cd = v_syohin_detail.company_cd )and ")
        ls_sql.AppendLine("			( buy_detail_utiwake.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( buy_detail_utiwake.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( buy_detail_utiwake.company_cd = v_syohin_detail.company_cd )and  ")
        ls_sql.AppendLine("			( buy_detail_utiwake.row_no = v_syohin_detail.row_no ) and")
        ls_sql.AppendLine("			( buy_detail_utiwake.sort_no = v_syohin_detail.sort_no ) and")
        ls_sql.AppendLine("			( buy_detail_utiwake.kbn = v_syohin_detail.kbn ) and")
        ls_sql.AppendLine("         ( ( Buy.Denno = :denno ) and")
        ls_sql.AppendLine("		   ( Buy.den_toroku_dt = :hiduke ) and")
        ls_sql.AppendLine("			( Buy.company_cd = :com ) and ")
        ls_sql.AppendLine("			( m_company.company_cd = :com) ) ")
        ls_sql.AppendLine("UNION ALL")
        ' Third branch, a copy of the first with pagenum 2 and flg '2'. It gives a second set of
        ' the same lines.
        ls_sql.AppendLine("  SELECT 1 as union_no,")
        ls_sql.AppendLine("			2 as pagenum,")
        ls_sql.AppendLine("			Buy.Denno,    ")
        ls_sql.AppendLine("Buy.den_toroku_dt,  ")
        ls_sql.AppendLine("         Buy.Customer_name,   ")
        ls_sql.AppendLine("			Buy.Customer_name2, ")
        ls_sql.AppendLine("			Buy.Customer_add1,   ")
        ls_sql.AppendLine("         Buy.Customer_add2,   ")
        ls_sql.AppendLine("         Buy.Customer_add3 ,")
        ls_sql.AppendLine("			Buy.Customer_zip,")
        ls_sql.AppendLine("			buy.customer_id,")
        ls_sql.AppendLine("			buy.customer_tel,")
        ls_sql.AppendLine("         Buy.Customer_nyukin,   ")
        ls_sql.AppendLine("         Buy.Customer_hurikomi,   ")
        ls_sql.AppendLine("         Buy.Nyukin_Status,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_id,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add2,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add3,   ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_name1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_su1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Syohin_amount1,   ")
        ls_sql.AppendLine("			v_syohin_detail.Syohin_TANKA1,  ")
        ls_sql.AppendLine("         v_syohin_detail.kibo_hi,   ")
        ls_sql.AppendLine("         DenType.denname,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosiprn,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosi,   ")
        ls_sql.AppendLine("         case Buy.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,   ")
        ls_sql.AppendLine("         m_noshi.noshi_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.row_no,")
        ls_sql.AppendLine("			v_syohin_detail.sort_no,")
        ls_sql.AppendLine("			'2' as flg,")
        ls_sql.AppendLine("			v_syohin_detail.haitatsu_kibo_dt,")
        ls_sql.AppendLine("			m_company.company_cd,   ")
        ls_sql.AppendLine("         m_company.company_name,   ")
        ls_sql.AppendLine("         m_company.company_zip,   ")
        ls_sql.AppendLine("         m_company.company_add1,   ")
        ls_sql.AppendLine("         m_company.company_add2,   ")
        ls_sql.AppendLine("         m_company.company_tel,   ")
        ls_sql.AppendLine("         m_company.company_fax,   ")
        ls_sql.AppendLine("			m_company.daihyo_name  ,")
        ls_sql.AppendLine("			v_syohin_detail.Soryo,")
        ls_sql.AppendLine("			v_syohin_detail.kbn,")
        ls_sql.AppendLine("			0.00,")
        ls_sql.AppendLine("			'',")
        ls_sql.AppendLine("			v_syohin_detail.customer_name2,")
        ls_sql.AppendLine("			v_syohin_detail.customer_zip,")
        ls_sql.AppendLine("			case v_syohin_detail.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,")
        ls_sql.AppendLine("			0")
        ls_sql.AppendLine("    FROM v_syohin_detail LEFT OUTER JOIN DenType ON v_syohin_detail.dentype = DenType.dentype and v_syohin_detail.company_cd = dentype.company_cd ")
        ls_sql.AppendLine(" LEFT OUTER JOIN m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd and v_syohin_detail.company_cd = m_noshi.company_cd,   ")
        ls_sql.AppendLine("         Buy LEFT OUTER JOIN CUSTOMER ON BUY.SEIKYU_CD = CUSTOMER.CUSTOMER_ID AND BUY.COMPANY_CD = CUSTOMER.COMPANY_CD")
        ls_sql.AppendLine(", m_company  ")
        ls_sql.AppendLine("   WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( Buy.company_cd = v_syohin_detail.company_cd )and  ")
        ls_sql.AppendLine("         ( ( Buy.Denno = :denno ) and")
        ls_sql.AppendLine("		   ( Buy.den_toroku_dt = :hiduke ) and")
        ls_sql.AppendLine("			( Buy.company_cd = :com ) and ")
        ls_sql.AppendLine("			( m_company.company_cd = :com) ) ")
        ls_sql.AppendLine("UNION ALL")
        ls_sql.AppendLine("  ")
        ' Fourth branch, a copy of the breakdown rows for pagenum 2. Unlike the third branch, its
        ' flg stays '1'.
        ls_sql.AppendLine("SELECT 2 as union_no,")
        ls_sql.AppendLine("			2 as pagenum,")
        ls_sql.AppendLine("			Buy.Denno,  ")
        ls_sql.AppendLine("Buy.den_toroku_dt, ")
        ls_sql.AppendLine("         Buy.Customer_name,  ")
        ls_sql.AppendLine("			Buy.Customer_name2, ")
        ls_sql.AppendLine("			Buy.Customer_add1,   ")
        ls_sql.AppendLine("         Buy.Customer_add2,   ")
        ls_sql.AppendLine("         Buy.Customer_add3 ,")
        ls_sql.AppendLine("			Buy.Customer_zip,")
        ls_sql.AppendLine("			buy.customer_id,")
        ls_sql.AppendLine("			buy.customer_tel,")
        ls_sql.AppendLine("         Buy.Customer_nyukin,   ")
        ls_sql.AppendLine("         Buy.Customer_hurikomi,   ")
        ls_sql.AppendLine("         Buy.Nyukin_Status,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_id,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_name,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add1,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add2,   ")
        ls_sql.AppendLine("         v_syohin_detail.Customer_add3,   ")
        ls_sql.AppendLine("         '　' + buy_detail_utiwake.Syohin_name,   ")
        ls_sql.AppendLine("         buy_detail_utiwake.Syohin_su,   ")
        ls_sql.AppendLine("         0 as amount,   ")
        ls_sql.AppendLine("			buy_detail_utiwake.syohin_tanka,")
        ls_sql.AppendLine("         v_syohin_detail.kibo_hi,   ")
        ls_sql.AppendLine("         DenType.denname,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosiprn,   ")
        ls_sql.AppendLine("         v_syohin_detail.nosi,   ")
        ls_sql.AppendLine("         case Buy.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,   ")
        ls_sql.AppendLine("         m_noshi.noshi_name,   ")
        ls_sql.AppendLine("         buy_detail_utiwake.row_no,")
        ls_sql.AppendLine("			buy_detail_utiwake.sort_no,")
        ls_sql.AppendLine("			'1' as flg,   ")
        ls_sql.AppendLine("         v_syohin_detail.haitatsu_kibo_dt,")
        ls_sql.AppendLine("			m_company.company_cd,   ")
        ls_sql.AppendLine("         m_company.company_name,   ")
        ls_sql.AppendLine("         m_company.company_zip,   ")
        ls_sql.AppendLine("         m_company.company_add1,   ")
        ls_sql.AppendLine("         m_company.company_add2,   ")
        ls_sql.AppendLine("         m_company.company_tel,   ")
        ls_sql.AppendLine("         m_company.company_fax,   ")
        ls_sql.AppendLine("			m_company.daihyo_name  ,")
        ls_sql.AppendLine("			0,")
        ls_sql.AppendLine("			buy_detail_utiwake.kbn,")
        ls_sql.AppendLine("			buy_detail_utiwake.juryo,")
        ls_sql.AppendLine("			buy_detail_utiwake.tani,")
        ls_sql.AppendLine("			v_syohin_detail.customer_name2,")
        ls_sql.AppendLine("			v_syohin_detail.customer_zip,")
        ls_sql.AppendLine("			case v_syohin_detail.keisyo when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end,")
        ls_sql.AppendLine("			buy_detail_utiwake.narabi_jun")
        ls_sql.AppendLine("    FROM v_syohin_detail LEFT OUTER JOIN DenType ON v_syohin_detail.dentype = DenType.dentype and v_syohin_detail.company_cd = dentype.company_cd ")
        ls_sql.AppendLine(" LEFT OUTER JOIN m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd and v_syohin_detail.company_cd = m_noshi.company_cd,   ")
        ls_sql.AppendLine("         Buy LEFT OUTER JOIN CUSTOMER ON BUY.SEIKYU_CD = CUSTOMER.CUSTOMER_ID AND BUY.COMPANY_CD = CUSTOMER.COMPANY_CD")
        ls_sql.AppendLine(", m_company  ,buy_detail_utiwake")
        ls_sql.AppendLine("   WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( Buy.company_cd = v_syohin_detail.company_cd )and ")
        ls_sql.AppendLine("			( buy_detail_utiwake.Denno = v_syohin_detail.Denno ) and  ")
        ls_sql.AppendLine("         ( buy_detail_utiwake.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  ")
        ls_sql.AppendLine("         ( buy_detail_utiwake.company_cd = v_syohin_detail.company_cd )and  ")
        ls_sql.AppendLine("			( buy_detail_utiwake.row_no = v_syohin_detail.row_no ) and")
        ls_sql.AppendLine("			( buy_detail_utiwake.sort_no = v_syohin_detail.sort_no ) and")
        ls_sql.AppendLine("			( buy_detail_utiwake.kbn = v_syohin_detail.kbn ) and")
        ls_sql.AppendLine("         ( ( Buy.Denno = :denno ) and")
        ls_sql.AppendLine("		   ( Buy.den_toroku_dt = :hiduke ) and")
        ls_sql.AppendLine("			( Buy.company_cd = :com ) and ")
        ls_sql.AppendLine("			( m_company.company_cd = :com) ) ")
        ls_sql.AppendLine("")
        ' The ordering is positional: 2 is pagenum, 32 sort_no, 44 kbn, 1 union_no and 50 narabi.
        ' So the whole pagenum 1 set comes before the pagenum 2 set. Within each sort_no and kbn,
        ' the detail line (union_no 1) precedes its breakdown rows, which follow narabi_jun.
        ' row_no takes no part in the order.
        ls_sql.AppendLine("ORDER BY 2, 32, 44, 1, 50")

        ' StringBuilder.Replace changes every occurrence, so both :com marks in each branch get
        ' the quoted company code. :hiduke gets the quoted yyyy/MM/dd date and :denno the bare
        ' number. For example, denno 123 turns Buy.Denno = :denno into Buy.Denno = 123. No
        ' placeholder is a prefix of another, so the order of the three calls does not matter.
        ls_sql.Replace(":com", "'" & ClsGloval.gs_company & "'")
        ls_sql.Replace(":hiduke", "'" & dt.ToString("yyyy/MM/dd") & "'")
        ls_sql.Replace(":denno", denno.ToString)

        Return ls_sql.ToString
    End Function

    '------------------------------------------------------------
    '閉じるボタン
    '概要:
    '引数:
    '戻値:
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Closing raises FormClosing, which closes and disposes the report source.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints whatever report the viewer currently holds. cb_search calls ue_preview again with the
    ''' current settings.
    ''' </summary>
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_preview()
    End Sub

    ''' <summary>
    ''' The four page buttons pass straight through to the viewer's own page navigation.
    ''' </summary>
    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        Me.CrystalReportViewer1.ShowFirstPage()
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        Me.CrystalReportViewer1.ShowPreviousPage()
    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        Me.CrystalReportViewer1.ShowNextPage()
    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        Me.CrystalReportViewer1.ShowLastPage()
    End Sub

    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        ' Frm_Zoom is modal, so ii_zoom is read only after the user closes it. A form shown with
        ' ShowDialog is not disposed on close, so the value can still be read before the explicit
        ' Dispose. It is applied whatever button closed the dialog.
        Dim li_zoom As New cmn.Frm_Zoom
        li_zoom.ShowDialog()
        Me.CrystalReportViewer1.Zoom(li_zoom.ii_zoom)
        li_zoom.Dispose()
    End Sub

    '-----------------------------------------------------------------------
    'カレンダコントロール表示
    '概要:日付設定を行う
    '引数:なし
    '戻値:なし 
    Private Sub cb_calendar_s_Click(sender As Object,
                                  e As EventArgs) Handles cb_calendar_s.Click
        ' Opens the calendar non-modally, 20 pixels below the top-left corner of txt_dts, with the
        ' typed date preselected. Text that CDate cannot convert is ignored, and the calendar
        ' keeps its own default. The picked day comes back through the Click_day event to
        ' setdate_s.
        Dim frm_c As New cmn.Frm_Calendar
        If Me.txt_dts.Text = "" Then
        Else
            Try
                frm_c.idt_selectDate = CDate(Me.txt_dts.Text)
            Catch ex As Exception

            End Try
        End If
        frm_c.Location = Me.txt_dts.PointToScreen(New Point(0, 20))
        AddHandler frm_c.Click_day, AddressOf setdate_s
        frm_c.Show()
    End Sub
    '-----------------------------------------------------------------------
    'カレンダコントロール設定時
    '概要:
    '引数:なし
    '戻値:なし 
    Private Sub setdate_s(ByVal dt As Date)
        ' Writes the picked day in yyyy/MM/dd form, replacing whatever was typed.
        Me.txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    '-----------------------------------------------------------------------
    'カレンダコントロール表示
    '概要:日付設定を行う
    '引数:なし
    '戻値:なし 
    Private Sub cb_calendar_e_Click(sender As Object,
                                  e As EventArgs) Handles cb_calendar_e.Click
        ' Same as the start-date button, but for txt_dte, with setdate_e receiving the picked day.
        Dim frm_c As New cmn.Frm_Calendar
        If Me.txt_dte.Text = "" Then
        Else
            Try
                frm_c.idt_selectDate = CDate(Me.txt_dte.Text)
            Catch ex As Exception

            End Try
        End If
        frm_c.Location = Me.txt_dte.PointToScreen(New Point(0, 20))
        AddHandler frm_c.Click_day, AddressOf setdate_e
        frm_c.Show()
    End Sub
    '-----------------------------------------------------------------------
    'カレンダコントロール設定時
    '概要:
    '引数:なし
    '戻値:なし 
    Private Sub setdate_e(ByVal dt As Date)
        Me.txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, so only
    ''' the newly checked button changes Label1. For "YoteiList" the label is never changed by these
    ''' handlers. This button and rb_mihassou set the label to 受付日:.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        Select Case list_name
            Case "YoteiList"
                Return
        End Select
        If CType(sender, RadioButton).Checked Then
            Label1.Text = "受付日:"
        End If
    End Sub

    Private Sub rb_hassou_CheckedChanged(sender As Object, e As EventArgs) Handles rb_hassou.CheckedChanged
        Select Case list_name
            Case "YoteiList"
                Return
        End Select
        ' Only rb_hassou switches the label to 発送日:.
        If CType(sender, RadioButton).Checked Then
            Label1.Text = "発送日:"
        End If
    End Sub

    Private Sub rb_mihassou_CheckedChanged(sender As Object, e As EventArgs) Handles rb_mihassou.CheckedChanged
        Select Case list_name
            Case "YoteiList"
                Return
        End Select
        If CType(sender, RadioButton).Checked Then
            Label1.Text = "受付日:"
        End If
    End Sub
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '備考欄の設定
    '
    '
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub cb_biko_Click(sender As Object, e As EventArgs) Handles cb_biko.Click
        ChangeBiko()
    End Sub

    ''' <summary>
    ''' Passes the four remarks into Frm_seikyu_biko. Cancel discards the edits. Any other result
    ''' copies the values back, stores them in Buy through UpdTempBiko and then calls ue_preview.
    ''' </summary>
    Private Sub ChangeBiko()
        Dim ofrm_biko As New seikyu.Frm_seikyu_biko
        ofrm_biko.is_biko1 = Me.is_biko1
        ofrm_biko.is_biko2 = Me.is_biko2
        ofrm_biko.is_biko3 = Me.is_biko3
        ofrm_biko.is_biko4 = Me.is_biko4
        ofrm_biko.ShowDialog()

        ' Only Cancel counts as abort; every other DialogResult accepts the edited remarks.
        If ofrm_biko.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
            ofrm_biko.Dispose()
            Return
        End If
        Me.is_biko1 = ofrm_biko.is_biko1
        Me.is_biko2 = ofrm_biko.is_biko2
        Me.is_biko3 = ofrm_biko.is_biko3
        Me.is_biko4 = ofrm_biko.is_biko4
        ofrm_biko.Dispose()
        ' The Buy update runs before ue_preview, so the preview is requested only after the new
        ' remarks are stored.
        Call UpdTempBiko()
        Call ue_preview()
    End Sub

    ''' <summary>
    ''' Sets biko1 to biko4 on the Buy rows that match the company code, denno and dt. The statement
    ''' uses positional ? marks, so the seven names and values must stay in the same order as the
    ''' marks: four remarks, then company, denno and date.
    ''' </summary>
    Private Sub UpdTempBiko()
        Dim ls_sql As String = ""
        Dim ls_param() As String = {"", "", "", "", "", "", ""}
        Dim ls_pcont() As String = {"", "", "", "", "", "", ""}

        ls_sql = "UPDATE buy SET biko1 = ?, " + _
        "biko2 = ?, " + _
        "biko3 = ?, " + _
        "biko4 = ? WHERE company_cd = ? and denno = ? and den_toroku_dt = ?"

        ls_param(0) = "@biko1"
        ls_pcont(0) = Me.is_biko1
        ls_param(1) = "@biko2"
        ls_pcont(1) = Me.is_biko2
        ls_param(2) = "@biko3"
        ls_pcont(2) = Me.is_biko3
        ls_param(3) = "@biko4"
        ls_pcont(3) = Me.is_biko4
        ls_param(4) = "@company_cd"
        ls_pcont(4) = ClsGloval.gs_company
        ls_param(5) = "@denno"
        ' denno is a Long and Me.dt is a Date, and both go into the String array by implicit
        ' conversion. The date therefore becomes culture-formatted text.
        ls_pcont(5) = denno
        ls_param(6) = "@den_toroku_dt"
        ls_pcont(6) = Me.dt
        If ParmExecute(ls_sql, ls_param, ls_pcont, True) = False Then
        End If
    End Sub

    ''' <summary>
    ''' Same round trip as ChangeBiko, but through Frm_print_setting, which also carries is_nohindt,
    ''' ii_atena and list_name. list_name is only passed in. On Cancel nothing changes. Otherwise
    ''' the six edited values are taken back, the remarks are written to Buy by UpdTempBiko, and
    ''' ue_preview runs.
    ''' </summary>
    Private Sub cb_nohindt_Click(sender As Object, e As EventArgs) Handles cb_nohindt.Click
        Dim ofrm As New seikyu.Frm_print_setting
        ofrm.is_nohindt = Me.is_nohindt
        ofrm.is_biko1 = Me.is_biko1
        ofrm.is_biko2 = Me.is_biko2
        ofrm.is_biko3 = Me.is_biko3
        ofrm.is_biko4 = Me.is_biko4
        ofrm.ii_atena = Me.ii_atena
        ofrm.list_name = Me.list_name
        ofrm.ShowDialog()

        If ofrm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            ofrm.Dispose()
            Exit Sub
        End If
        Me.is_nohindt = ofrm.is_nohindt
        Me.is_biko1 = ofrm.is_biko1
        Me.is_biko2 = ofrm.is_biko2
        Me.is_biko3 = ofrm.is_biko3
        Me.is_biko4 = ofrm.is_biko4
        Me.ii_atena = ofrm.ii_atena
        ofrm.Dispose()
        Call UpdTempBiko()
        Call ue_preview()
    End Sub
End Class
