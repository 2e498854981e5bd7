' Exports the pending billing rows in temp_seikyu for the current company as a Shift_JIS CSV whose
' columns follow a delivery-slip layout with convenience-store payment collection, and also
' handles discount entry, shipment-list preview, margin saving and the postal print mode menu. The
' export runs in order: the frm_con_cvs dialog, then My.Settings (file name, append flag, item
' name, remarks), then one SQL query, then file writing. Every query filters by the shared
' gs_company value, and the form field is_type chooses how the export treats tax.
Imports cls.Mod_Main
Imports System.IO
Imports seikyu.Mod_variable
Imports seikyu.Mod_variable.ClsGloval
Imports seikyu.modMain
Imports cmn
Imports cmn.modMSSSql
Imports cmn.modSTRSql
Imports cmn.cmnModule
Imports System.Text
Partial Public Class Frm_seikyu_meisai
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Reads My.Settings only after frm_con_cvs closes, so any values changed in that dialog apply
    ''' to this export.
    ''' </summary>
    Private Sub cb_galdenex_cvs_Click(sender As System.Object, e As System.EventArgs) Handles cb_galdenex_cvs.Click

        Dim objFrm As New frm_con_cvs
        objFrm.ShowDialog(Me)
        If objFrm.ib_rt = False Then Exit Sub

        If My.Settings.save_file = "" Then
            MessageBox.Show("ファイル名が指定されていません")
            Exit Sub
        End If

        ' A tikan_flg of "1" makes the StreamWriter append to save_file. Any other value
        ' overwrites the file.
        Dim is_filesave As Boolean = False
        If My.Settings.tikan_flg = "1" Then
            is_filesave = True
        Else
            is_filesave = False
        End If
        ' zei_FLG is placed unquoted into the SQL CASE. "0" treats amounts as tax-exclusive and
        ' adds tax, "1" treats them as tax-inclusive and extracts the tax, and "tax_kbn" makes the
        ' server pick a branch per row from that column.
        Dim zei_FLG As String = "1"
        Select Case Me.is_type
            Case "15", "16", "17", "18", "19", "21", "22"
                zei_FLG = "0"
            Case "20"
                zei_FLG = "tax_kbn"
            Case Else
                zei_FLG = "1"
        End Select
        Dim sSel As String = ""
        Dim ds_kbn6 As New DataSet
        ' The management number is company_cd, a hyphen and seikyu_no, for example "A01-25". The
        ' same expression is output again as 収納代行管理番号.
        sSel = "SELECT temp_seikyu.company_cd + '-' + cast( seikyu_no as nvarchar) お客様管理番号,"
        sSel += vbNewLine + "0 送り状種別,"
        sSel += vbNewLine + "'' クール区分,"
        sSel += vbNewLine + "'' 伝票番号,"
        sSel += vbNewLine + "convert(nvarchar, getdate() ,111) 出荷予定日,"
        sSel += vbNewLine + "'' お届け予定日,"
        sSel += vbNewLine + "'' 配達時間帯,"
        sSel += vbNewLine + "'' お届け先コード,"
        sSel += vbNewLine + "seikyu.Customer_tel お届け先電話番号,"
        sSel += vbNewLine + "'' お届け先電話番号枝番,"
        sSel += vbNewLine + "seikyu.Customer_zip お届け先郵便番号,"
        sSel += vbNewLine + "isnull(seikyu.customer_add1, '') + ISNULL(seikyu.customer_add2, '') + isnull(seikyu.customer_add3, '') お届け先住所,"
        sSel += vbNewLine + "isnull(seikyu.customer_name2, '') お届け先アパート,"
        sSel += vbNewLine + "'' お届け先部門1,"
        sSel += vbNewLine + "'' お届け先部門2,"
        sSel += vbNewLine + "seikyu.Customer_name お届け先名,"
        sSel += vbNewLine + "'' お届け先名ｶﾅ,"
        sSel += vbNewLine + "'' 敬称,"
        sSel += vbNewLine + "'' 依頼主コード,"
        sSel += vbNewLine + "m_company.company_tel 依頼主電話番号,"
        sSel += vbNewLine + "'' 依頼主電話番号枝番,"
        sSel += vbNewLine + "m_company.company_zip 依頼主郵便番号,"
        sSel += vbNewLine + "isnull(m_company.company_add1,'') + isnull(company_add2,'') 依頼主住所,"
        sSel += vbNewLine + "m_company.company_name 依頼主アパート,"
        sSel += vbNewLine + "m_company.daihyo_name 依頼主名,"
        sSel += vbNewLine + "'' 依頼主名ｶﾅ,"
        sSel += vbNewLine + "'' 品名コード1,"
        sSel += vbNewLine + "'コンビニ収納請求書' 品名1,"
        sSel += vbNewLine + "'' 品名コード2,"
        sSel += vbNewLine + "'' 品名2,"
        sSel += vbNewLine + "'' 荷扱い1,"
        sSel += vbNewLine + "'' 荷扱い2,"
        sSel += vbNewLine + "'' 記事,"
        sSel += vbNewLine + "'' コレクト代金,"
        sSel += vbNewLine + "'' コレクト内消費税,"
        sSel += vbNewLine + "'' 営業所止置き,"
        sSel += vbNewLine + "'' 営業所コード,"
        sSel += vbNewLine + "1 発行枚数,"
        sSel += vbNewLine + "2 個数口枠の印字,"
        sSel += vbNewLine + "m_company.rcd 請求先顧客コード,"
        sSel += vbNewLine + "'' 請求先分類コード,"
        sSel += vbNewLine + "'01' 運賃管理番号,"
        sSel += vbNewLine + "0 webコレクト登録,"
        sSel += vbNewLine + "'' webコレクト加盟店番号,"
        sSel += vbNewLine + "'' Webコレクト申込受付番号1,"
        sSel += vbNewLine + "'' Webコレクト申込受付番号2,"
        sSel += vbNewLine + "'' Webコレクト申込受付番号3,"
        sSel += vbNewLine + "0 予定Eメール利用区分,"
        sSel += vbNewLine + "'' 予定Eメールアドレス,"
        sSel += vbNewLine + "1 入力機種,"
        sSel += vbNewLine + "'' 予定メールメッセージ,"
        sSel += vbNewLine + "0 完了Eメール利用区分,"
        sSel += vbNewLine + "'' 完了Eメールアドレス,"
        sSel += vbNewLine + "'' 完了Eメールメッセージ,"
        sSel += vbNewLine + "1 収納代行利用区分,"
        sSel += vbNewLine + "'' 予備,"
        ' Tax-exclusive example: seikyu_amount 1100, nebiki_amount 100, tax_rates 0.1 gives 1000 +
        ' dbo.hasusyori(kbn, 100.000). The net is cast to numeric(15,3) before multiplying so the
        ' fraction reaches hasusyori_kbn handling.
        sSel += vbNewLine + "CASE " + zei_FLG + " WHEN '0' THEN seikyu_amount - nebiki_amount + dbo.hasusyori(temp_seikyu.hasusyori_kbn, "
        sSel += vbNewLine + "(CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) * temp_seikyu.tax_rates) "
        sSel += vbNewLine + "ELSE seikyu_amount - nebiki_amount END AS 収納代行請求金額 , "
        sSel += vbNewLine + "CASE " + zei_FLG + " WHEN '0' THEN dbo.hasusyori(temp_seikyu.hasusyori_kbn, "
        sSel += vbNewLine + "(CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) * temp_seikyu.tax_rates) "
        ' Tax-inclusive branch: the amount stays 1000 and the tax is net - net / (rate + 1). With
        ' a rate of 0.1 that is 1000 - 909.091 = 90.909, and dbo.hasusyori then applies
        ' hasusyori_kbn.
        sSel += vbNewLine + "ELSE dbo.hasusyori(temp_seikyu.hasusyori_kbn, (CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) -"
        sSel += vbNewLine + "((CAST(seikyu_amount AS numeric(15, 3)) - CAST(nebiki_amount AS numeric(15, 3))) / (temp_seikyu.tax_rates + 1) ))"
        sSel += vbNewLine + " END AS 収納代行内消費税 , "
        sSel += vbNewLine + "seikyu.Customer_zip 収納代行請求先郵便番号,"
        sSel += vbNewLine + "isnull(seikyu.customer_add1, '') + ISNULL(seikyu.customer_add2, '') + isnull(seikyu.customer_add3, '') 収納代行請求先住所,"
        sSel += vbNewLine + "isnull(seikyu.customer_name2, '') 収納代行アパート,"
        sSel += vbNewLine + "'' 収納代行請求先部門1,"
        sSel += vbNewLine + "'' 収納代行請求先部門2,"
        sSel += vbNewLine + "seikyu.Customer_name 収納代行請求先名,"
        sSel += vbNewLine + "seikyu.Customer_kana 収納代行請求先名ｶﾅ,"
        sSel += vbNewLine + "m_company.company_name 収納代行問合せ先名,"
        sSel += vbNewLine + "m_company.company_zip 収納代行問合せ先郵便番号,"
        sSel += vbNewLine + "isnull(m_company.company_add1,'') + isnull(company_add2,'') 収納代行問合せ先住所,"
        sSel += vbNewLine + "'' 収納代行問合せ先アパート,"
        sSel += vbNewLine + "m_company.company_tel 収納代行問合せ先電話番号,"
        sSel += vbNewLine + "temp_seikyu.company_cd + '-' + cast( seikyu_no as nvarchar) 収納代行管理番号,"
        ' Item name and remarks come from settings. Their single quotes are doubled so they stay
        ' inside the SQL string literal.
        sSel += vbNewLine + "'" + Replace(My.Settings.hinmei, "'", "''") + "' 収納代行品名,"
        sSel += vbNewLine + "'" + Replace(My.Settings.biko, "'", "''") + "' 収納代行備考,"
        sSel += vbNewLine + "'' 複数口くくりキー ,"
        sSel += vbNewLine + "'' 検索キータイトル1,"
        sSel += vbNewLine + "'' 検索キー1, "
        sSel += vbNewLine + "'' 検索キータイトル2,"
        sSel += vbNewLine + "'' 検索キー2, "
        sSel += vbNewLine + "'' 検索キータイトル3,"
        sSel += vbNewLine + "'' 検索キー3,"
        sSel += vbNewLine + "'' 検索キータイトル4,"
        sSel += vbNewLine + "'' 検索キー4,"
        sSel += vbNewLine + "'' 検索キータイトル5,"
        sSel += vbNewLine + "'' 検索キー5,"
        sSel += vbNewLine + "'' 予備,"
        sSel += vbNewLine + "'' 予備,"
        sSel += vbNewLine + "'0' 投函予定メール利用区分,"
        sSel += vbNewLine + "'' 投函予定メールアドレス,"
        sSel += vbNewLine + "'' 投函予定メールメッセージ,"
        sSel += vbNewLine + "'0' 投函完了メール利用区分,"
        sSel += vbNewLine + "'' 投函完了メールアドレス,"
        sSel += vbNewLine + "'' 投函完了メールメッセージ,"
        sSel += vbNewLine + "'0' 投函完了メール利用区分,"
        sSel += vbNewLine + "'' 投函完了メールアドレス,"
        sSel += vbNewLine + "'' 投函完了メールメッセージ,"
        sSel += vbNewLine + "'' 連携管理番号,"
        sSel += vbNewLine + "'' 通知メールアドレス" & vbNewLine
        ' Left joins keep each temp_seikyu row even without a matching customer or company. Those
        ' columns then come back as NULL and are converted by BlankCheckValue when written.
        sSel += " FROM temp_seikyu Left Outer Join Customer seikyu on "
        sSel += vbNewLine + " temp_seikyu.company_cd = seikyu.company_cd and"
        sSel += vbNewLine + " temp_seikyu.seikyu_cd = seikyu.Customer_id "
        sSel += vbNewLine + " Left Outer join m_company on "
        sSel += vbNewLine + " temp_seikyu.company_cd = m_company.company_cd"
        ' gs_company is escaped the same way. Without this filter, other companies' pending rows
        ' would be exported.
        sSel += vbNewLine + "WHERE temp_seikyu.company_cd = '" & Replace(gs_company, "'", "''") & "' "
        sSel += "ORDER BY seikyu_no"


        ' When the query fails, no file is touched and ue_update is skipped.
        If MySqlSelect(sSel, ds_kbn6, True) = False Then
            Exit Sub
        End If
        If ds_kbn6.Tables(0).Rows.Count > 0 Then
            Try
                Dim is_exist As Boolean = False
                ' Existence is checked before the writer opens, because opening the writer creates
                ' the file. Doing it afterwards would always find the file and never write a
                ' header.
                If is_filesave Then
                    If My.Computer.FileSystem.FileExists(My.Settings.save_file) Then
                        is_exist = True
                    End If
                End If
                Using writer As New StreamWriter(My.Settings.save_file, is_filesave, System.Text.Encoding.GetEncoding("shift_jis"))
                    Dim sline As String = ""
                    ' The header row is written when overwriting or when appending to a new file,
                    ' so a file that is appended to repeatedly holds a single header.
                    If is_filesave = False Or is_exist = False Then
                        For Each dc As DataColumn In ds_kbn6.Tables(0).Columns
                            If sline <> "" Then sline += ","
                            sline += dc.ColumnName
                        Next
                        writer.WriteLine(sline)
                    End If
                    For Each dr As DataRow In ds_kbn6.Tables(0).Rows
                        sline = ""
                        For Each dc As DataColumn In ds_kbn6.Tables(0).Columns
                            If sline <> "" Then sline += ","
                            ' Every value passes through CsvField, so commas, quotes or line
                            ' breaks in addresses or names cannot break the column count.
                            sline += CsvField(cmnModule.BlankCheckValue(dr(dc.ColumnName), cmnModule.TypeS.Str).ToString)
                        Next
                        writer.WriteLine(sline)
                    Next
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' With no pending rows the handler ends silently, without ue_update or the saved
            ' message.
            ds_kbn6.Dispose()
            Exit Sub
        End If
        ' ue_update and the saved message still run when the write failed after
        ' showing its error.
        ds_kbn6.Dispose()
        ue_update()
        cmnModule.sWaitTime(1000 * 1, "保存しました")
    End Sub

    Private Sub cb_label_print_Click(sender As System.Object, e As System.EventArgs) Handles cb_label_print.Click
        ue_label_print()
    End Sub

    ''' <summary>
    ''' Opens the mode menu just below cb_yubin_print. Each menu item then relabels that button.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        cms_toriatukai.Show(cb_yubin_print, New Point(0, cb_yubin_print.Height))
    End Sub

    ''' <summary>
    ''' Each of the three mode handlers sets the button text and checks only its own item, so
    ''' exactly one mode shows as selected.
    ''' </summary>
    Private Sub 郵便取扱票印刷ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 郵便取扱票印刷ToolStripMenuItem.Click
        cb_yubin_print.Text = "郵便取扱票印刷"
        郵便取扱票印刷ToolStripMenuItem.Checked = True
        電信払込請求書ToolStripMenuItem.Checked = False
        コンビニ収納ToolStripMenuItem.Checked = False
    End Sub

    Private Sub 電信払込請求書ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 電信払込請求書ToolStripMenuItem.Click
        cb_yubin_print.Text = "電信払込請求書"
        郵便取扱票印刷ToolStripMenuItem.Checked = False
        電信払込請求書ToolStripMenuItem.Checked = True
        コンビニ収納ToolStripMenuItem.Checked = False
    End Sub

    Private Sub コンビニ収納ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles コンビニ収納ToolStripMenuItem.Click
        cb_yubin_print.Text = "コンビニ収納"
        郵便取扱票印刷ToolStripMenuItem.Checked = False
        電信払込請求書ToolStripMenuItem.Checked = False
        コンビニ収納ToolStripMenuItem.Checked = True
    End Sub

    Private Sub cb_hassou_Click(sender As System.Object, e As System.EventArgs) Handles cb_hassou.Click

        ' Opens the shipment list preview modally for the current is_type and disposes it after it
        ' closes.
        Dim objFrm As New Frm_Preview
        objFrm.w_title = "発送名簿"
        objFrm.list_name = "tuisekiItiran"
        objFrm.SeikyuListNo = Me.is_type

        ' HidukeKbn takes H, Y or U from the checked date radio button and falls back to S when
        ' none of the three is checked.
        If Me.rb_dt_hassou.Checked Then
            objFrm.HidukeKbn = "H"
        ElseIf Me.rb_dt_yotei.Checked Then
            objFrm.HidukeKbn = "Y"
        ElseIf Me.rb_dt_uketuke.Checked Then
            objFrm.HidukeKbn = "U"
        Else
            objFrm.HidukeKbn = "S"
        End If
        objFrm.ShowDialog()
        objFrm.Dispose()

    End Sub

    ''' <summary>
    ''' Margins are stored in the SEIKYU section with commas removed, so "1,200" is saved as "1200",
    ''' before ue_preview runs.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        SetIniFile("SEIKYU", "CULEFT", txt_leftmargin.Text.Replace(",", ""))
        SetIniFile("SEIKYU", "CUTOP", txt_topmargin.Text.Replace(",", ""))
        ue_preview()
    End Sub

    Private Sub cb_nebiki_Click(sender As System.Object, e As System.EventArgs) Handles cb_nebiki.Click
        '請求額を取得する

        Dim ds_kbn6 As New DataSet
        Dim strSQL5 As String = ""

        strSQL5 = "SELECT seikyu_amount FROM temp_seikyu " & vbNewLine
        strSQL5 += "WHERE company_cd = '" & Replace(gs_company, "'", "''") & "' "
        strSQL5 += "ORDER BY seikyu_no"

        If MySqlSelect(strSQL5, ds_kbn6, True) = False Then
            Exit Sub
        End If
        ' The loop overwrites il_seikyuamout on each row, so the value passed on is the last row
        ' by seikyu_no. For rows of 5000 then 3000, the value is 3000.
        Dim il_seikyuamout As Long = 0
        If ds_kbn6.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds_kbn6.Tables(0).Rows
                ' A DBNull amount gives "", which equals Nothing in VB string comparison, so null
                ' rows are skipped. CLng rounds fractional amounts.
                If dr("seikyu_amount").ToString <> Nothing Then
                    il_seikyuamout = CLng(CDec(dr("seikyu_amount")))
                End If
            Next
        End If

        Dim objFrm As New Frm_nebiki
        objFrm.il_seikyuamout = il_seikyuamout
        objFrm.ShowDialog()
        ' A cancelled discount dialog leaves txt_nebiki unchanged.
        If objFrm.ib_rt = False Then
            objFrm.Dispose()
            Exit Sub
        End If

        txt_nebiki.Text = objFrm.il_nebiki.ToString
        objFrm.Dispose()
        ' Calls the lost-focus handler directly so the new discount is applied as if the user had
        ' left the field.
        txt_nebiki_LostFocus(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Quotes a field only when it holds a comma, a quote, CR or LF, and doubles the inner quotes.
    ''' For example, a"b,c becomes "a""b,c" and plain text is returned unchanged.
    ''' </summary>
    Private Function CsvField(ByVal s As String) As String
        If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & s.Replace("""", """""") & """"
        End If
        Return s
    End Function


End Class
