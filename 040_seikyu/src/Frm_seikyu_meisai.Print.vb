' Handles the invoice detail form's close cleanup, its load-time setup and two printing paths. On
' load the form stays hidden while it sets control visibility from the ClsGloval unit flags,
' checks the application directory for marker DLL files to set customisation flags and captions,
' runs InitialSetup and ue_preview, and only then shows itself and attaches its change and focus
' handlers. ue_print sends either the PrintPreviewControl1 document or the Crystal report to a
' printer chosen in PrintDialog1, with page limits taken from the report. ue_toriatukai_print
' reads options from a dialog, queries temp_seikyu and issues one slip per invoice row through
' print.mod_den, then calls ue_update. Closing deletes the temporary invoice rows and then closes
' and disposes the report objects.
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices

Imports GrapeCity.Win.MultiRow
Imports cls

Partial Public Class Frm_seikyu_meisai
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    ''' <summary>
    ''' Lets callers of If_plugin read the shared ClsGloval object; SetValue replaces it, and Load
    ''' reads ClsGloval.ClsUnit from whatever object was set.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub


    ''' <summary>
    ''' Set by CustomizeCheck: True only when MELVILIA.dll exists in the application directory, and
    ''' False if the file check throws.
    ''' </summary>
    Dim MelviliaFlg As Boolean


    '**************************************
    '***      終了イベント            ***
    '**************************************
    Private Sub Frm_seikyu_meisai_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '一時テーブル削除

        DeleteTempSeikyu()

        ' Each close and dispose call has its own Try, so an exception from one, such as a report
        ' that was never loaded, does not stop the later ones; the errors are discarded.
        Try        '一応用心
            rpt_hikae.close()
        Catch ex As Exception

        End Try

        Try        '一応用心
            rpt_hikae.dispose()
        Catch ex As Exception

        End Try

        Try        '一応用心
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception

        End Try

        Try        '一応用心
            CrystalReportViewer1.ReportSource.dispose()
        Catch ex As Exception

        End Try


    End Sub

    '**************************************
    '***      フォームLOADイベント        ***
    '**************************************
    Private Sub Frm_seikyu_meisai_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '******************************************
        '**      Form初期設定      'SeikyuNomalのフォームロードイベント　処理
        '******************************************
        ' 画面初期表示
        Visible = False
        ' The form is kept invisible while it is maximised and populated, and is shown only after
        ' ue_preview has built the first preview.
        WindowState = FormWindowState.Maximized
        Me.Text = w_title
        ' rb_dt_yotei is shown only when the unit's Keikaku flag is True, and rb_dt_hassou only
        ' when Hassou is True.
        If ClsGloval.ClsUnit.Keikaku = True Then
            rb_dt_yotei.Visible = True
        Else
            rb_dt_yotei.Visible = False
        End If
        If ClsGloval.ClsUnit.Hassou = True Then
            rb_dt_hassou.Visible = True
        Else
            rb_dt_hassou.Visible = False
        End If

        ' CustomizeCheck runs before InitialSetup and ue_preview, so the flags and swapped
        ' captions it sets are already in place when those run.
        CustomizeCheck()        '客先カスタマイズ
        InitialSetup()

        ue_preview()

        Visible = True


        ' Handlers are attached only after InitialSetup and the first preview, so values assigned
        ' to these controls during setup do not invoke them.
        AddHandler cbo_seikyu_type.SelectedIndexChanged, AddressOf cbo_seikyu_type_SelectedIndexChanged
        AddHandler rb_title_seikyu.CheckedChanged, AddressOf rb_title_seikyu_CheckedChanged
        AddHandler rb_title_nohin.CheckedChanged, AddressOf rb_title_nohin_CheckedChanged
        AddHandler rb_dt_hassou.CheckedChanged, AddressOf rb_dt_hassou_CheckedChanged
        AddHandler rb_dt_uketuke.CheckedChanged, AddressOf rb_dt_uketuke_CheckedChanged
        AddHandler rb_dt_hihyoji.CheckedChanged, AddressOf rb_dt_hihyoji_CheckedChanged
        AddHandler rb_dt_yotei.CheckedChanged, AddressOf rb_dt_yotei_CheckedChanged
        AddHandler rb_keisyo_on.CheckedChanged, AddressOf rb_keisyo_on_CheckedChanged
        AddHandler rb_keisyo_off.CheckedChanged, AddressOf rb_keisyo_off_CheckedChanged
        AddHandler rb_tel_on.CheckedChanged, AddressOf rb_tel_on_CheckedChanged
        AddHandler rb_tel_off.CheckedChanged, AddressOf rb_tel_off_CheckedChanged

        ' The text boxes react on LostFocus rather than on every keystroke, so their handlers run
        ' once when the user leaves the field.
        AddHandler txt_seikyu_dt.LostFocus, AddressOf txt_seikyu_dt_LostFocus
        AddHandler txt_nebiki.LostFocus, AddressOf txt_nebiki_LostFocus
        AddHandler chk_hikae.CheckedChanged, AddressOf chk_hikae_CheckedChanged
        AddHandler txt_tax_rates.LostFocus, AddressOf txt_tax_rates_LostFocus

        cbo_seikyu_type.Focus()

    End Sub
    ''' <summary>
    ''' Each flag depends only on whether a named DLL exists next to the executable, and any
    ''' exception during a check counts as absent. Order matters: the Draretor check swaps the title
    ''' captions first, and the MELVILIA check below can then overwrite rb_title_nohin again.
    ''' </summary>
    Private Sub CustomizeCheck()

        Try
            Try
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\DraretorNoen.dll") = True Then
                    DraretorFlg = True
                Else
                    DraretorFlg = False
                End If
            Catch ex As Exception
                DraretorFlg = False
            End Try

            ' With DraretorFlg set, rb_title_nohin shows "請求書" and rb_title_seikyu shows "納品請求",
            ' so each caption no longer matches its control's name.
            If DraretorFlg = True Then
                '**5.1.23
                rb_title_nohin.Text = "請求書"
                rb_title_seikyu.Text = "納品請求"

            End If
        Catch ex As Exception

        End Try

        Try    '******forms作成時headを隠す処理

            '*****hassou、送り状作成用に箇所を隠す処理を設定
            Try
                ' cb_hassou is visible only when dordeno.dll exists, and it stays hidden if the
                ' check fails.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dordeno.dll") = True Then
                    cb_hassou.Visible = True
                Else
                    cb_hassou.Visible = False
                End If
            Catch ex As Exception
                cb_hassou.Visible = False
            End Try
        Catch ex As Exception

        End Try

        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MELVILIA.dll") = True Then
                MelviliaFlg = True
            Else
                MelviliaFlg = False
            End If
        Catch ex As Exception
            MelviliaFlg = False
        End Try
        ' This runs after the Draretor check. When both files exist, this caption wins for
        ' rb_title_nohin.
        If MelviliaFlg = True Then
            rb_title_nohin.Text = "合計請求書"
        End If

        Try
            ' DalririaFlg is set here and is not read anywhere else in this file.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dalriria.dll") = True Then
                DalririaFlg = True
            Else
                DalririaFlg = False
            End If
        Catch ex As Exception
            DalririaFlg = False
        End Try
    End Sub
    '**************************************
    '***      印刷処理      　　       ***
    '**************************************
    Private Function ue_print() As Boolean
        ' Upper page bound offered in the print dialog.
        Dim i_max_page As Integer

        ue_print = True

        ' Try has Finally but no Catch, so exceptions reach the caller, while PrintDialog1 is
        ' still disposed on every path.
        Try        '一応用心

            '************************
            '***   プリント設定
            '************************
            ' プリンタ ダイアログボックスの表示
            PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings()

            ' Crystal Report の場合
            If PrintPreviewControl1.Visible = True Then
                ' In preview mode the dialog is bound to the preview's PrintDocument, so the
                ' printer the user picks applies to that document directly; otherwise the report's
                ' current print options are copied into the dialog's settings.
                PrintDialog1.Document = PrintPreviewControl1.Document
                '12        PrintDialog1.ShowDialogは 選択されたプリンタの設定を返す
            Else
                '13        cry.PrintOptions.CopyFromは選択されたプリンタ名情報を別に持っていると予想される
                ' プリンタそのものの情報は不明
                CrystalReportViewer1.ReportSource.PrintOptions.Copyto(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)
            End If

            ' SomePages is set before the page limits, so the dialog opens with the From/To range
            ' filled in below.
            PrintDialog1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages

            '3    crystal cry.PrintOptions.PageNumberにてページ数設定をしていて
            '      ●Preview時は、ext.Document.PrinterSettings.FromPage = ext.Document.PrinterSettings.MinimumPage
            ' Crystal Report の場合
            i_max_page = 999999999
            ' Preview mode keeps the placeholder 999999999 as the maximum. Crystal mode asks the
            ' format engine for the last page, so a 3-page report gives a range of 1 to 3.
            If PrintPreviewControl1.Visible = True Then
            Else
                i_max_page = CrystalReportViewer1.ReportSource.FormatEngine.GetLastPageNumber(New CrystalDecisions.Shared.ReportPageRequestContext)
            End If
            PrintDialog1.PrinterSettings.MaximumPage = i_max_page
            ' Crystal Report の場合
            PrintDialog1.PrinterSettings.MinimumPage = 1
            ' The dialog starts with the full range selected: FromPage is 1 and ToPage is the
            ' maximum computed above.
            PrintDialog1.PrinterSettings.FromPage = PrintDialog1.PrinterSettings.MinimumPage
            PrintDialog1.PrinterSettings.ToPage = PrintDialog1.PrinterSettings.MaximumPage

            PrintDialog1.PrintToFile = False


            '4
            '16    PrintPreviewlControl1.Visible = Trueの場合は     ●Preview時は、dlgPrint.AllowSelection = FalseかつdlgPrint.AllowSomePages = Falseとしている
            ' Printプレビュー の場合
            If PrintPreviewControl1.Visible = True Then
                ' Page and selection choices are turned off for the preview, whose Document.Print
                ' call below takes no page range.
                PrintDialog1.AllowSelection = False
                PrintDialog1.AllowSomePages = False
            Else
                ' Crystal Report の場合
                PrintDialog1.AllowSelection = True '選択 ﾗｼﾞｵﾎﾞﾀﾝを使用可能にする
                PrintDialog1.AllowSomePages = True '選択範囲 ﾗｼﾞｵﾎﾞﾀﾝを使用可能にする
            End If

            ' Copies is reset to 1 each time the dialog opens, so the previous run's count is not
            ' carried over.
            PrintDialog1.PrinterSettings.Copies = 1
            PrintDialog1.ShowHelp = True
            PrintDialog1.UseEXDialog = True


            '11    PrintDialog1.Document = PrintPreviewControl1.Document    1f(PrintPreviewControl1.Visible = Trueの場合)
            '12    PrintDialog1.ShowDialogは 選択されたプリンタの設定を返す
            '13    cry.PrintOptions.CopyFromは選択されたプリンタ名情報を別に持っていると予想される

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' Lets pending window messages, such as repainting the area the dialog covered,
                ' run before the potentially long print call.
                Application.DoEvents()
                '21        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
                If PrintPreviewControl1.Visible = True Then
                    ' Refreshes the preview for the newly chosen printer before its document is
                    ' printed.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Document.Print()
                Else
                    ' The printer name is assigned outside the inner Try, so if CopyFrom or the
                    ' paper source assignment fails, the report still prints to the chosen
                    ' printer.
                    CrystalReportViewer1.ReportSource.PrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName

                    Try
                        CrystalReportViewer1.ReportSource.PrintOptions.CopyFrom(PrintDialog1.PrinterSettings, PrintDialog1.PrinterSettings.DefaultPageSettings)
                        CrystalReportViewer1.ReportSource.ReportClientDocument.PrintOutputController.GetPrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName     '印刷向け
                        CrystalReportViewer1.ReportSource.PrintOptions.CustomPaperSource = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSource        '給紙方向
                    Catch ex As Exception

                    End Try
                    ' Uses the dialog's copies, collate flag and page range; for example, pages 2
                    ' to 3 of a 5-page report with 2 copies prints just those pages twice.
                    CrystalReportViewer1.ReportSource.PrintToPrinter(PrintDialog1.PrinterSettings.Copies, PrintDialog1.PrinterSettings.Collate, PrintDialog1.PrinterSettings.FromPage, PrintDialog1.PrinterSettings.ToPage)

                End If
                '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
                '印刷OK
                ue_print = True
            Else
                ' False tells the caller the user cancelled and nothing was printed.
                ue_print = False

            End If


        Finally
            ' PrintDialog1 is disposed in Finally, whether the user printed, cancelled or an
            ' exception occurred.
            PrintDialog1.Dispose()

        End Try

    End Function
    '**************************************
    '***      送り状レイアウト印刷処理  ***
    '**************************************
    Private Sub ue_toriatukai_print(previewflg As Boolean)

        '"Frm_con_yubintoriatukai"がデフォルトインスタンスで無いため修正しました。　18.07.30
        Dim hd_frm As Frm_con_yubintoriatukai = New Frm_con_yubintoriatukai()


        ' Options read back from Frm_con_yubintoriatukai: bln_custno and bln_seikyuno decide
        ' whether the customer and invoice numbers are printed, bln_kigen whether kigen is
        ' printed, tusin is the comment, and bln_koza is passed straight to f_get_print_exe.
        Dim bln_koza As Boolean
        Dim bln_custno As Boolean
        Dim tusin As String
        Dim kigen As String
        Dim bln_kigen As Boolean
        Dim bln_seikyuno As Boolean
        Dim strSql As String

        Dim custno As Long
        Dim denno As Long
        Dim seikyugaku As Decimal

        Dim data_set As DataSet

        Dim customer_rec As Cls_customer

        Dim print_title As String

        Dim err_str As String

        '一覧情報の表示
        hd_frm.ShowDialog()

        ' On Cancel the sub exits before writing the ini setting or querying anything.
        If hd_frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            hd_frm.Dispose()


            Exit Sub
        Else

            bln_koza = hd_frm.bln_koza
            bln_custno = hd_frm.bln_custno
            tusin = hd_frm.tusin
            kigen = hd_frm.kigen
            bln_kigen = hd_frm.bln_kigen
            bln_seikyuno = hd_frm.bln_seikyuno

            ' All values are copied out of the dialog before it is disposed.
            hd_frm.Dispose()

        End If


        strSql = ""

        data_set = New DataSet
        seikyugaku = 0.0


        ' The form code passed to f_get_print_exe comes from the exact text of cb_yubin_print, and
        ' the chosen caption is written to the ini file under SEIKYU/toriatukai.
        print_title = "51"

        ' Any text other than the two exact captions falls through to "187" and records "電信払込請求書".
        If cb_yubin_print.Text = "郵便取扱票印刷" Then
            print_title = "51"
            cmn.cmnModule.SetIniFile("SEIKYU", "toriatukai", "郵便取扱票印刷")
        ElseIf cb_yubin_print.Text = "コンビニ収納" Then
            print_title = "210"
            cmn.cmnModule.SetIniFile("SEIKYU", "toriatukai", "コンビニ収納")
        Else
            print_title = "187"
            cmn.cmnModule.SetIniFile("SEIKYU", "toriatukai", "電信払込請求書")
        End If
        '消費税計算方法指定
        Select Case is_type
            ' At this point err_str is the CASE operand in the SQL below. Literal 0 adds tax to
            ' every amount, tax_kbn decides row by row whether a row's value is '0', and literal 1
            ' always takes the ELSE branch without tax.
            Case "15", "16", "17", "18", "19", "21", "22"
                err_str = "0"
            Case "20"
                err_str = "tax_kbn"
            Case Else
                err_str = "1"
        End Select

        ' Example: seikyu_amount 10000, nebiki_amount 500 and tax_rates 0.1 give a tax of 950.000,
        ' rounded by dbo.hasusyori according to hasusyori_kbn. seikyu_amount is 10450 when the
        ' CASE matches '0' and 9500 otherwise; taxamount is computed either way.
        strSql = strSql & "SELECT seikyu_dt, seikyu_cd, seikyu_no, "
        strSql = strSql & "CASE " & err_str & " WHEN '0' THEN seikyu_amount - nebiki_amount + "
        strSql = strSql & "dbo.hasusyori(hasusyori_kbn, (CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) * tax_rates) " & vbCrLf
        strSql = strSql & "ELSE seikyu_amount - nebiki_amount END AS seikyu_amount , " & vbCrLf
        strSql = strSql & "dbo.hasusyori(hasusyori_kbn, (CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) * tax_rates) taxamount " & vbCrLf
        strSql = strSql & " FROM temp_seikyu " & vbCrLf
        ' Single quotes in the company code are doubled, and rows are sorted by seikyu_no, so
        ' slips are issued in invoice-number order.
        strSql = strSql & "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        strSql = strSql & "ORDER BY seikyu_no"

        ' If the query fails, the sub returns without printing anything and without calling
        ' ue_update.
        If cmn.modMSSSql.MySqlSelect(strSql, data_set, True) = False Then
            Exit Sub
        End If

        ' With zero rows nothing is printed, but ue_update still runs.
        If data_set.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In data_set.Tables(0).Rows
                ' A null or empty column leaves the variable with the previous row's value, or 0
                ' on the first row, because these variables are declared outside the loop.
                If dr("seikyu_cd").ToString <> Nothing Then
                    custno = dr("seikyu_cd")
                End If
                If dr("seikyu_no").ToString <> Nothing Then
                    denno = dr("seikyu_no")
                End If
                If dr("seikyu_amount").ToString <> Nothing Then
                    seikyugaku = dr("seikyu_amount")
                End If

                ' The records are reset to Nothing for each row, so fields from the previous slip
                ' are not carried over.
                Dim hed_rec As print.str_print = Nothing
                Dim meigai_rec As print.str_print = Nothing
                Dim meisai_rec As print.str_syohin_print = Nothing

                customer_rec = New Cls_customer
                ' If the customer lookup fails, meigai_rec stays empty and the slip is still
                ' issued with the amount.
                If customer_rec.SearchKeyCustomer(custno, ClsGloval.gs_company, Nothing, Nothing) = True Then
                    If bln_custno = True Then
                        ' The number is zero-padded to six digits, so customer 123 prints as
                        ' "000123".
                        meigai_rec.id = custno.ToString("000000")
                    Else
                        meigai_rec.id = ""
                    End If
                    meigai_rec.name1 = customer_rec.Cname
                    meigai_rec.yagou = customer_rec.Cname2
                    meigai_rec.kana = customer_rec.Ckana
                    meigai_rec.zip = customer_rec.Czip
                    meigai_rec.address1 = customer_rec.Cadd1 & customer_rec.Cadd2
                    meigai_rec.address2 = customer_rec.Cadd3
                    meigai_rec.tel = customer_rec.Ctel
                    meigai_rec.fax = customer_rec.Cfax

                    '所長名 付加 4.20.0
                    meigai_rec.keisyo = customer_rec.Ckeisyo
                    ' Maps the stored honorific code to its text; any other code prints no
                    ' honorific.
                    Select Case meigai_rec.keisyo
                        Case "001"
                            meigai_rec.keisyo = "様"
                        Case "002"
                            meigai_rec.keisyo = "御中"
                        Case "003"
                            meigai_rec.keisyo = "先生"
                        Case Else
                            meigai_rec.keisyo = ""
                    End Select

                End If

                ' tanka carries the row's billed total, tax included or not according to the CASE
                ' above, as text.
                meisai_rec.tanka = seikyugaku.ToString

                If bln_seikyuno = True Then
                    meisai_rec.denban = denno.ToString("000000")                         '伝票番号
                Else
                    meisai_rec.denban = ""
                End If
                If bln_kigen = True Then
                    meisai_rec.siharai_kigen = kigen                                     '支払い期限
                Else
                    meisai_rec.siharai_kigen = ""
                End If
                meisai_rec.tusinran_comment = tusin                                  '受信欄コメント

                ' Conversion errors are discarded and leave seikyudt unset; a null date becomes
                ' the default Date value.
                Try
                    If dr("seikyu_dt").ToString <> Nothing Then
                        meisai_rec.seikyudt = CDate(dr("seikyu_dt"))                                        '作成日
                    Else
                        meisai_rec.seikyudt = CDate(Nothing)
                    End If
                Catch ex As Exception

                End Try
                Try
                    meisai_rec.taxamount = dr("taxamount")                                    '消費税金額
                Catch ex As Exception

                End Try


                'プリントタイトル名義
                err_str = print.mod_den.f_get_print_exe(print_title, meigai_rec, hed_rec, meisai_rec, 1, bln_koza, previewflg, ClsGloval.gs_company, Nothing, Nothing, Nothing)     '710.2 sysformシリーズ発行(１ページに２セット発行)
                ' err_str now holds the result of f_get_print_exe. Any result other than "ok"
                ' shows it and exits the whole sub, so later rows are not issued and ue_update is
                ' skipped.
                If err_str <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & err_str, "確認")
                    Exit Sub
                End If

            Next
        End If

        ' Reached only when every row was issued with "ok", or when there were no rows.
        ue_update()
    End Sub

End Class
