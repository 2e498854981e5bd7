' Shows a fax cover sheet built from the rows of ds_fax.FAXSOUHU on an Excel template, with
' paging, zoom, print, save, body editing and sending. At load, PDFFieldSet fills CellReport1 with
' one page per row and hands that document to ViewerControl1, which printing and saving then use.
' Editing through Frm_kakunin writes the new body into every row and rebuilds the preview. Sending
' renders each row again through a separate CellReport into its own PDF and records one
' t_fax_rireki row per PDF in a single transaction. Callers set ds_fax and the public fields
' before the form loads.
Imports AdvanceSoftware.VBReport8

Public Class FrmFaxPreview

    '2016/10/21 予約台帳に移管

    Public list_name As String
    Public w_title As String
    Public is_syocd As String
    Public idt_hiduke As Date
    Public idt_hidukee As Date
    Public ds_fax As New DsList
    Public ds As New DataSet
    ''' <summary>
    ''' Passed into Frm_kakunin and read back from it; if it was True and the dialog clears it, the
    ''' form closes instead of refreshing.
    ''' </summary>
    Public ib_yusenflg As Boolean = False
    ''' <summary>
    ''' Only passed through to Frm_kakunin.
    ''' </summary>
    Public ib_savevisible As Boolean = False
    ''' <summary>
    ''' Receives the body text chosen in Frm_kakunin.
    ''' </summary>
    Public is_honbun As String = ""
    Public meiboid As String
    Public FaxNo As String = ""
    Public SouhuSaki As String = ""
    ''' <summary>
    ''' When True and there is at least one row, PDFFieldSet hides Button2 so the body cannot be
    ''' edited.
    ''' </summary>
    Public ikkatuflg As Boolean = False

#Region "専用プロシージャー"
    '********************************************************************************
    '*  機能   : PDFの表示
    '*  戻り値 : なし
    '*  備考   :
    '********************************************************************************
    Private Sub ue_preview()

        Call PDFFieldSet()

    End Sub
    '******************************************************************
    '* 機能:印刷
    '* 戻り値：   なし
    '* 機能説明：
    '* 備考：
    '******************************************************************
    Private Function ue_print() As Boolean
        ' Prints on the default printer, whose name comes from a fresh PrintDocument's settings.
        Dim ls_printer As String
        Dim ib_ret As Boolean = True
        Dim ld_print As New System.Drawing.Printing.PrintDocument
        '標準のプリンタ名
        ls_printer = ld_print.PrinterSettings.PrinterName

        ' If SetPrinter fails, nothing is printed and the initial True is returned; False comes
        ' only from a PrintOut error code.
        If ViewerControl1.SetPrinter(True, ls_printer) = True Then
            '印刷部数
            ViewerControl1.Document = CellReport1.Document
            If ViewerControl1.PrintOut("PrintDocument1") = ErrorNo.NoError Then
                ib_ret = True
            Else
                ib_ret = False
            End If
        End If
        Return ib_ret
    End Function
#End Region

    ''' <summary>
    ''' Maximizes the form, applies w_title and builds the preview before the form is first shown.
    ''' </summary>
    Private Sub Frm_PreviewLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized

        '画面タイトルセット()
        Me.Text = (w_title)

        'プレビュー
        Call ue_preview()

    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_print.Click
        Call ue_print()
    End Sub

    Private Sub cb_firstpage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click
        ' With no pages, nothing is set, so an empty report never gets page 1 assigned.
        If Me.ViewerControl1.PageCount > 0 Then
            Me.ViewerControl1.ViewPage = 1
        End If
    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click
        Dim li_page As Integer
        If Me.ViewerControl1.PageCount > 0 Then
            li_page = Me.ViewerControl1.ViewPage
            ' Pages are 1-based; on page 1 this does nothing.
            If li_page > 1 Then
                li_page -= 1
                Me.ViewerControl1.ViewPage = li_page
            End If
        End If
    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click
        Dim li_page As Integer
        If Me.ViewerControl1.PageCount > 0 Then
            li_page = Me.ViewerControl1.ViewPage
            ' Stops at the last page, e.g. with PageCount 3 and ViewPage 3, the page stays 3.
            If li_page < Me.ViewerControl1.PageCount Then
                li_page += 1
                Me.ViewerControl1.ViewPage = li_page
            End If
        End If
    End Sub

    Private Sub cb_lastpage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click
        If Me.ViewerControl1.PageCount > 0 Then
            Me.ViewerControl1.ViewPage = Me.ViewerControl1.PageCount
        End If
    End Sub

    Private Sub cb_zoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        Dim frm As New cmn.Frm_Zoom
        frm.ShowDialog()

        ' The zoom is read after the dialog closes and before it is disposed, so whatever ii_zoom
        ' holds is applied even if the user cancels.
        Me.ViewerControl1.ViewZoom = frm.ii_zoom
        frm.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '保存
        Dim svf As New SaveFileDialog

        'ファイル名を修正
        svf.AddExtension = True
        ' The .xls extension matches the Version2003 format passed to SaveAs.
        svf.DefaultExt = "xls"
        svf.FileName = "FAX送信内容.xls"

        If svf.ShowDialog = Windows.Forms.DialogResult.OK Then
            '存在すればそのままで書き込む
            ViewerControl1.SaveAs(svf.FileName, ExcelVersion.Version2003)
            Call cmn.cmnModule.sWaitTime(1000L, "保存しました")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As New Frm_kakunin
        Dim row As DataRow
        Dim r_row As DataRow
        Dim lbln_yusenflg As Boolean
        Dim ls_honbun As String = ""
        ' Only the last row's HONBUN survives this loop; with rows "A" then "B" the dialog shows
        ' "B", and with no rows it shows "".
        For Each row In ds_fax.FAXSOUHU.Rows
            ls_honbun = row.Item("HONBUN")
        Next

        frm.is_honbun = ls_honbun
        frm.ib_savevisible = ib_savevisible
        frm.ib_yusenflg = ib_yusenflg
        frm.ShowDialog()

        ' The form closes only when the flag was on and the dialog turned it off; in every other
        ' case the edited body replaces HONBUN in all rows, including rows whose body differed.
        If ib_yusenflg = True And frm.ib_yusenflg = False Then
            ib_yusenflg = False
            Me.Close()
        Else
            For Each r_row In ds_fax.FAXSOUHU.Rows
                r_row("HONBUN") = frm.is_honbun
            Next
            ib_yusenflg = frm.ib_yusenflg
            is_honbun = frm.is_honbun

            ' Rebuilds the viewer from the updated rows so the new body is visible.
            ue_preview()
        End If
        frm.Dispose()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        FaxSend()
    End Sub

    Private Sub FaxSend()
        ' The default button is No, so pressing Enter does not start sending.
        Dim result As DialogResult = _
            MessageBox.Show("FAXの送信を開始します。よろしいですか？", "確認", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)

        If result = DialogResult.No Then
            Exit Sub
        End If

        Dim MsTran As OleDb.OleDbTransaction
        '---------2014/02/06追加------------------
        Dim ls_pc_fax_sousin_dir As String = ""

        ' An empty folder after this call is treated as not configured.
        cmn.cmnModule.GetIniFile("FAX", "FaxPath", ls_pc_fax_sousin_dir)
        If ls_pc_fax_sousin_dir = "" Then
            MessageBox.Show("PDFファイルの保存先が指定されていません。")
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(ls_pc_fax_sousin_dir) = False Then
            MessageBox.Show("PDFファイルの保存先が見つかりません。")
            Exit Sub
        End If
        '送信ファイルの存在チェック追加-----2014/02/06-----
        Dim ms_connect As New Data.OleDb.OleDbConnection

        ' A False result ends sending with no message from this method.
        If cmn.modMSSSql.MSSSqlConnect(ms_connect, True) = False Then
            Exit Sub
        End If

        Try
            ms_connect.Open()
        Catch e As Exception
            If ms_connect.State = ConnectionState.Open Then
                ms_connect.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        ' One transaction covers all rows: any failed insert or exception rolls back every insert,
        ' though PDFs already written in earlier iterations stay in the folder.
        MsTran = ms_connect.BeginTransaction
        Dim cr2 As AdvanceSoftware.VBReport8.CellReport = Nothing

        Try
            ' The nine values and nine parameter names are paired by index and must follow the
            ' column order of the INSERT with its nine placeholders.
            Dim values() As String = {"", "", "", "", "", "", "", "", ""}
            Dim params() As String = {"", "", "", "", "", "", "", "", ""}
            Dim strtemp As String
            Dim jyotai As String
            Dim strfaxbango As String
            Dim strkenmei As String
            Dim kyakusaki As String

            Dim mytempnumber As Integer
            Dim ls_kanri As String
            Dim Fax_no As String
            Dim row As DataRow
            Dim strsql As String

            Dim potTemplate As String
            potTemplate = My.Application.Info.DirectoryPath & "\template\template.xls"
            cr2 = New AdvanceSoftware.VBReport8.CellReport
            cr2.FileName = potTemplate
            For Each row In ds_fax.FAXSOUHU.Rows
                ' Each row starts its own report, so each PDF holds only that row's page, unlike
                ' the preview, which puts all rows in one document.
                cr2.Report.Start()
                cr2.Report.File()
                cr2.Page.Start("Sheet1", "1")

                cr2.Cell("**SEIKYU_NAME").Value = cmn.cmnModule.BlankCheckValue(row("SEIKYU_NAME"))                      '請求先名
                cr2.Cell("**SEIKYU_FAX").Value = cmn.cmnModule.BlankCheckValue(row("SEIKYU_FAX"))                        '請求先FAX

                cr2.Cell("**SOUSIN_DATE").Value = DateTime.Today.ToString("yyyy/MM/dd")  '送信日
                cr2.Cell("**KAISYA_NAME").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_NAME"))                      '会社名
                cr2.Cell("**KAISYA_TEL").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_TEL"))                  　　　'TEL
                cr2.Cell("**KAISYA_FAX").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_FAX"))                  　　　'FAX
                cr2.Cell("**HONBUN").Value = cmn.cmnModule.BlankCheckValue(row("HONBUN"))                              '本文
                cr2.Cell("**KENMEI").Value = cmn.cmnModule.BlankCheckValue(row("KENMEI"))
                cr2.Page.End()
                cr2.Report.End()


                '2014/02/06追加
                Dim ls_cyukan_file As String = ""
                ' Name is folder, backslash, SEIKYU_ID, then a yyyyMMddHHmmss stamp and .pdf; two
                ' rows with the same SEIKYU_ID in the same second get the same name.
                ls_cyukan_file = ls_pc_fax_sousin_dir + "\" + cmn.cmnModule.BlankCheckValue(row("SEIKYU_ID")) + DateTime.Now.ToString("yyyyMMddHHmmss") + ".pdf"

                ' A file with that name is deleted first, so a later row replaces the earlier PDF
                ' rather than failing.
                If My.Computer.FileSystem.FileExists(ls_cyukan_file) = True Then
                    My.Computer.FileSystem.DeleteFile(ls_cyukan_file)
                End If

                cr2.Report.SavePDF(ls_cyukan_file)

                ' SEIKYU_ID is stored as read, without BlankCheckValue, unlike the FAX number and
                ' name below.
                strfaxbango = row("SEIKYU_ID")
                Fax_no = cmn.cmnModule.BlankCheckValue(row("SEIKYU_FAX"))
                kyakusaki = cmn.cmnModule.BlankCheckValue(row("SEIKYU_NAME"))

                '送信ステータス(更新)
                values(0) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                params(0) = "jikko_dt"
                ' Completion time and fax_id are left unset; only the run time and a "send
                ' reserved" status are recorded now.
                values(1) = Nothing
                params(1) = "kanryo_dt"
                values(2) = "送信を予約しました"
                params(2) = "jokyo"
                values(3) = strfaxbango
                params(3) = "customer_id"
                values(4) = GlovalValiable.ClsGloval.gs_company
                params(4) = "company_cd"
                values(5) = ls_cyukan_file
                params(5) = "file_path"
                values(6) = ""
                params(6) = "fax_id"
                values(7) = Fax_no
                params(7) = "fax_no"
                values(8) = kyakusaki
                params(8) = "Customer_name"
                strsql = ""

                strsql = "INSERT INTO [dbo].[t_fax_rireki]" & vbNewLine
                strsql = strsql & "           ([jikko_dt] ,[kanryo_dt] ,[jokyo]  ,[customer_id]" & vbNewLine
                strsql = strsql & "           ,[company_cd] ,[file_path] ,[fax_id], fax_no, Customer_name)" & vbNewLine
                strsql = strsql & "     VALUES (? ,? ,? ,? ,? ,? ,?, ?, ?)"

                ' On failure the transaction is rolled back and the method exits; Finally still
                ' disposes cr2 and closes the connection.
                If cmn.modMSSSql.ParmExecuteTranSaction(strsql, params, values, ms_connect, MsTran, True) = False Then
                    MsTran.Rollback()
                    Exit Sub
                End If
            Next

            ' Commit happens only after every row has its PDF and history row; with zero rows it
            ' commits nothing and still goes on to launch the notifier.
            MsTran.Commit()

        Catch ex As Exception
            '異常発生
            MsTran.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            ' Finally runs on every exit from the Try, including the Exit Sub paths.
            If cr2 IsNot Nothing Then
                cr2.Dispose()
            End If
            If ms_connect.State = ConnectionState.Open Then
                ms_connect.Close()
            End If

        End Try

        ' Reached only after a successful commit, so the notifier below starts only when all
        ' history rows were saved.
        ms_connect.Dispose()

        '送信中画面を開く
        '2014/04/07対応
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "/NotifyVb.exe")

    End Sub

    ''' <summary>
    ''' Builds one report for all rows, one template page per row, and hands it to the viewer;
    ''' called at load and after each body edit.
    ''' </summary>
    Private Sub PDFFieldSet()
        Dim potTemplate As String
        potTemplate = My.Application.Info.DirectoryPath & "\template\template.xls"

        CellReport1.FileName = potTemplate

        ' Clears the viewer first so a rebuild after editing does not show the previous document.
        ViewerControl1.Clear()

        CellReport1.Report.Start()
        CellReport1.Report.File()

        Dim row As DataRow
        ' With zero rows the report is started and ended with no pages, the viewer gets an empty
        ' document and Button2 stays visible.
        If ds_fax.FAXSOUHU.Rows.Count > 0 Then
            For Each row In ds_fax.FAXSOUHU.Rows

                CellReport1.Page.Start("Sheet1", "1")

                CellReport1.Cell("**SEIKYU_NAME").Value = cmn.cmnModule.BlankCheckValue(row("SEIKYU_NAME"))                      '請求先名
                CellReport1.Cell("**SEIKYU_FAX").Value = cmn.cmnModule.BlankCheckValue(row("SEIKYU_FAX"))                        '請求先FAX
                CellReport1.Cell("**SOUSIN_DATE").Value = DateTime.Today.ToString("yyyy/MM/dd")  '送信日
                CellReport1.Cell("**KAISYA_NAME").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_NAME"))                      '会社名
                CellReport1.Cell("**KAISYA_TEL").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_TEL"))                  　　　'TEL
                CellReport1.Cell("**KAISYA_FAX").Value = cmn.cmnModule.BlankCheckValue(row("KAISYA_FAX"))                  　　　'FAX
                CellReport1.Cell("**HONBUN").Value = cmn.cmnModule.BlankCheckValue(row("HONBUN"))                              '本文
                CellReport1.Cell("**KENMEI").Value = cmn.cmnModule.BlankCheckValue(row("KENMEI"))

                CellReport1.Page.End()

            Next
            If ikkatuflg = True Then
                Button2.Visible = False
            End If
        End If
        CellReport1.Report.End()

        ' Printing and saving depend on this assignment because they use the viewer's current
        ' document.
        ViewerControl1.Document = CellReport1.Document
    End Sub

End Class
