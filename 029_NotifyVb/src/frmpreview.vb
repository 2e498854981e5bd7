' Builds a preview of a report from query rows, one template page per row, and lets the user page
' through it, zoom, print it or queue it for fax. The Load handler fills ds and writes every page
' through CellReport1 into ViewerControl1, so design_type must be set before the form is shown.
' Printing uses the default printer and, on success, sets a print flag in t_juko_rireki for rows
' tagged with this computer's name. Faxing saves PDF and XLS copies, adds a history row and starts
' NotifyVb.exe.
Imports AdvanceSoftware.VBReport8
Imports AdvanceSoftware.VBReport8.BaseDefinition
Imports System.Data.OleDb
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class frmpreview

    Private ikkatu_flg_ As Boolean = True       '呼び出し元が一括かどうかのフラグ（False:連続 True:一括）
    Private design_type_ As String         '伝票ﾃﾞｻﾞｲﾝﾀｲﾌﾟ（コンボボックスの値）
    Private syohin_cd_ As String            '商品ｺｰﾄﾞ
    ''' <summary>
    ''' Overwritten for each row in ue_query, so after loading it holds the last row's product code
    ''' followed by its number; ue_fax builds the PDF file name from it.
    ''' </summary>
    Private juko_no As String
    ''' <summary>
    ''' Like juko_no, these four keep the last loaded row's values and are written into the fax
    ''' history row.
    ''' </summary>
    Private CustomerId As String
    Private FaxNo As String
    Private CustName As String
    Private SyoId As String

    ''' <summary>
    ''' Filled by ue_query; Tables(0) supplies one report page per row.
    ''' </summary>
    Private ds As New DataSet

    ''' <summary>
    ''' Builds the preview as soon as the form loads, so callers must assign design_type before
    ''' showing the form.
    ''' </summary>
    Private Sub Frm_jukouhyo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '初期処理
        ue_query()      '印刷対象一覧ｸｴﾘｰ

    End Sub

    ''' <summary>
    ''' Queries the rows, picks the template, writes one page per row and then hands the finished
    ''' document to the viewer.
    ''' </summary>
    Private Sub ue_query()
        Dim SQL_STR As String
        SQL_STR = ""

        Dim xls_name As String

        'データテーブルクリア
        ds.Clear()

        ' If the select fails, the method exits before the viewer is cleared, so the viewer keeps
        ' its previous contents.
        If Not MySqlSelect(SQL_STR, ds, True) Then
            Exit Sub
        End If


        ' Only the exact string "0" selects the first template; Nothing or any other value,
        ' including "1", selects jukouhyo1.xls.
        If design_type_ = "0" Then
            xls_name = "\jukouhyo0.xls"
        Else
            xls_name = "\jukouhyo1.xls"
        End If

        ' The template is read from the executable's folder; the leading backslash in xls_name
        ' supplies the path separator.
        CellReport1.FileName = My.Application.Info.DirectoryPath & xls_name

        ' ビュワークリア
        ViewerControl1.Clear()

        '帳票スタート
        CellReport1.Report.Start()
        CellReport1.Report.File()

        ' With no rows the report is still started and ended, so the viewer receives an empty
        ' document.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            Dim ii_kingaku As Long

            For Each dr In ds.Tables(0).Rows

                ' Example: syohin_cd "A1" and juko_no "0005" give "A10005", the same value written
                ' to the No_t and No cells.
                juko_no = dr("syohin_cd").ToString & dr("juko_no").ToString
                CustomerId = dr("Customer_id")
                FaxNo = BlankCheckValue(dr("Customer_fax"), TypeS.Str)
                CustName = BlankCheckValue(dr("Customer_name"), TypeS.Str)
                SyoId = BlankCheckValue(dr("syohin_cd"), TypeS.Str)

                '伝票IDをページの属性として設定します。
                CellReport1.Page.Start("Sheet1", "1")

                '発行日
                CellReport1.Cell("**print_dt").Value = Date.Today

                ' Each "**name" key addresses a marker cell in the template sheet.
                CellReport1.Cell("**houjin_name").Value = BlankCheckValue(dr("houjin_name"), TypeS.Str)       '配送先法人名
                CellReport1.Cell("**syozoku_name").Value = BlankCheckValue(dr("syozoku_name"), TypeS.Str)     '配送先所属名
                ' The honorific suffix is added only when the name is non-empty, so a blank name
                ' leaves the _k cell empty instead of showing a bare suffix.
                If BlankCheckValue(dr("syozoku_name"), TypeS.Str) <> "" Then
                    CellReport1.Cell("**syozoku_name_k").Value = BlankCheckValue(dr("syozoku_name"), TypeS.Str) + "　御中"     '所属名加工
                End If
                CellReport1.Cell("**syohin_name").Value = BlankCheckValue(dr("syohin_name"), TypeS.Str)        '商品名

                CellReport1.Cell("**No_t").Value = "№" & dr("syohin_cd").ToString & dr("juko_no").ToString
                CellReport1.Cell("**No").Value = dr("syohin_cd").ToString & dr("juko_no").ToString

                CellReport1.Cell("**Customer_name").Value = BlankCheckValue(dr("Customer_name"), TypeS.Str)
                If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then
                    CellReport1.Cell("**Customer_name_k").Value = BlankCheckValue(dr("Customer_name"), TypeS.Str) + "　様"
                End If

                CellReport1.Cell("**Kiji_Memo").Value = BlankCheckValue(dr("Kiji_Memo"), TypeS.Str)            '記事
                CellReport1.Cell("**Kiji_Memo_b").Value = BlankCheckValue(dr("Kiji_Memo_b"), TypeS.Str)         '記事
                CellReport1.Cell("**Kiji_Memo2").Value = BlankCheckValue(dr("Kiji_Memo2"), TypeS.Str)          '記事2

                '請求月
                If dr("furi_date").ToString <> vbNullString Then
                    CellReport1.Cell("**furi_date").Value = dr("furi_date")
                End If

                ' Formatted with thousands separators, e.g. 1234567 prints as "1,234,567円".
                ii_kingaku = System.Convert.ToInt64(BlankCheckValue(dr("kingaku"), TypeS.Num))
                CellReport1.Cell("**kingaku").Value = ii_kingaku.ToString("#,##0") & "円"

                ' Each row closes its own page, so the viewer's PageCount equals the row count.
                CellReport1.Page.End()

            Next

        End If     'データテーブル存在ﾁｪｯｸ　終わり

        '帳票終了
        CellReport1.Report.End()
        ' This assignment makes the pages visible; the page buttons rely on the PageCount it sets.
        ViewerControl1.Document = CellReport1.Document

    End Sub


    ''' <summary>
    ''' Returns True only when SetPrinter succeeds with the default printer's name and PrintOut
    ''' reports NoError; every other case returns False with no message.
    ''' </summary>
    Private Function ue_print() As Boolean
        ue_print = False

        Dim prn_name As String

        '帳票を印刷する
        Dim pd As New System.Drawing.Printing.PrintDocument()
        ' DefaultPrinterName
        prn_name = pd.PrinterSettings.PrinterName

        ' プリンタ名で指定
        If ViewerControl1.SetPrinter(True, prn_name) Then

            '帳票表示
            ViewerControl1.Document = CellReport1.Document

            '印刷実行
            If ViewerControl1.PrintOut("PrintDocument1") = ErrorNo.NoError Then
                ue_print = True
            Else
                ue_print = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Runs one UPDATE inside a transaction and commits it; any failure rolls back and returns
    ''' False, and the Finally block closes and disposes the connection.
    ''' </summary>
    Private Function upd_printflg() As Boolean

        Dim DB As New OleDbConnection
        Dim tran As OleDbTransaction

        '　ＤＢオープン
        If Not MSSSqlConnect(DB, True) Then
            Return False
        End If
        Try
            DB.Open()
        Catch ex As Exception
            ' This failure happens before any transaction exists, so no rollback is needed here.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            Return False
        End Try

        ' トランザクションスタート
        tran = DB.BeginTransaction

        Try

            Dim sql As String
            sql = ""
            ' SQL Server UPDATE ... FROM join: t_juko_rireki rows matching a w_jukouhyo row on
            ' company, customer and product get flg_p = '1', limited to work rows tagged with this
            ' computer's name.
            sql = "UPDATE t_juko_rireki SET flg_p = '1' FROM w_jukouhyo " & vbCrLf
            sql += "WHERE t_juko_rireki.company_cd = w_jukouhyo.company_cd AND " & vbCrLf
            sql += "t_juko_rireki.Customer_id = w_jukouhyo.Customer_id AND " & vbCrLf
            sql += "t_juko_rireki.syohin_cd = w_jukouhyo.syohin_cd AND " & vbCrLf
            ' Doubling single quotes keeps the machine name a literal, e.g. O'Neil becomes
            ' O''Neil.
            sql += "w_jukouhyo.machine_name = '" & Replace(System.Environment.MachineName, "'", "''") & "'"

            If Not MySqlUpdateTransaction(sql, DB, tran, True) Then
                tran.Rollback()
                Return False
            End If

            tran.Commit()

        Catch ex As Exception

            ' The transaction is rolled back and the message is shown; the Finally block still
            ' closes the connection.
            tran.Rollback()
            MessageBox.Show(ex.Message)
            Return False

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()
            DB.Dispose()

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Asks for confirmation, reads the output folder from the INI file, writes PDF and XLS files,
    ''' records a history row and starts NotifyVb.exe; each failed check returns False.
    ''' </summary>
    Private Function ue_fax() As Boolean
        Dim YesNo As DialogResult

        ' Button2 is the default, so pressing Enter answers No.
        YesNo = Windows.Forms.MessageBox.Show("FAXの送信を開始します。よろしいですか？", "確認", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If YesNo = Windows.Forms.DialogResult.No Then
            Return False
        End If

        'INIファイルからフォルダパスを取得
        Dim s_folderPath As String
        s_folderPath = ""
        Call cmn.GetIniFile("FAX", "FaxPath", s_folderPath)

        If s_folderPath = "" Then
            MessageBox.Show("PDFファイルの保存先が指定されていません。")
            Return False
        End If

        If My.Computer.FileSystem.DirectoryExists(s_folderPath) = False Then
            MessageBox.Show("PDFファイルの保存先が見つかりません。")
            Return False
        End If

        'ファイル名
        Dim s_fileName As String
        s_fileName = ""
        ' Example: folder C:\fax and juko_no A10005 give C:\fax\A10005 followed by today's
        ' yyyyMMdd digits and .pdf; the XLS copy uses the same name with .xls.
        s_fileName = s_folderPath & "\" & juko_no & Date.Today.ToString("yyyyMMdd") & ".pdf"

        '存在確認
        If My.Computer.FileSystem.FileExists(s_fileName) Then
            ' A file of the same name is deleted first, so a second send on the same day replaces
            ' it.
            My.Computer.FileSystem.DeleteFile(s_fileName)
        End If

        'ビュワーコントロールの帳票をPDFで保存
        ViewerControl1.SavePDF(s_fileName)


        'エクセル作成
        CellReport1.Report.SaveAs(System.IO.Path.ChangeExtension(s_fileName, ".xls"), ExcelVersion.Version2003)


        ' Parallel arrays: Param(i) is the value for the column named in insert(i); both hold ten
        ' entries in the same order as the ten ? markers.
        Dim T_fax_rireki_Param() As String = {"", "", "", "", "", "", "", "", "", ""}
        Dim T_fax_rireki_insert() As String = {"", "", "", "", "", "", "", "", "", ""}

        T_fax_rireki_Param(0) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        T_fax_rireki_insert(0) = "jikko_dt"

        ' No completion time exists yet when the send is only reserved.
        T_fax_rireki_Param(1) = Nothing
        T_fax_rireki_insert(1) = "kanryo_dt"

        T_fax_rireki_Param(2) = "送信を予約しました"
        T_fax_rireki_insert(2) = "jokyo"

        T_fax_rireki_Param(3) = CustomerId
        T_fax_rireki_insert(3) = "customer_id"

        T_fax_rireki_Param(4) = gs_companycd
        T_fax_rireki_insert(4) = "company_cd"

        T_fax_rireki_Param(5) = s_fileName
        T_fax_rireki_insert(5) = "file_path"

        T_fax_rireki_Param(6) = ""
        T_fax_rireki_insert(6) = "fax_id"

        T_fax_rireki_Param(7) = SyoId
        T_fax_rireki_insert(7) = "syohin_cd"

        T_fax_rireki_Param(8) = FaxNo
        T_fax_rireki_insert(8) = "fax_no"

        T_fax_rireki_Param(9) = CustName
        T_fax_rireki_insert(9) = "customer_name"

        Dim SqlStr As String = ""
        SqlStr = "INSERT INTO [dbo].[t_fax_rireki]" & vbCrLf
        SqlStr += "           ([jikko_dt] ,[kanryo_dt] ,[jokyo]  ,[customer_id]" & vbCrLf
        SqlStr += "           ,[company_cd] ,[file_path] ,[fax_id], [syohin_cd], fax_no, customer_name)" & vbCrLf
        ' OleDb placeholders are positional, so the column list order must match the array order.
        SqlStr += "     VALUES (? ,? ,? ,? ,? ,? ,?, ?, ?, ?)"

        ' On failure the PDF and XLS files already written stay in the folder.
        If ParmExecute(SqlStr, T_fax_rireki_insert, T_fax_rireki_Param, True) Then
        Else
            Return False
        End If

        ' Started without waiting; the history row is committed beforehand, so it already exists
        ' when the program runs.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "/NotifyVb.exe")
        Return True

    End Function


    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        '閉じる

        '終了処理
        Me.Close()
    End Sub

    ''' <summary>
    ''' The print flag is set only after a successful print; upd_printflg's result is ignored.
    ''' </summary>
    Private Sub cb_print_Click(sender As System.Object, e As System.EventArgs) Handles cb_print.Click
        '印刷開始
        If ue_print() Then
            Call upd_printflg()         '印刷完了時印刷フラグ設定
        End If

    End Sub

    Private Sub cb_firstpage_Click(sender As System.Object, e As System.EventArgs) Handles cb_firstpage.Click
        '先頭ページ
        If ViewerControl1.PageCount > 0 Then
            ViewerControl1.ViewPage = 1
        End If
    End Sub

    Private Sub cb_previouspage_Click(sender As System.Object, e As System.EventArgs) Handles cb_previouspage.Click
        '前ページ
        Dim cur_page As Integer
        If ViewerControl1.PageCount > 0 Then
            cur_page = ViewerControl1.ViewPage
            ' The view stays on page 1 when already there.
            If cur_page > 1 Then
                cur_page = cur_page - 1
                ViewerControl1.ViewPage = cur_page
            End If
        End If
    End Sub

    Private Sub cb_nextpage_Click(sender As System.Object, e As System.EventArgs) Handles cb_nextpage.Click
        '次ページ
        Dim cur_page As Integer
        If ViewerControl1.PageCount > 0 Then
            cur_page = ViewerControl1.ViewPage
            ' The view stays on the last page when already there.
            If cur_page < ViewerControl1.PageCount Then
                cur_page = cur_page + 1
                ViewerControl1.ViewPage = cur_page
            End If
        End If
    End Sub

    Private Sub cb_lastpage_Click(sender As System.Object, e As System.EventArgs) Handles cb_lastpage.Click
        '最終ページ
        If ViewerControl1.PageCount > 0 Then
            ViewerControl1.ViewPage = ViewerControl1.PageCount
        End If
    End Sub

    Private Sub cb_zoom_Click(sender As System.Object, e As System.EventArgs) Handles cb_zoom.Click
        '倍率変更
        Dim proof_zoom As New cmn.Frm_Zoom
        ' The dialog is modal, so ii_zoom is read after it closes and before Dispose.
        proof_zoom.ShowDialog()
        ViewerControl1.ViewZoom = proof_zoom.ii_zoom
        proof_zoom.Dispose()
    End Sub

    ''' <summary>
    ''' ue_fax's result is discarded; its own message boxes give the user feedback.
    ''' </summary>
    Private Sub cb_fax_Click(sender As System.Object, e As System.EventArgs) Handles cb_fax.Click
        ue_fax()
    End Sub

    ''' <summary>
    ''' Read by ue_query during Load, so it has to be set before the form is shown.
    ''' </summary>
    Public Property design_type() As String
        Get
            Return design_type_
        End Get          '読み出し
        Set(ByVal Value As String)
            design_type_ = Value
        End Set    '書き込み
    End Property


End Class
