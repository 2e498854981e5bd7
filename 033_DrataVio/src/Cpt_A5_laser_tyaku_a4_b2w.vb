' Prints shipping labels two to an A4 sheet, one data row per label, each drawn over a frame
' image. ue_query must run first: it stores the print margins, fills ds with either three fixed
' test rows or the current user's queued label rows, and loads optional free-print items from an
' XML file beside the executable. pd_PrintPage then draws from ds starting at row key. The fields
' key, il_page, pageStartKey, printStart and pagePreViewFlg carry state from one page event to the
' next. A preview pass records where each page starts, so a later page-range print can jump
' straight to its first row.
Imports cmn
Imports cmn.cmnModule
Imports cmn.c_printmpreView

Public Class Cpt_A5_laser_tyaku_a4_b2w

    ''' <summary>
    ''' Holds the single result table that ue_query fills and pd_PrintPage reads by row index; only
    ''' Tables(0) is ever used.
    ''' </summary>
    Dim ds As New DataSet                   'データセット

    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. It advances once per drawn label and is
    ''' reset to 0 when the last page is done or a requested page range ends.
    ''' </summary>
    Public key As Integer                   '行キー
    ''' <summary>
    ''' Current page number. It grows by one whenever another page follows and returns to 1 when a
    ''' job or a range print ends.
    ''' </summary>
    Public il_page As Integer               'page数
    ''' <summary>
    ''' Set to 1 at the start of every page and given the final il_page only when the job ends, so
    ''' it holds the real total only after the last page.
    ''' </summary>
    Public il_totalpage As Integer          'total page
    Public ag_status As Boolean = True      'print時true（showの時はfalse）

    ''' <summary>
    ''' Row index at which each page begins: entry n is the first row of page n+1. It is filled only
    ''' while pagePreViewFlg is true and is read when a range print starts after page 1.
    ''' </summary>
    Dim pageStartKey As New ArrayList       '各ページの開始キー
    ''' <summary>
    ''' True during the preview pass, where page starts are recorded. It is cleared after the last
    ''' page, so the following run is handled as a real print.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True '一覧表示flg
    ''' <summary>
    ''' Lets the jump to FromPage happen only on the first page of a range print. It is cleared once
    ''' later pages follow and set back when a job or range ends.
    ''' </summary>
    Dim printStart As Boolean = True        'プリント時 編集機能

    Dim startno As Integer      '開始行
    ''' <summary>
    ''' Offsets in millimetres. They are added directly to millimetre coordinates for images and
    ''' divided by 10 for the list drawing calls.
    ''' </summary>
    Public leftmargin As Decimal = 0 '印字位置余白左
    Public topmargin As Decimal = 0  '印字位置余白上

    'フリー印字項目
    Dim fixprintdata As New List(Of String())

    '============================================================================
    '関数機能：クエリ
    '引数　　：前クエリで作成したデータセット
    '戻り値　：なし
    '機能説明: このレポート専用データセット作成
    '備考　　：
    '============================================================================
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        ' Keeps the margins for pd_PrintPage, and test_flg picks fixed sample rows instead of the
        ' print queue. Clearing ds first means rows from an earlier call are not carried into this
        ' one.
        leftmargin = leftm
        topmargin = topm

        Dim sqlstring As String = ""

        '初期化
        ds.Clear()

        ' Each test row selects the m_company row of the current company, so the company columns
        ' hold real data while everything else is a constant. If no company row matches, the test
        ' run yields no rows.
        If test_flg Then

            '********************************************************************
            'テストデータで試し印刷
            '********************************************************************

            sqlstring = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstring += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sqlstring += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstring += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_dt is getdate(), so in test mode the delivery date always prints as the current
            ' date. kibo_jikan values 10, 20 and 18 fall in the 1–11, 20–21 and 18–19 bands of
            ' pd_PrintPage.
            sqlstring += "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sqlstring += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstring += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstring += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstring += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sqlstring += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sqlstring += " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal.
            sqlstring += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL appends the next sample row as a separate row. This branch has no ORDER
            ' BY, so the row order is left to the database.
            sqlstring += "UNION ALL " & vbCrLf

            sqlstring += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstring += "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sqlstring += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstring += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sqlstring += "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sqlstring += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstring += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstring += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstring += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sqlstring += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sqlstring += " From m_company "
            sqlstring += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sqlstring += "UNION ALL " & vbCrLf

            sqlstring += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstring += "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sqlstring += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstring += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstring += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstring += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sqlstring += "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sqlstring += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstring += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstring += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstring += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sqlstring += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sqlstring += " From m_company "
            sqlstring += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else

            ' Reads the labels queued in KronekoB2 for this login (SYSTEM_USER) and for
            ' gs_dentype, printed in auto_no order. The left joins keep a queue row even when the
            ' order header, detail line, product or noshi lookup has no match, leaving those
            ' columns NULL.
            sqlstring = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sqlstring += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sqlstring += "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sqlstring += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sqlstring += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sqlstring += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on both halves keeps one missing address part from turning the whole
            ' concatenation NULL. add1 and add2 are joined without a separator, and add3 becomes
            ' the second address line.
            sqlstring += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sqlstring += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sqlstring += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sqlstring += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sqlstring += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sqlstring += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sqlstring += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' The product's okuri_print text replaces the order line's name whenever it is
            ' non-empty. print_flg1 stays NULL when no product matches, while print_flg2 and
            ' print_flg3 fall back to '0'. In every case the drawing code prints a name only when
            ' the flag text is '1'.
            sqlstring += "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sqlstring += "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sqlstring += "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sqlstring += "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sqlstring += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' isnull turns a missing coolreito_reizokbn into 0, and yprisize is renamed hakosize
            ' so the columns line up with the test rows.
            sqlstring += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            sqlstring += "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sqlstring += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sqlstring += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sqlstring += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Queue rows are matched to detail lines by row_no as well as by the order keys, so
            ' each queued row picks its own line of the order.
            sqlstring += "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sqlstring += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sqlstring += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sqlstring += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sqlstring += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sqlstring += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sqlstring += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sqlstring += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma with no ON clause, so each row is paired with company
            ' rows. The WHERE company_cd filter then narrows this to the current company's row.
            sqlstring += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            sqlstring += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sqlstring += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sqlstring += "ORDER BY KronekoB2.auto_no"

        End If

        ' When the select fails, the method returns before touching the free-print items, so
        ' fixprintdata keeps whatever an earlier call loaded.
        If MySqlSelect(sqlstring, ds, True) = False Then
            Exit Sub
        End If

        'フリー印字項目に追加 'フリー座標に値があれば印字（フォントサイズ採用）
        Try

            ' The XML file is optional. Without it fixprintdata is not cleared, so entries from an
            ' earlier call stay in use. Any exception while reading, including a missing column,
            ' is swallowed and may leave only the entries added before the failure.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then

                fixprintdata.Clear()

                Dim dsiniFix As New DataSet


                dsiniFix = New DataSet

                dsiniFix.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")

                If dsiniFix.Tables.Count > 0 Then

                    For Each dr As DataRow In dsiniFix.Tables(0).Rows

                        ' Only rows whose prtno is 242 are taken; every other entry in the file is
                        ' ignored by this report.
                        If BlankCheckValue(dr.Item("prtno"), TypeS.Str).ToString() = "242" Then

                            ' Ten slots in fixed order: 0 prtno, 1 x, 2 y, 3 x1, 4 y1, 5 wid, 6
                            ' heig, 7 syurui, 8 moji, 9 mojisize. pd_PrintPage reads them by these
                            ' indexes, so the order must not change.
                            Dim data(9) As String

                            data(0) = BlankCheckValue(dr.Item("prtno"), TypeS.Str).ToString()
                            data(1) = BlankCheckValue(dr.Item("x"), TypeS.Str).ToString()
                            data(2) = BlankCheckValue(dr.Item("y"), TypeS.Str).ToString()
                            data(3) = BlankCheckValue(dr.Item("x1"), TypeS.Str).ToString()
                            data(4) = BlankCheckValue(dr.Item("y1"), TypeS.Str).ToString()
                            data(5) = BlankCheckValue(dr.Item("wid"), TypeS.Str).ToString()
                            data(6) = BlankCheckValue(dr.Item("heig"), TypeS.Str).ToString()
                            data(7) = BlankCheckValue(dr.Item("syurui"), TypeS.Str).ToString()
                            data(8) = BlankCheckValue(dr.Item("moji"), TypeS.Str).ToString()
                            data(9) = BlankCheckValue(dr.Item("mojisize"), TypeS.Str).ToString()

                            fixprintdata.Add(data)

                        End If

                    Next

                End If

                dsiniFix.Dispose()

            End If

        Catch ex As Exception

        End Try

    End Sub

    '============================================================================
    '関数機能：印刷処理
    '引数　　：EventArgs e
    '戻り値　：なし
    '機能説明: 帳票描画処理
    '備考　　：
    '============================================================================
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' A preview run with no recorded pages seeds page 1 as starting at row 0. As later page
        ' starts are appended at the end of this handler, pageStartKey(n) lines up with page n+1.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            'プレビュー表示でデフォルト1ページ目開始ChDkey
            pageStartKey.Add(0)
        End If

        ' For a page range that starts after page 1, the first page event jumps key to the row
        ' recorded for FromPage and sets il_page to match. This needs a preview pass to have
        ' filled pageStartKey up to that page. With two labels per page the recorded starts are 0,
        ' 2, 4, so FromPage 3 starts at row 4. printStart stops the jump from repeating on later
        ' pages.
        If e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            '一部印刷時('2ページ以降スタート(ここで1ページ目を飛ばす！)
            Dim tmpFromPage As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(tmpFromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If


        ' All direct Graphics calls below work in millimetres. That is why each DrawImage position
        ' multiplies the label offsets by 10 and adds the millimetre margins directly.
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter

        ' list wraps this page's event args and is created anew on every page. It receives the
        ' font and margins before any text is drawn.
        Dim list As New c_listdraw
        list.list = e

        'フォント
        Dim fontname As String = "ＭＳ ゴシック"
        ' The OKURIJOU/okuri_font setting overrides the font, and an empty setting falls back to
        ' the same default name.
        GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then
            fontname = "ＭＳ ゴシック"
        End If
        list.SetFontType(fontname)

        Dim kkflg As String = ""
        GetIniFile("OKURIJOU", "kakunin", kkflg)

        Dim st As String = ""
        Dim wk As String = ""

        ' Margins are divided by 10 for list, whose positions use units ten times the millimetre
        ' page unit, as the DrawImage calls show. For example, a topmargin of 5 becomes 0.5.
        Dim p1 As Decimal = topmargin
        Dim p2 As Decimal = leftmargin
        p1 = p1 / 10
        p2 = p2 / 10
        list.setmargin(p2, p1)

        'ページ開始位置
        Dim startp1 As Decimal = 21                'A4基準
        Dim startp2 As Decimal = 14.8              'A5
        ' pc is the number of labels per sheet. The loop stops at the third row and leaves it for
        ' the next page.
        Const pc As Integer = 2                    '改ページ
        ' This is the y offset of the first label in list units, 5 mm down the sheet before
        ' topmargin is added.
        Const pageheight As Decimal = 0.5          '用紙の高さ


        Dim ps As Decimal = 0


        'XXXXXXXXXXXXXXXXXXXXXX
        '収入データ展開
        'XXXXXXXXXXXXXXXXXXXXXX

        '開始位置
        Dim dp1 As Decimal = pageheight
        ' dp2 stays 0 for every label because labels stack vertically; only dp1 moves down for the
        ' second label.
        Dim dp2 As Decimal = ps
        'pages
        il_totalpage = 1
        Dim i As Integer = 0
        ' i2 counts the labels placed on this page, starting at 1. key, not i, is what carries the
        ' position across page events.
        Dim i2 As Integer = 1
        Dim dr As DataRow

        ' Starts at the row where the previous page stopped. With three rows, page 1 draws rows 0
        ' and 1, meets row 2 with i2 = 3 and exits, leaving key at 2. Page 2 then draws row 2 and
        ' ends the job.
        For i = Me.key To ds.Tables(0).Rows.Count - 1

            dr = ds.Tables(0).Rows(i)

            If i2 <= pc Then

                ' The 210 x 148 mm frame image is drawn first so all text lands on top of it. For
                ' the first label dp1 = 0.5 gives y = 5 + topmargin − 4, which is topmargin + 1
                ' mm. For the second label dp1 = 15.3 gives topmargin + 149 mm.
                e.Graphics.DrawImage(My.Resources.FrameChakuLaserPrint_v3, dp2 * 10 + leftmargin, dp1 * 10 + topmargin - 4, 210, 148)


                ' A blank siwake_cd leaves brcd empty, which skips both the sort barcode and its
                ' printed digits.
                Dim brcd As String
                'バーコード
                If BlankCheckValue(dr("siwake_cd").ToString(), TypeS.Str) = "" Then
                    brcd = ""
                Else
                    ' Substring(1, 6) skips the first character and keeps the next six, so 9993999
                    ' gives 993999 and 9994099 gives 994099. A non-blank value shorter than seven
                    ' characters makes Substring throw.
                    brcd = dr("siwake_cd").ToString().Substring(1, 6)
                End If


                If brcd <> "" Then

                    Dim obj As New GrapeCity.Win.BarCode.GcBarCode
                    ' The ITF barcode, with check digit enabled, gets a zero on each side of the
                    ' six digits, so 993999 becomes 09939990. The test placeholder XXXXXXX yields
                    ' XXXXXX, which is replaced by 00 because ITF encodes digits only.
                    obj.Type = GrapeCity.Win.BarCode.ValueType.BarType.ITF
                    obj.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    obj.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44.0F, 12.3F)
                    obj.CheckDigit = True
                    obj.Message = False
                    If brcd = "XXXXXX" Then
                        obj.Value = "00"
                    Else
                        obj.Value = "0" & brcd & "0"
                    End If
                    Dim buf As Image = obj.CreateMetafile()

                    ' The barcode metafile is placed in millimetres from the label origin plus
                    ' margins and sized 44 x 12.3 mm to match BarSize. It is disposed right after
                    ' drawing, before the next row.
                    e.Graphics.DrawImage(buf, CSng(dp2 * 10 + leftmargin) + 9.0F, CSng(dp1 * 10 + topmargin) - 0.8F, 44.0F, 12.3F)
                    buf.Dispose()
                    obj.Dispose()

                    ' The six digits are also printed as three pairs, so 993999 prints as
                    ' 99-39-99, followed by a short horizontal rule.
                    Dim s1 As String = brcd.Substring(0, 2)
                    Dim s2 As String = brcd.Substring(2, 2)
                    Dim s3 As String = brcd.Substring(4, 2)

                    list.stringLT(s1 & "-" & s2 & "-" & s3, dp2 + 5.2, dp1 + 0.2, 26, 3.8, 1.2)
                    list.line(dp2 + 5.2, dp1 + 1.1, dp2 + 4.5 + 4.6, dp1 + 1.1, 0.5)

                End If


                'データ
                st = ""

                '出荷先TEL
                list.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dp2 + 1.6, dp1 + 1.7, 12, 3.5, 0.5)
                ' Each recipient field is drawn three times: once in the main area and twice lower
                ' down (dp1 + 8 and beyond), with those two copies 10 units apart horizontally.
                ' Sender, date and item fields follow the same pattern.
                list.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dp2 + 1.6, dp1 + 1.65 + 8, 10, 2.2, 0.5)
                list.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dp2 + 1.6 + 10, dp1 + 1.65 + 8, 10, 2.2, 0.5)
                '出荷先〒
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    st = ""
                Else
                    ' A non-blank zip is shown as 〒 plus the first three characters, a hyphen and
                    ' everything from the fourth on, so 1234567 becomes 〒123-4567.
                    st = "〒" + Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If
                list.stringLT(st, dp2 + 1.6, dp1 + 2.15, 12, 3.5, 0.4)
                list.stringLT(st, dp2 + 4.15, dp1 + 1.65 + 8, 10, 1, 0.4)
                list.stringLT(st, dp2 + 4.15 + 10, dp1 + 1.65 + 8, 10, 1, 0.4)

                '出荷先住所
                'ビル名も印刷するため住所形式変更
                st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("todoke_add2"), TypeS.Str)

                list.stringLT(st, dp2 + 1.6, dp1 + 2.55, 11, 3.5, 1.6)
                list.stringLT(st, dp2 + 1.6, dp1 + 1.95 + 8, 10, 3.5, 0.75)
                list.stringLT(st, dp2 + 1.6 + 10, dp1 + 1.95 + 8, 10, 3.5, 0.75)

                '出荷先会社名
                st = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                list.stringLT(st, dp2 + 1.6, dp1 + 4.15, 12, 3.5, 0.6)
                list.stringLT(st, dp2 + 1.6, dp1 + 2.7 + 8, 10, 3.5, 0.4)
                list.stringLT(st, dp2 + 1.6 + 10, dp1 + 2.7 + 8, 10, 3.5, 0.4)

                '出荷先名前
                st = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                ' Honorific codes map 001 to 様, 002 to 御中 and 003 to 先生, and any other or blank
                ' code falls back to 様. The same mapping repeats for every name below.
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        st = st + "様"
                    Case "002"
                        st = st + "御中"
                    Case "003"
                        st = st + "先生"
                    Case Else
                        st = st + "様"
                End Select
                list.stringLT(st, dp2 + 1.6, dp1 + 4.75, 12, 3.5, 0.6)
                list.stringLT(st, dp2 + 1.6, dp1 + 3.1 + 8, 10, 3.5, 0.5)
                list.stringLT(st, dp2 + 1.6 + 10, dp1 + 3.1 + 8, 10, 3.5, 0.5)


                '出荷元
                st = ""
                ' When the requester and recipient ids match, irai_print_kbn chooses the sender
                ' block. 1 prints the requester's own details, 2 prints the company's details with
                ' the representative's name, and any other value prints no sender block. The ids
                ' are compared as text, so two NULL ids (both empty) count as matching.
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    '依頼人＝出荷先
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"    '出荷元TELあり
                            list.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.94, dp1 + 5.4, 11, 3.2, 0.3)
                            list.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.85, dp1 + 4.25 + 7.4, 11, 2, 0.3)
                            list.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.85 + 10, dp1 + 4.23 + 7.4, 11, 2, 0.3)
                        Case "2"    '当社ＴＥＬあり
                            list.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dp2 + 1.94, dp1 + 5.4, 11, 3.2, 0.3)
                            list.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dp2 + 1.85, dp1 + 4.25 + 7.4, 11, 2, 0.3)
                            list.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dp2 + 1.85 + 10, dp1 + 4.23 + 7.4, 11, 2, 0.3)
                    End Select

                    '出荷元郵便券
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"        '出荷元
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                st = ""
                            Else
                                st = "〒" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            list.stringLT(st, dp2 + 1.94, dp1 + 5.7, 11, 3.2, 0.3)

                            list.stringLT(st, dp2 + 4.2, dp1 + 4.25 + 7.4, 11, 1, 0.3)
                            list.stringLT(st, dp2 + 4.2 + 10, dp1 + 4.23 + 7.4, 11, 1, 0.3)

                            '出荷元住所１．２
                            '住所を表示するように変更
                            st = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                            ' add2 goes on a new line only when present, so a one-line address
                            ' does not leave a blank line.
                            If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString() <> "" Then
                                st = st & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            End If

                            '会社名がある時
                            If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString() <> "" Then
                                '住所２行用
                                list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.4)

                                list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)
                                list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)

                            Else
                                '会社名がない時 住所３行nまで印刷
                                list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.7)

                                list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                                list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                            End If


                            '出荷元会社名
                            st = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            ' The company/様方 line sits between the address and the personal name.
                            ' When it is empty, an empty string is drawn and the space stays
                            ' blank.
                            list.stringLT(st, dp2 + 1.94, dp1 + 6.4, 11, 6.5, 0.3)

                            list.stringLT(st, dp2 + 1.85, dp1 + 4.95 + 7.4, 11, 3.2, 0.2)
                            list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.93 + 7.4, 11, 3.2, 0.2)

                            '出荷元名前
                            st = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    st = st + "様"
                                Case "002"
                                    st = st + "御中"
                                Case "003"
                                    st = st + "先生"
                                Case Else
                                    st = st + "様"
                            End Select
                            list.stringLT(st, dp2 + 1.94, dp1 + 6.7, 12, 6.5, 0.3)

                            list.stringLT(st, dp2 + 1.85, dp1 + 5.15 + 7.4, 11, 3.2, 0.27)
                            list.stringLT(st, dp2 + 1.85 + 10, dp1 + 5.13 + 7.4, 11, 3.2, 0.27)

                        ' In this branch the taller address box is chosen by checking company_name
                        ' rather than irai_name2. daihyo_name takes the place of the personal
                        ' name, with a trailing space but no honorific.
                        Case "2"        '当社
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                st = ""
                            Else
                                st = "〒" + Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            list.stringLT(st, dp2 + 1.94, dp1 + 5.7, 11, 3.2, 0.3)

                            list.stringLT(st, dp2 + 4.2, dp1 + 4.25 + 7.4, 11, 1, 0.3)
                            list.stringLT(st, dp2 + 4.2 + 10, dp1 + 4.23 + 7.4, 11, 1, 0.3)

                            '当社住所１．２
                            st = BlankCheckValue(dr("company_add1"), TypeS.Str)
                            If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString() <> "" Then
                                st = st & vbCrLf & BlankCheckValue(dr("company_add2"), TypeS.Str)
                            End If

                            '会社名がある時
                            If BlankCheckValue(dr("company_name"), TypeS.Str).ToString() <> "" Then
                                '住所２行用
                                list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.4)

                                list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)
                                list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)

                            Else
                                '会社名がない時 住所３行nまで印刷
                                list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.7)

                                list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                                list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                            End If

                            '当社会社名
                            st = BlankCheckValue(dr("company_name"), TypeS.Str)
                            list.stringLT(st, dp2 + 1.94, dp1 + 6.4, 11, 6.5, 0.3)

                            list.stringLT(st, dp2 + 1.85, dp1 + 4.95 + 7.4, 11, 3.2, 0.2)
                            list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.93 + 7.4, 11, 3.2, 0.2)

                            '代表者名
                            st = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            list.stringLT(st, dp2 + 1.94, dp1 + 6.7, 11, 6.5, 0.3)

                            list.stringLT(st, dp2 + 1.85, dp1 + 5.15 + 7.4, 11, 3.2, 0.27)
                            list.stringLT(st, dp2 + 1.85 + 10, dp1 + 5.13 + 7.4, 11, 3.2, 0.27)
                    End Select

                Else
                    '依頼人と出荷先異なる時

                    '出荷元
                    '出荷元TELあり
                    list.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.94, dp1 + 5.4, 11, 3.2, 0.3)
                    list.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.85, dp1 + 4.25 + 7.4, 11, 2, 0.27)
                    list.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 1.85 + 10, dp1 + 4.23 + 7.4, 11, 2, 0.27)

                    '--郵便番号--
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        st = ""
                    Else
                        st = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    list.stringLT(st, dp2 + 1.94, dp1 + 5.7, 11, 3.2, 0.3)

                    list.stringLT(st, dp2 + 4.2, dp1 + 4.25 + 7.4, 11, 1, 0.3)
                    list.stringLT(st, dp2 + 4.2 + 10, dp1 + 4.23 + 7.4, 11, 1, 0.3)

                    '--住所１．２--
                    st = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                    If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString() <> "" Then
                        st = st & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    End If

                    '会社名がある時
                    If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString() <> "" Then
                        '住所２行用
                        list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.4)

                        list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)
                        list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.4)

                    Else
                        '会社名がない時 住所３行nまで印刷
                        list.stringLT(st, dp2 + 1.94, dp1 + 6, 11, 3.2, 0.7)

                        list.stringLT(st, dp2 + 1.85, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                        list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.51 + 7.4, 10, 3.2, 0.7)
                    End If

                    ' When the ids differ, the requester's block is printed whatever
                    ' irai_print_kbn holds. It uses the same zip, address and honorific rules as
                    ' the matching-id branch.
                    st = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    list.stringLT(st, dp2 + 1.94, dp1 + 6.4, 11, 6.5, 0.3)
                    list.stringLT(st, dp2 + 1.85, dp1 + 4.95 + 7.4, 11, 3.2, 0.2)
                    list.stringLT(st, dp2 + 1.85 + 10, dp1 + 4.93 + 7.4, 11, 3.2, 0.2)

                    '--名前--
                    st = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            st = st + "様"
                        Case "002"
                            st = st + "御中"
                        Case "003"
                            st = st + "先生"
                        Case Else
                            st = st + "様"
                    End Select
                    list.stringLT(st, dp2 + 1.94, dp1 + 6.7, 11, 3.2, 0.3)

                    list.stringLT(st, dp2 + 1.85, dp1 + 5.15 + 7.4, 11, 3.2, 0.27)
                    list.stringLT(st, dp2 + 1.85 + 10, dp1 + 5.13 + 7.4, 11, 3.2, 0.27)
                End If


                '品名の印刷
                st = ""

                ' Item lines are built only for flags equal to '1', and a CRLF is added only if st
                ' already holds text. A quantity of 0 or blank adds nothing; any other quantity
                ' appends " × n". For example, name A with quantity 2 and name B with quantity 0
                ' give "A × 2" and then "B" on the next line.
                If dr("print_flg1").ToString() = "1" Then st = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)

                If dr("print_flg2").ToString() = "1" Then
                    If st <> "" Then
                        st = st + vbCrLf
                    End If
                    st = st + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                End If

                If dr("print_flg3").ToString() = "1" Then
                    If st <> "" Then
                        st = st + vbCrLf
                    End If
                    st = st + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                End If
                list.stringLT(st, dp2 + 1.94, dp1 + 7.05, 10, 6.5, 0.55)

                list.stringLT(st, dp2 + 1.85, dp1 + 5.4 + 7.4, 8, 3.5, 0.9)
                list.stringLT(st, dp2 + 1.85 + 10, dp1 + 5.4 + 7.4, 8, 3.5, 0.9)

                'スピードと摘用
                st = ""
                ' tekiyo and nosi print only when their own kbn is '1'; otherwise nothing is drawn
                ' in their place.
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    st = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    list.stringLT(st, dp2 + 1.94, dp1 + 7.6, 10, 3, 0.5)
                End If

                st = ""
                If dr("nosi_print_kbn").ToString() = "1" Then
                    st = BlankCheckValue(dr("nosi"), TypeS.Str)
                    list.stringLT(st, dp2 + 1.94, dp1 + 8.1, 10, 3, 0.5)
                End If

                ' A non-blank toiawase must hold at least 12 characters, since it is printed as
                ' three groups of four. For example, 111111111111 prints as 1111-1111-1111 at
                ' three positions.
                Dim toiawase As String = BlankCheckValue(dr("toiawase"), TypeS.Str)
                'バーコード
                If toiawase <> "" Then

                    list.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), dp2 + 10 * 0.845, dp1 + 1.3, 10, 2.1, 0.5)
                    list.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), dp2 + 10 * 0.675, dp1 + 2.45 + 7.9, 10, 2.3, 0.5)
                    list.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), dp2 + 10 * 0.775 + 9, dp1 + 2.45 + 7.9, 10, 2.3, 0.5)

                    Dim obj As New GrapeCity.Win.BarCode.GcBarCode
                    ' NW7 needs start and stop characters, so the value is wrapped in "a" on both
                    ' ends, with no check digit. The metafile is placed 54 mm right and 78 mm
                    ' below the label origin at 53 x 13 mm. The MessageFont created here is
                    ' disposed along with the barcode.
                    obj.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    obj.Value = "a" & dr("toiawase").ToString() & "a"
                    obj.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    obj.CheckDigit = False
                    obj.MessageFont = New Font("Courier New", 7)
                    Dim buf As Image = obj.CreateMetafile()
                    e.Graphics.DrawImage(buf, dp2 * 10 + 54 + leftmargin, dp1 * 10 + 78 + topmargin, 53, 13)
                    buf.Dispose()
                    obj.MessageFont.Dispose()
                    obj.Dispose()

                End If

                '受付月日
                If dr("ukedt_print_kbn").ToString() = "1" Then
                    ' The year is padded to four characters and its last two are kept, so a
                    ' four-digit year prints as two digits and a blank year prints as two spaces.
                    ' Month and day are padded to width two with spaces.
                    list.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " ").Substring(2, 2), dp2 + 7 + 0, dp1 + 2.33, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 8, dp1 + 2.33, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 9, dp1 + 2.33, 11, 0.5, 0.5)

                    list.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " ").Substring(2, 2), dp2 + 7.2, dp1 + 2.7 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 8.1, dp1 + 2.7 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 8.95, dp1 + 2.7 + 8, 11, 0.5, 0.5)

                    list.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " ").Substring(2, 2), dp2 + 7.2 + 10, dp1 + 2.75 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 8.1 + 10, dp1 + 2.75 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 9.2 + 10, dp1 + 2.75 + 8, 11, 0.5, 0.5)
                End If

                If dr("haitatu_print_kbn").ToString() = "1" Then

                    ' Comparing a string with Nothing treats Nothing as an empty string, so a NULL
                    ' kibo_dt (whose ToString is empty) skips the date. Otherwise the month and
                    ' day print as two digits each.
                    If dr("kibo_dt").ToString() <> Nothing Then

                        Dim dt As DateTime = Convert.ToDateTime(dr("kibo_dt"))

                        list.stringLT(dt.Month.ToString("00"), dp2 + 7.5, dp1 + 2.73, 11, 0.5, 0.5)
                        list.stringLT(dt.Day.ToString("00"), dp2 + 8.35, dp1 + 2.73, 11, 0.5, 0.5)

                        list.stringLT(dt.Month.ToString("00"), dp2 + 7.55, dp1 + 3.2 + 7.9, 11, 0.5, 0.5)
                        list.stringLT(dt.Day.ToString("00"), dp2 + 8.55, dp1 + 3.2 + 7.9, 11, 0.5, 0.5)

                        list.stringLT(dt.Month.ToString("00"), dp2 + 7.55 + 10, dp1 + 3.2 + 7.9, 11, 0.5, 0.5)
                        list.stringLT(dt.Day.ToString("00"), dp2 + 8.52 + 10, dp1 + 3.2 + 7.9, 11, 0.5, 0.5)

                    End If

                End If

                ' A numeric kibo_jikan is truncated with Int and mapped to a printed time band.
                ' For example, the test values 10, 18 and 20 print 午前中, 18～20時 and 19～21時. Zero,
                ' negatives and values above 21 print 指定なし, and empty or non-numeric values print
                ' nothing.
                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Dim syoki As Object = Int(dr("kibo_jikan").ToString())
                        If syoki >= 1 AndAlso syoki <= 11 Then
                            list.stringLT("午前中", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("午前中", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("午前中", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        ElseIf syoki >= 12 AndAlso syoki <= 13 Then
                        ElseIf syoki >= 14 AndAlso syoki <= 15 Then
                            list.stringLT("14～16時", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("14～16時", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("14～16時", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        ElseIf syoki >= 16 AndAlso syoki <= 17 Then
                            list.stringLT("16～18時", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("16～18時", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("16～18時", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        ElseIf syoki >= 18 AndAlso syoki <= 19 Then
                            list.stringLT("18～20時", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("18～20時", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("18～20時", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        ElseIf syoki >= 20 AndAlso syoki <= 21 Then
                            list.stringLT("19～21時", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("19～21時", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("19～21時", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        Else
                            list.stringLT("指定なし", dp2 + 7.55, dp1 + 3.1, 11, 1.5, 0.4)
                            list.stringLT("指定なし", dp2 + 7.55, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                            list.stringLT("指定なし", dp2 + 7.55 + 10, dp1 + 3.6 + 7.88, 11, 1.5, 0.4)
                        End If

                    End If
                End If

                ' cool_kbn 1 or 2 draws a filled box and then the white label text on top of it.
                ' Any other value, including the test row's 0, draws no mark.
                Select Case dr("cool_kbn").ToString()
                    Case "1" 'クール冷蔵
                        list.wakufill(dp2 + 9.3, dp1 + 0.15, 1.6, 0.8)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", dp2 + 9.15, dp1 + 0.15, 2, 0.9, 22)
                    Case "2" 'クール冷凍
                        list.wakufill(dp2 + 9.3, dp1 + 0.15, 1.6, 0.8)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", dp2 + 9.15, dp1 + 0.15, 2, 0.9, 22)
                End Select


                '左上枠内の電話番号「0570-01-9625」の上にある依頼者（受領証のTEL）の電話番号を出力

                st = ""
                ' lcd is printed at three positions, following the same layout pattern as the
                ' other fields. The number drawn after it is a fixed literal and is not taken from
                ' the row.
                st = BlankCheckValue(dr("lcd"), TypeS.Str)

                list.stringLT(st, dp2 + 6.83, dp1 + 5.38, 10, 1, 0.3)
                list.stringLT(st, dp2 + 9.55, dp1 + 8.15 + 5.2, 10, 1, 0.3)
                list.stringLT(st, dp2 + 8.95 + 10, dp1 + 8.15 + 5.2, 10, 1, 0.3)

                list.stringLT("0120-01-9625", dp2 + 6.85, dp1 + 9.28, 8, 1, 0.4)
                list.stringLT("0120-01-9625", dp2 + 7 + 10, dp1 + 9.54, 8, 1.3, 0.3)

                ' The 迄 date is today plus 29 days, taken from the machine clock on every page
                ' rather than from the data. It prints as a two-digit year followed by two-digit
                ' month and day.
                Dim td As DateTime = DateTime.Today.AddDays(29)
                list.stringLT(td.Year.ToString.Substring(2, 2) + "年" + td.Month.ToString("00") + "月" + td.Day.ToString("00") + "日迄", dp2 + 3.4, dp1 + 8.67, 7, 2.2, 0.4)
                list.stringLT(td.Year.ToString.Substring(2, 2) + "年" + td.Month.ToString("00") + "月" + td.Day.ToString("00") + "日迄", dp2 + 3.45 + 10, dp1 + 8.3, 7, 0.9, 0.3)

                '------------------------------
                'A5
                '------------------------------

                list.stringLC("TEL." & BlankCheckValue(dr("todoke_tel"), TypeS.Str), dp2 + 11.63, dp1 + 0.7, 12, 3.5, 0.5)

                ' The right-hand block, from x ≈ 11.6 units on, repeats the recipient, sender,
                ' items and dates at other positions and sizes. It applies the same zip format,
                ' honorific mapping and kbn checks as the left side.
                st = ""
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    st = ""
                Else
                    st = "〒" + Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If
                list.stringLC(st, dp2 + 11.63, dp1 + 1.1, 11, 3.5, 0.5)

                '住所１．２-------------------
                '2020/05/22 改行を入れるように
                st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                ' As on the left side, the two address parts are always separated by CRLF, even
                ' when add2 is empty.
                list.stringLT(st, dp2 + 11.63, dp1 + 1.5, 12, 3.5, 2)

                '会社名----------------------
                st = ""
                st = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                list.stringLT(st, dp2 + 11.63, dp1 + 3.5, 12, 3.5, 0.5)

                st = ""
                st = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        st = st + "様"
                    Case "002"
                        st = st + "御中"
                    Case "003"
                        st = st + "先生"
                    Case Else
                        st = st + "様"
                End Select
                list.stringLT(st, dp2 + 11.63, dp1 + 4.1, 12, 3.5, 0.6)


                st = ""
                ' Same sender selection as the left side. Matching ids use irai_print_kbn 1 or 2,
                ' any other value prints nothing, and differing ids always print the requester.
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    '依頼人＝出荷先
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            list.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 12, dp1 + 4.7, 12, 2.2, 0.4)

                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                st = ""
                            Else
                                st = "〒" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            list.stringLT(st, dp2 + 12, dp1 + 5, 12, 1.2, 0.4)

                            st = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                            If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString() <> "" Then
                                st = st + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            End If
                            If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString() <> "" Then
                                list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.6)
                            Else
                                list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.9)
                            End If

                            st = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            list.stringLT(st, dp2 + 12, dp1 + 5.9, 11, 6, 0.3)

                            st = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    st = st + "様"
                                Case "002"
                                    st = st + "御中"
                                Case "003"
                                    st = st + "先生"
                                Case Else
                                    st = st + "様"
                            End Select
                            list.stringLT(st, dp2 + 12, dp1 + 6.19, 11, 6, 0.35)

                        Case "2"
                            list.stringLT("TEL." & BlankCheckValue(dr("company_tel"), TypeS.Str), dp2 + 12, dp1 + 4.7, 12, 2.2, 0.4)

                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                st = ""
                            Else
                                st = "〒" + Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            list.stringLT(st, dp2 + 12, dp1 + 5, 12, 1.2, 0.4)

                            st = BlankCheckValue(dr("company_add1"), TypeS.Str)
                            If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString() <> "" Then
                                st = st + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            End If
                            If BlankCheckValue(dr("company_name"), TypeS.Str).ToString() <> "" Then
                                list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.6)
                            Else
                                list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.9)
                            End If

                            st = BlankCheckValue(dr("company_name"), TypeS.Str)
                            list.stringLT(st, dp2 + 12, dp1 + 5.9, 11, 6, 0.3)

                            st = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            list.stringLT(st, dp2 + 12, dp1 + 6.19, 11, 6, 0.35)
                    End Select
                Else
                    '依頼人と出荷先異なる時
                    list.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), dp2 + 12, dp1 + 4.7, 12, 2.2, 0.4)

                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        st = ""
                    Else
                        st = "〒" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    list.stringLT(st, dp2 + 12, dp1 + 5, 12, 1.2, 0.4)

                    st = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                    If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString() <> "" Then
                        st = st + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    End If
                    If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString() <> "" Then
                        list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.6)
                    Else
                        list.stringLT(st, dp2 + 12, dp1 + 5.33, 11, 6, 0.9)
                    End If

                    st = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    list.stringLT(st, dp2 + 12, dp1 + 5.9, 11, 6, 0.3)

                    st = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            st = st + "様"
                        Case "002"
                            st = st + "御中"
                        Case "003"
                            st = st + "先生"
                        Case Else
                            st = st + "様"
                    End Select
                    list.stringLT(st, dp2 + 12, dp1 + 6.19, 11, 6, 0.35)
                End If


                '品名の印刷
                st = ""
                If dr("print_flg1").ToString() = "1" Then st = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)

                If dr("print_flg2").ToString() = "1" Then
                    If st <> "" Then
                        st = st + vbCrLf
                    End If
                    st = st + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                End If

                If dr("print_flg3").ToString() = "1" Then
                    If st <> "" Then
                        st = st + vbCrLf
                    End If
                    st = st + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                End If

                ' The item text is rebuilt from the row with the same flag and quantity rules,
                ' then drawn once in a smaller size.
                list.stringLT(st, dp2 + 12.1, dp1 + 6.47, 8, 5.6, 0.7)

                st = ""
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    st = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    list.stringLT(st, dp2 + 12.1, dp1 + 7.2, 8, 5.6, 0.2)
                End If

                st = ""
                If dr("nosi_print_kbn").ToString() = "1" Then
                    st = BlankCheckValue(dr("nosi"), TypeS.Str)
                    list.stringLT(st, dp2 + 12.1, dp1 + 7.4, 8, 5.6, 0.2)
                End If

                '--------------------------------
                If toiawase <> "" Then

                    ' Here the tracking number appears only once. The second NW7 barcode is placed
                    ' 147 mm right of the label origin and is 14 mm tall instead of 13.
                    list.stringLC(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), dp2 + 10 * 1.76, dp1 + 0.2, 10, 2.3, 0.5)

                    Dim obj As New GrapeCity.Win.BarCode.GcBarCode
                    obj.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    obj.Value = "a" & dr("toiawase").ToString() & "a"
                    obj.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    obj.CheckDigit = False
                    obj.MessageFont = New Font("Courier New", 7)
                    Dim buf As Image = obj.CreateMetafile()
                    e.Graphics.DrawImage(buf, dp2 * 10 + 147 + leftmargin, dp1 * 10 + 78 + topmargin, 53, 14)
                    buf.Dispose()
                    obj.MessageFont.Dispose()
                    obj.Dispose()

                End If

                If dr("ukedt_print_kbn").ToString() = "1" Then
                    ' The reception date in this block uses the same two-digit year and space
                    ' padding as the left copies, shifted 10 units right.
                    list.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " ").Substring(2, 2), dp2 + 7 + (10), dp1 + 1.33, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 8.1 + (10), dp1 + 1.33, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "), dp2 + 9 + (10), dp1 + 1.33, 11, 0.5, 0.5)
                End If

                If dr("haitatu_print_kbn").ToString() = "1" Then

                    If dr("kibo_dt").ToString() <> Nothing Then

                        Dim dt As DateTime = Convert.ToDateTime(dr("kibo_dt"))

                        list.stringLT(dt.Month.ToString("00"), dp2 + 7.5 + (10), dp1 + 1.73, 11, 0.5, 0.5)
                        list.stringLT(dt.Day.ToString("00"), dp2 + 8.5 + (10), dp1 + 1.73, 11, 0.5, 0.5)

                    End If

                End If

                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Dim syoki As Object = Int(dr("kibo_jikan").ToString())
                        If syoki >= 1 AndAlso syoki <= 11 Then
                            list.stringLT("午前中", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        ElseIf syoki >= 12 AndAlso syoki <= 13 Then
                        ElseIf syoki >= 14 AndAlso syoki <= 15 Then
                            list.stringLT("14～16時", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        ElseIf syoki >= 16 AndAlso syoki <= 17 Then
                            list.stringLT("16～18時", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        ElseIf syoki >= 18 AndAlso syoki <= 19 Then
                            list.stringLT("18～20時", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        ElseIf syoki >= 20 AndAlso syoki <= 21 Then
                            list.stringLT("19～21時", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        Else
                            list.stringLT("指定なし", dp2 + 7.5 + (10), dp1 + 2.1, 11, 2.2, 0.5)
                        End If
                    End If
                End If

                ' In this block each cool kind draws three smaller marks, two low on the label and
                ' one near the top right, in addition to the larger mark drawn earlier for the
                ' left area.
                Select Case dr("cool_kbn").ToString()
                    Case "1" 'クール冷蔵
                        list.wakufill(dp2 + 4.73, dp1 + 9.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", dp2 + 4.63, dp1 + 9.2, 1, 0.4, 10)

                        list.wakufill(dp2 + 3.95 + 10, dp1 + 9.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", dp2 + 3.85 + 10, dp1 + 9.2, 1, 0.4, 10)

                        list.wakufill(dp2 + 14.8, dp1 + 0.1, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", dp2 + 14.7, dp1 + 0.15, 1, 0.4, 10)

                    Case "2" 'クール冷凍
                        list.wakufill(dp2 + 4.73, dp1 + 9.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", dp2 + 4.63, dp1 + 9.2, 1, 0.4, 10)

                        list.wakufill(dp2 + 3.95 + 10, dp1 + 9.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", dp2 + 3.85 + 10, dp1 + 9.2, 1, 0.4, 10)

                        list.wakufill(dp2 + 14.8, dp1 + 0.1, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", dp2 + 14.7, dp1 + 0.15, 1, 0.4, 10)
                End Select


                '左上枠内の電話番号「0570-01-9625」の上にある依頼者（受領証のTEL）の電話番号を出力

                st = ""
                st = BlankCheckValue(dr("lcd"), TypeS.Str)

                ' lcd appears once more near the top right in a smaller size, and the same fixed
                ' literal is drawn lower down.
                list.stringLT(st, dp2 + 18.9, dp1 + 2.5, 7, 1, 0.3)
                list.stringLT("0120-01-9625", dp2 + 13.4, dp1 + 8 - 0.04, 8, 1, 0.4)

                'フリー項目印字
                Try
                    ' Free items are drawn for every label and offset from that label's origin, so
                    ' each entry's x and y are relative to the label, not the sheet. Each kind
                    ' parses inside its own Try, so one malformed entry is skipped without
                    ' stopping the others.
                    If fixprintdata.Count > 0 Then

                        For Each t As String() In fixprintdata

                            Dim fx1 As Decimal = 0
                            Dim fy1 As Decimal = 0
                            Dim fx2 As Decimal = 0
                            Dim fy2 As Decimal = 0
                            Dim px As Decimal

                            ' syurui chooses the shape without regard to case. LINE and PIE run
                            ' from x,y to x1,y1 with wid as the numeric value passed last. MOJI
                            ' draws moji at x,y with mojisize as the size and wid/heig as the box.
                            ' Unknown kinds are ignored.
                            Select Case t(7).ToUpper

                                Case "LINE"

                                    Try
                                        fx1 = System.Convert.ToDecimal(t(1))
                                        ' Offsets are added to the label origin in list units, so
                                        ' an x of 1.5 on the second label lands 15 mm right of dp2
                                        ' and a y of 1 lands 10 mm below dp1 = 15.3.
                                        fx1 = dp2 + (fx1)
                                        fx2 = System.Convert.ToDecimal(t(3))
                                        fx2 = dp2 + (fx2)
                                        fy1 = System.Convert.ToDecimal(t(2))
                                        fy1 = dp1 + (fy1)
                                        fy2 = System.Convert.ToDecimal(t(4))
                                        fy2 = dp1 + (fy2)
                                        ' The Convert calls parse with the current culture, so the
                                        ' decimal separator in the XML must match the machine's
                                        ' settings or the entry is skipped.
                                        px = New Decimal(System.Convert.ToDouble(t(5)))
                                        list.line(fx1, fy1, fx2, fy2, CDbl(px))
                                    Catch ex As Exception

                                    End Try

                                Case "PIE"

                                    Try
                                        fx1 = System.Convert.ToDecimal(t(1))
                                        fx1 = dp2 + (fx1)
                                        fx2 = System.Convert.ToDecimal(t(3))
                                        fx2 = dp2 + (fx2)
                                        fy1 = System.Convert.ToDecimal(t(2))
                                        fy1 = dp1 + (fy1)
                                        fy2 = System.Convert.ToDecimal(t(4))
                                        fy2 = dp1 + (fy2)
                                        px = New Decimal(System.Convert.ToDouble(t(5)))
                                        list.pie(fx1, fy1, fx2, fy2, CDbl(px))
                                    Catch ex As Exception

                                    End Try

                                Case "MOJI"

                                    Try
                                        fx1 = System.Convert.ToDecimal(t(1))
                                        fx1 = dp2 + (fx1)
                                        fy1 = System.Convert.ToDecimal(t(2))
                                        fy1 = dp1 + (fy1)

                                        ' An empty wid passes a 0 x 0 box. Otherwise both wid and
                                        ' heig must parse, or the entry is skipped.
                                        If t(5) = "" Then
                                            list.stringLT(t(8), fx1, fy1, System.Convert.ToDecimal(t(9)), 0, 0)
                                        Else
                                            list.stringLT(t(8), fx1, fy1, System.Convert.ToDecimal(t(9)), CDec(t(5)), CDec(t(6)))
                                        End If

                                    Catch ex As Exception

                                    End Try

                            End Select

                        Next

                    End If

                Catch ex As Exception

                End Try

            Else
                ' Reaching row pc + 1 ends the page without drawing it and without advancing key,
                ' so that row starts the next page.
                Exit For
            End If

            ' Only after the first label does dp1 move down by startp2: 14.8 units, which is 148
            ' mm, the frame height. After the second label dp1 stays put, since no third label
            ' fits.
            i2 = i2 + 1
            If i2 <= pc Then

                'フォーム内改行
                dp1 = dp1 + startp2


            End If

            ' key advances only after a row is drawn, so it always names the next undrawn row.
            Me.key = Me.key + 1

        Next

        ' Rows remain, so another page follows and il_page counts it.
        If Me.key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True

            ' In preview, the current key is stored as the first row of the next page. Outside
            ' preview, a range print stops once il_page passes ToPage: with FromPage 2 and ToPage
            ' 3 it stops after page 3 because il_page becomes 4. Any other print range keeps going
            ' and clears printStart so the FromPage jump is not repeated.
            If pagePreViewFlg = True Then
                'プレビュー表示で次ページ開始ChDkey
                pageStartKey.Add(Me.key)
            ElseIf pagePreViewFlg = False Then
                'ページ指定印刷時 →指定ページまで印刷する
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    '一部印刷時の開始ページを一度変更したら１＝すべて印刷する場合も開始ページのデルフォルト=１へは戻らない為
                    '=３からなら＝すべて印刷時の開始ページを一度3ページ以降へ設定したら１ページに戻らない為　３以降印刷してしまった）
                    printStart = False
                Else
                    '指定した最終ページ迄印刷したら終了
                    e.HasMorePages = False
                    ' Ending a range resets key, the page numbers and printStart, so the next run
                    ' starts from row 0. pagePreViewFlg is left unchanged in this branch.
                    Me.key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' The last row has been drawn, so the job ends. il_totalpage gets the final page
            ' number, and key and il_page return to their starting values. pagePreViewFlg is
            ' cleared, so after a preview the next run is handled as a real print and records no
            ' more page starts.
            e.HasMorePages = False
            Me.key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True

        End If

    End Sub

End Class
