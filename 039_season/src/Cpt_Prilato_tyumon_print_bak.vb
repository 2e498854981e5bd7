' Prints order slips for the current company and database user. ue_query loads the work order
' rows, joined with the requester and delivery customer records, into ds. The PrintPage handler
' then draws them four delivery rows to a page. ue_query has to run before printing starts,
' because it fills ds, reads the margins and resets the row cursor. key, zeniraiid and il_page
' carry over between PrintPage calls, so each page resumes at the first row not yet drawn. A new
' page also starts whenever the requester id changes, so each page shows one requester in its
' header.
Imports System.Drawing
Imports System.Drawing.Printing
Imports print
Imports cmn.cmnModule

Public Class Cpt_Prilato_tyumon_print_bak

    ''' <summary>
    ''' Result of ue_query; only Tables(0) is read when pages are drawn.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the next row in Tables(0) to print. It advances only after a row has been drawn, so
    ''' a row that forces a page break is printed first on the next page. It goes back to 0 when the
    ''' last page is finished.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' il_page counts the pages of the current print run. When the run ends, il_totalpage takes its
    ''' final value and il_page goes back to 1.
    ''' </summary>
    Public il_page As Integer, il_totalpage As Integer
    ''' <summary>
    ''' Set to False by ue_query when the select fails, so callers can tell that ds was emptied.
    ''' </summary>
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Margins come from the TYUMON section of the ini file. They are divided by ten before being
    ''' passed to setmargin, so an ini value of 15 becomes 1.5.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    Dim CurrentX As Decimal
    Dim CurrentY As Decimal
    ''' <summary>
    ''' Requester id of the last row drawn. It persists across PrintPage calls so the next page can
    ''' detect a change of requester.
    ''' </summary>
    Dim zeniraiid As String = ""

    '-------------------------------------------------------------------------
    'title        :ue_query
    'data         :2009.10.20
    '-------------------------------------------------------------------------

    Public Sub ue_query()
        Dim ls_str As String

        ' Both margins are read here, not when drawing, so a changed ini value takes effect on the
        ' next query.
        cmn.cmnModule.GetIniFile("TYUMON", "CULEFT", leftmargin)
        cmn.cmnModule.GetIniFile("TYUMON", "CUTOP", topmargin)

        ' Resets the cursor so a fresh query always prints from its first row.
        key = 0
        il_totalpage = il_page
        il_page = 1

        ls_str = "SELECT  w_tyumon.irai_cd AS irai_id, irai.Customer_name AS irai_name, " & vbCrLf
        ls_str += "irai.Customer_kana AS irai_kana, irai.Customer_zip AS irai_zip, " & vbCrLf
        ls_str += "irai.Customer_add1 AS irai_add1, irai.Customer_add2 AS irai_add2," & vbCrLf
        ls_str += " irai.Customer_add3 AS irai_add3, irai.Customer_tel AS irai_tel, " & vbCrLf
        ls_str += "irai.Customer_fax AS irai_fax, irai.keisyo AS irai_keisyo, irai.customer_keitai as irai_sonota, irai.customer_tel2 as irai_tel2, " & vbCrLf
        ls_str += "irai.Customer_email as irai_email," & vbCrLf
        ls_str += "irai.Customer_name2 AS irai_company, w_tyumon.row_no as sortno, " & vbCrLf
        ls_str += "w_tyumon.todoke_cd AS todoke_id, " & vbCrLf
        ls_str += "todoke.Customer_name AS todoke_name, " & vbCrLf
        ls_str += "todoke.Customer_kana AS todoke_kana, " & vbCrLf
        ls_str += "todoke.Customer_zip AS todoke_zip, " & vbCrLf
        ls_str += "todoke.Customer_add1 AS todoke_add1, todoke.Customer_add2 AS todoke_add2, " & vbCrLf
        ls_str += "todoke.Customer_add3 AS todoke_add3, " & vbCrLf
        ls_str += "todoke.Customer_tel AS todoke_tel, todoke.Customer_fax AS todoke_fax," & vbCrLf
        ls_str += "todoke.Customer_email AS todoke_email, todoke.keisyo AS todoke_keisyo, " & vbCrLf
        ls_str += "todoke.Customer_name2 AS todoke_company, w_tyumon.suryo as syohin_su, " & vbCrLf
        ls_str += "w_tyumon.syohin_name syohin_name1, w_tyumon.syohin_amount, w_tyumon.syohin_su2, w_tyumon.syohin_name2, " & vbCrLf
        ls_str += " w_tyumon.syohin_amount2, w_tyumon.syohin_su3, w_tyumon.syohin_name3, w_tyumon.syohin_amount3 " & vbCrLf
        ls_str += "FROM  Customer AS irai INNER JOIN" & vbCrLf
        ls_str += "w_tyumon ON irai.company_cd = w_tyumon.company_cd AND" & vbCrLf
        ls_str += " irai.Customer_id = w_tyumon.irai_cd INNER JOIN" & vbCrLf
        ls_str += "Customer AS todoke ON w_tyumon.company_cd = todoke.company_cd AND" & vbCrLf
        ls_str += " w_tyumon.todoke_cd = todoke.Customer_id " & vbCrLf
        ' The company code has its single quotes doubled before it is embedded. Rows are also
        ' limited to those whose sysuser matches the login running the query.
        ls_str += "WHERE             (w_tyumon.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "') AND (w_tyumon.sysuser = SYSTEM_USER) " & vbCrLf
        ' Ordering by autoid keeps rows of one requester together in entry order, which the
        ' page-break check on irai_id depends on.
        ls_str += "ORDER BY       w_tyumon.autoid, todoke_kana, todoke_name, todoke_id"

        ' If the select fails, the data set is cleared, so the print handler draws no rows and
        ' reports no further pages.
        ag_status = True
        If Not cmn.modMSSSql.MySqlSelect(ls_str, ds, True) = True Then
            ag_status = False
            ds.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Called once per page. It draws the fixed labels, then the requester header, then up to
    ''' itemno delivery rows starting at key. It then sets HasMorePages from whether rows remain.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        'Graphics.PageUnit プロパティを Millimeter に設定します。
        'この設定は 1 mm 単位の測定法で描画するのに役立ちます。
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' With no table loaded there is nothing to draw, and ending here stops the print job.
        If ds.Tables.Count = 0 Then
            e.HasMorePages = False
            Exit Sub
        End If

        Dim lst As New cmn.c_listdraw
        lst.list = e

        ' The font comes from the OKURIJOU section of the ini file. It falls back to the built-in
        ' name when the entry is empty.
        Dim fontname As String = "ＭＳ ゴシック"
        cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then fontname = "ＭＳ ゴシック"
        lst.SetFontType(fontname)

        Dim i As Integer
        Dim dr As DataRow
        Dim ls_str As String
        Dim margin_tyou, margin_yoko As Decimal
        margin_tyou = topmargin
        margin_yoko = leftmargin
        margin_tyou = margin_tyou / 10
        margin_yoko = margin_yoko / 10
        lst.setmargin(margin_yoko, margin_tyou)
        ' Base offsets that every coordinate below is added to: CurrentX gets Tate and CurrentY
        ' gets itemtate.
        Dim itemtate As Decimal = -0.4D
        Dim Tate As Decimal = -0.2D
        ' Number of delivery rows per page. When the loop reaches this many, it jumps to pagonext.
        Dim itemno As Integer = 4

        Dim x1 As Decimal
        Dim y1 As Decimal
        CurrentX = Tate
        CurrentY = itemtate

        Dim denban_cnt As Integer
        il_totalpage = 1
        denban_cnt = 1

        '商品欄１枚目のマス目１行分の寸法を設定
        x1 = 5.3
        ' y1 is the vertical offset of the current delivery row and x1 is the pitch between rows.
        ' Rows sit at 6.5, 11.8, 17.1 and 22.4.
        y1 = 6.5

        Dim newirai As Boolean = True
        Dim denti As Integer
        ' Draws the fixed texts on all four row positions, whether or not a data row fills them.
        For denti = 0 To 3
            lst.stringLC("630", CurrentX + 18.6, CurrentY + y1 + 0.3, 16, 1.3, 0.8)
            Try
                lst.stringLT(BlankCheckValue(("お届け通知　(  要 ・ 不要  ) "), cmn.cmnModule.TypeS.Str).ToString(), CurrentX + 15.8, CurrentY + y1 + 3.3, 12, 4, 0.6)
            Catch ex As Exception
            End Try
            y1 = y1 + x1
        Next

        'マス目１行分の寸法を設定
        x1 = 5.3
        ' Resets y1 after the label loop so the data rows start back at the first position.
        y1 = 6.5

        'データのカレントレコード
        For i = key To ds.Tables(0).Rows.Count - 1
            ' The cursor starts at key, so later pages continue where the previous page stopped.
            dr = ds.Tables(0).Rows(i)
            '伝票切り替えチェック
            If key <> 0 And BlankCheckValue(dr.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString <> zeniraiid Then
                ' A requester change on a page that already holds a row jumps to pagonext without
                ' advancing key. The row is then redrawn as the first row of a new page, under a
                ' fresh header. On the first row of a page, the change needs no break.
                zeniraiid = BlankCheckValue(dr.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                newirai = True
                If denban_cnt <> 1 Then
                    GoTo pagonext
                End If
            Else
                zeniraiid = BlankCheckValue(dr.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
            End If
            ls_str = ""
            zeniraiid = BlankCheckValue(dr.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString

            ' newirai starts True on every page, so the requester header is drawn once per page,
            ' at fixed positions that ignore y1.
            If newirai = True Then
                '郵便番号
                ls_str = Mid(BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                ' The zip is split after its third character, so 1234567 prints as 123-4567. An
                ' empty zip prints as a lone hyphen.
                lst.stringLT(ls_str, CurrentX + 2.7, CurrentY + 1.4, 10, 8, 0.4)

                lst.stringLT(zeniraiid, CurrentX + 6, CurrentY + 1.4, 10, 8, 0.5)
                '住所1
                ls_str = BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str).ToString + BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str).ToString
                lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + 1.8, 12, 6.7, 0.5)

                '住所2
                ls_str = BlankCheckValue(dr.Item("irai_add3"), cmn.cmnModule.TypeS.Str).ToString
                lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + 2.3, 12, 6.7, 0.5)


                '御発注会社名
                ls_str = BlankCheckValue(dr.Item("irai_company"), cmn.cmnModule.TypeS.Str).ToString
                lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + 2.8, 12, 6.7, 0.5)

                '御発注者名
                ls_str = BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str).ToString
                lst.stringLT(ls_str, CurrentX + 2, CurrentY + 4, 16, 5, 0.6)
                '御発注者電話番号
                ls_str = BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                lst.stringLT(ls_str, CurrentX + 4.4, CurrentY + 5.5, 16, 3.3, 0.6)

                ' Clearing the flag keeps later rows on this page from redrawing the header.
                newirai = False
            End If

            Dim item_cnt As Integer = 0

            If BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) <> "" Then
                item_cnt = item_cnt + 1
            End If
            If BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) <> "" Then
                item_cnt = item_cnt + 1
            End If
            If BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) <> "" Then
                item_cnt = item_cnt + 1
            End If

            '商品欄
            '郵便番号
            ls_str = Mid(BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            ' The delivery block is placed relative to y1, so each row's fields shift down by one
            ' pitch per row.
            lst.stringLT(ls_str, CurrentX + 2.7, CurrentY + y1, 10, 8, 0.4)

            ls_str = BlankCheckValue(dr.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
            lst.stringLT(ls_str, CurrentX + 6, CurrentY + y1, 10, 2, 0.4)
            '住所1
            ls_str = BlankCheckValue(dr.Item("todoke_add1"), cmn.cmnModule.TypeS.Str).ToString + BlankCheckValue(dr.Item("todoke_add2"), cmn.cmnModule.TypeS.Str).ToString
            lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + y1 + 0.4, 12, 8, 0.5)
            '住所2
            ls_str = BlankCheckValue(dr.Item("todoke_add3"), cmn.cmnModule.TypeS.Str).ToString
            lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + y1 + 0.9, 12, 8, 0.5)

            '会社名
            ls_str = BlankCheckValue(dr.Item("todoke_company"), cmn.cmnModule.TypeS.Str).ToString
            lst.stringLT(ls_str, CurrentX + 1.2, CurrentY + y1 + 1.3, 12, 8, 0.5)

            '得意先名
            ls_str = BlankCheckValue(dr.Item("todoke_name"), cmn.cmnModule.TypeS.Str).ToString
            '敬称
            Select Case BlankCheckValue(dr.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                '1:様　2:御中　3:先生
                Case "001"
                    ' Title codes: 001 adds 様, 002 adds 御中 and 003 adds 先生. Any other value, blank
                    ' included, falls back to 様.
                    ls_str = ls_str + " 様"
                Case "002"
                    ls_str = ls_str + " 御中"
                Case "003"
                    ls_str = ls_str + " 先生"
                Case Else
                    ls_str = ls_str + " 様"
            End Select
            lst.stringLT(ls_str, CurrentX + 2, CurrentY + y1 + 2.5, 16, 5.5, 0.6)
            '電話番号
            ls_str = BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString
            lst.stringLT(ls_str, CurrentX + 2, CurrentY + y1 + 3.3, 16, 8, 0.6)

            '商品名
            ls_str = BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str).ToString
            ' Second and third product names go on new lines only when they are non-blank. The
            ' quantity and amount columns below use the same tests, so their lines stay aligned
            ' with the names.
            If Not BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                ls_str = ls_str + vbCrLf + BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str).ToString
            End If
            If Not BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                ls_str = ls_str + vbCrLf + BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str).ToString
            End If

            lst.stringLC(ls_str, CurrentX + 10.3, CurrentY + y1 + 0.3, 16, 5, 0.8)
            ' The first quantity is converted to a whole number with thousands grouping, so 1234
            ' prints as 1,234. Any conversion error skips the whole quantity column for this row.
            Try
                'バインド項目設定（商品明細）
                ls_str = Convert.ToInt64(BlankCheckValue(dr.Item("syohin_su"), cmn.cmnModule.TypeS.Num)).ToString("#,##0")
                If Not BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                    ls_str = ls_str + vbCrLf + BlankCheckValue(dr.Item("syohin_su2"), cmn.cmnModule.TypeS.Str).ToString
                End If
                If Not BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                    ls_str = ls_str + vbCrLf + BlankCheckValue(dr.Item("syohin_su3"), cmn.cmnModule.TypeS.Str).ToString
                End If
                lst.stringLC(ls_str, CurrentX + 15.8, CurrentY + y1 + 0.3, 16, 1, 0.8)

            Catch ex As Exception
            End Try
            ' All three amounts are grouped. If any amount fails to convert, nothing is drawn in
            ' this row's amount column.
            Try
                'バインド項目設定（商品明細）
                ls_str = Convert.ToInt64(BlankCheckValue(dr.Item("syohin_amount"), cmn.cmnModule.TypeS.Num)).ToString("#,##0")
                If Not BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                    ls_str = ls_str + vbCrLf + Convert.ToInt64(BlankCheckValue(dr.Item("syohin_amount2"), cmn.cmnModule.TypeS.Str)).ToString("#,##0")
                End If
                If Not BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                    ls_str = ls_str + vbCrLf + Convert.ToInt64(BlankCheckValue(dr.Item("syohin_amount3"), cmn.cmnModule.TypeS.Str)).ToString("#,##0")
                End If
                lst.stringLC(ls_str, CurrentX + 17.0, CurrentY + y1 + 0.3, 16, 1.5, 0.8)

            Catch ex As Exception
            End Try

            ' Advanced only after the row is fully drawn, so the next page starts at the following
            ' row.
            key = key + 1

            ' With denban_cnt at 4, this row filled the last slot and the page ends.
            If denban_cnt >= itemno Then
                GoTo pagonext
            End If

            ' Moves to the next row slot, one pitch of 5.3 lower.
            y1 = y1 + x1
            denban_cnt = denban_cnt + 1
        Next

pagonext:
        ' Rows remaining means another page. Otherwise the cursor and page counters are reset so a
        ' later print run starts again from the first row.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Without this reset, printing again, for example after a preview, would start past
            ' the end and draw nothing.
            key = 0
            il_totalpage = il_page
            il_page = 1
        End If

    End Sub

End Class
