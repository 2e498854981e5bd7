' Builds carrier shipping-label rows and writes them to CSV files. For each sales detail row,
' ue_print_export picks a carrier by its dentype code. The carrier builder (perikan for 801) adds
' a fixed-layout row to that carrier's plain list, and premiumexport fills a 73-column row for the
' matching list ending in "p". Later, ue_export asks a dialog loaded from hassou.dll for one file
' name and one flag per carrier, then writes either list through ue_WriteCsv as Shift_JIS text.
' CreatePremiumExportSQL builds the query for one detail row, using the same control-number
' formula that perikan puts in field 12.
Imports System.Data.OleDb
Imports System.Text
Imports cls
Imports cmn
Imports print
Imports System.IO
Imports MarketplaceWebService
Imports MarketplaceWebService.Model

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
    ''' <summary>
    ''' Reads the eight lists that ue_print_export filled earlier and does not clear them, so
    ''' calling it twice writes the same rows again.
    ''' </summary>
    Private Sub ue_export()
        Dim dllFileName As String = Application.StartupPath & "\hassou.dll"
        Dim asm As System.Reflection.Assembly
        ' The DLL is loaded from the application folder, and a missing or unloadable file raises
        ' an exception out of this method.
        asm = System.Reflection.Assembly.LoadFrom(dllFileName)

        Dim objType As Type
        ' GetType returns Nothing when the type is absent, and CreateInstance then throws, so a
        ' mismatched DLL fails here before any dialog appears.
        objType = asm.GetType("hassou.Frm_PrintDenpyo_export")
        ' bas is typed Object, so ShowDialog and every property read below are resolved by late
        ' binding at run time.
        Dim bas As Object = Activator.CreateInstance(objType)
        bas.ShowDialog()
        ' ib_rt False is treated as cancel, and no file is written for any carrier.
        If bas.ib_rt = False Then
            Exit Sub
        End If
        ' The count tested is always the plain list, even when the premium list is the one
        ' written. A carrier is skipped when no file name was chosen or no plain rows exist.
        If bas.prikan_file <> "" And perikancnt.Count > 0 Then
            ' The _pre flag picks the premium list and is also passed on as the header flag, so
            ' only premium files get the 73-name header row.
            If bas.prikan_pre = True Then
                If ue_WriteCsv(bas.prikan_file, perikancntp, bas.prikan_pre) = False Then
                    ' The first failed write stops the method, so later carriers are not written
                    ' while files already written stay on disk.
                    Exit Sub
                End If

            Else
                If ue_WriteCsv(bas.prikan_file, perikancnt, bas.prikan_pre) = False Then
                    Exit Sub
                End If
            End If
        End If
        ' Same rule for the kuronko file, which takes rows from the sollatec lists.
        If bas.kuronko_file <> "" And sollateccnt.Count > 0 Then
            If bas.kuronko_pre = True Then
                If ue_WriteCsv(bas.kuronko_file, sollateccntp, bas.kuronko_pre) = False Then
                    Exit Sub
                End If
            Else
                If ue_WriteCsv(bas.kuronko_file, sollateccnt, bas.kuronko_pre) = False Then
                    Exit Sub
                End If
            End If
        End If
        ' The sagawa lists hold rows from both code 803 and code 804, so those two codes share one
        ' file.
        If bas.sagawa_file <> "" And sagawacnt.Count > 0 Then
            If bas.sagawa_pre = True Then
                If ue_WriteCsv(bas.sagawa_file, sagawacntp, bas.sagawa_pre) = False Then
                    Exit Sub
                End If

            Else
                If ue_WriteCsv(bas.sagawa_file, sagawacnt, bas.sagawa_pre) = False Then
                    Exit Sub
                End If
            End If

        End If
        ' Last carrier, and the order of the four blocks decides which files exist after an early
        ' stop.
        If bas.yupack_file <> "" And yupackcnt.Count > 0 Then
            If bas.yupack_pre = True Then
                If ue_WriteCsv(bas.yupack_file, yupackcntp, bas.yupack_pre) = False Then
                    Exit Sub
                End If
            Else
                If ue_WriteCsv(bas.yupack_file, yupackcnt, bas.yupack_pre) = False Then
                    Exit Sub
                End If
            End If

        End If
        Return
    End Sub
    ''' <summary>
    ''' Returns True when every row was written and False after showing the exception message.
    ''' </summary>
    Private Function ue_WriteCsv(ByVal filename As String, ByVal p As List(Of String()), ByVal headerflg As Boolean) As Boolean
        'ファイルへ書き込み
        Dim fsName As String
        fsName = filename
        ' The whole file, header included, is encoded as Shift_JIS.
        Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")
        'ビルトイン変換器を使う
        Dim sw As StreamWriter
        Try
            ' Append is False, so an existing file is overwritten. If the file cannot be opened,
            ' the method returns False before anything is written.
            sw = New StreamWriter(fsName, False, enc)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        'ファイルを開く
        'StreamWriterの作成(ファイルが無ければ作成)
        Try
            ' The header has 73 names, the same count as the array ue_print_export allocates for
            ' premium rows.
            If headerflg = True Then
                Dim header() As String = {"管理番号", "会社CD", "受付番号", "受付日", "行番号", "入力順番", "依頼主ID", "依頼主名", "依頼主敬称", "依頼主ｶﾅ",
                                              "依頼主郵便番号", "依頼主住所1", "依頼主住所2", "依頼主会社様方", "依頼主電話番号", "依頼主FAX番号", "依頼主携帯番号",
                                              "依頼主email", "依頼主欄備考", "届け先ID", "届け先名", "届け先敬称", "届け先ｶﾅ", "届け先郵便番号", "届け先住所1",
                                              "届け先住所2", "届け先会社様方", "届け先電話番号", "届け先FAX番号", "届け先携帯番号", "届け先email", "商品番号1",
                                              "商品分類1", "商品名1", "商品数量1", "商品単価1", "商品金額1", "商品番号2", "商品分類2", "商品名2", "商品数量2",
                                              "商品単価2", "商品金額2", "商品番号3", "商品分類3", "商品名3", "商品数量3", "商品単価3", "商品金額3", "商品合計金額",
                                              "送料", "クール区分", "総合計金額", "発送予定日", "配達希望日", "配達希望時間", "摘要", "のし名称", "印刷枚数",
                                              "小口伝票印刷枚数", "送り状名称", "発送元農園名", "発送元代表者名", "発送元郵便番号", "発送元住所１", "発送元住所２",
                                              "発送元電話番号", "発送元FAX番号", "発送元E-mail", "発送元銀行", "発送元銀行支店", "発送元銀行口座番号/発送元郵便口座番号", "発送元銀行口座名/発送元郵便口座名"}

                sw.Write(String.Join(",", header))
                sw.Write(Chr(13) + Chr(10))
            End If
            For Each it As String() In p
                Dim itl As Integer = it.Length
                ' fmm is the last index, so a comma follows every field except the last. For
                ' example, {"a","b","c"} becomes a,b,c followed by CRLF, and an empty array gives
                ' an empty line.
                Dim fmm As Integer = itl - 1

                Dim lastIndex As Integer = it.Length - 1
                For i As Integer = 0 To lastIndex
                    ' An element left as Nothing makes ToString throw. The Catch below then
                    ' reports it, and the file keeps only the rows written before it.
                    Dim item As String = it(i).ToString
                    ' Values are written exactly as they stand, with no quoting added.
                    sw.Write(item)
                    If fmm > i Then
                        sw.Write(",")
                    End If
                Next
                sw.Write(Chr(13) + Chr(10))
            Next
        Catch ex As Exception
            ' The Finally still closes the writer after a failure, so the partial file is flushed
            ' and released.
            MessageBox.Show(ex.Message)
            Return False
        Finally
            '閉じる
            sw.Close()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Runs once per detail row and adds at most one row to a plain list and one to the matching
    ''' premium list.
    ''' </summary>
    Private Sub ue_print_export(ByVal buy As Cls.str_buy, ByVal buydetail As Cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)
        Dim filenum As Long = 1

        Dim outfilename As String = ""
        Dim outdir As String = ""
        Dim outstring As String = ""
        ' There are 73 slots, one per header column. Slots that premiumexport leaves unset stay
        ' Nothing, and ue_WriteCsv rejects those.
        Dim csvadd() As String = Array.CreateInstance(GetType(String), 73)

        ' A code not listed here adds nothing to either list.
        Select Case buydetail.dentype
            Case "801"
                ' The builder adds its plain row before premiumexport runs, so when premiumexport
                ' returns False the plain row stays and the premium row is dropped.
                perikan(buy, buydetail, j)
                If premiumexport(buy, buydetail, j, csvadd) = False Then
                    Exit Sub
                End If
                ' csvadd is allocated fresh on each call, so each added row is a separate array.
                perikancntp.Add(csvadd)
            Case "802"
                sollatec(buy, buydetail, j)
                If premiumexport(buy, buydetail, j, csvadd) = False Then
                    Exit Sub
                End If
                sollateccntp.Add(csvadd)
            Case "803"
                sagawa(buy, buydetail, j)
                If premiumexport(buy, buydetail, j, csvadd) = False Then
                    Exit Sub
                End If
                sagawacntp.Add(csvadd)

            Case "804"
                ' Code 804 uses the same builder and lists as 803.
                sagawa(buy, buydetail, j)
                If premiumexport(buy, buydetail, j, csvadd) = False Then
                    Exit Sub
                End If
                sagawacntp.Add(csvadd)

            Case "805"
                yupack(buy, buydetail, j)
                If premiumexport(buy, buydetail, j, csvadd) = False Then
                    Exit Sub
                End If
                yupackcntp.Add(csvadd)

        End Select
    End Sub
    '*****************************************************************
    '*　機能：ペリカン送り状出力データ作成関数
    '*　戻値：なし
    '*  引数：Cls.str_buy ・・・　売上ヘッダ情報
    '*      ：Cls.str_buydetail ・・・　売上明細情報
    '*      ：Cls_PrintJoken,Joken ・・・　印刷条件オブジェクト  
    '*****************************************************************
    Private Sub perikan(ByVal buy As Cls.str_buy, ByVal buydetail As Cls.str_buydetail, ByVal j As Cls.Cls_PrintJoken)
        ' Each call fills one 24-field array and adds it to perikancnt. Fields 4, 10, 21 and 23
        ' are always blank.
        Dim hyoji_flg As String = ""
        Dim detail() As String = Array.CreateInstance(GetType(String), 24)
        Dim m_Company As Cls.Cls_company = New Cls.Cls_company
        Dim company_name As String = ""
        Dim dentyp As String = ""
        Dim company_add1 As String = ""
        Dim company_add2 As String = ""
        Dim Company_zip As String = ""
        Dim company_tel As String = ""
        Dim company_fax As String = ""
        Dim company_bankaccount_name As String = ""
        Dim company_bankaccount_no As String = ""
        Dim daihyo_name As String = ""

        '印刷している会社情報の取得
        If m_Company.SearchKey(Mod_variable.ClsGloval.gs_company) = False Then
            ' If the company lookup fails, the method leaves without adding a row and without a
            ' message.
            Exit Sub
        End If

        company_name = m_Company.company_name
        Company_zip = m_Company.company_zip.Trim
        company_add1 = m_Company.company_add1
        company_add2 = m_Company.company_add2
        ' If() turns a Nothing phone or fax into "" before Trim, while the zip code above is
        ' trimmed without that guard.
        company_tel = If(m_Company.company_tel, "").Trim
        company_fax = If(m_Company.company_fax, "").Trim
        company_bankaccount_name = m_Company.company_bankaccount_name
        company_bankaccount_no = m_Company.company_bankaccount_no
        daihyo_name = m_Company.daihyo_name
        ' The values are copied out before Dispose, and the company is looked up again on every
        ' call.
        m_Company.Dispose()

        ' These two settings go into fields 19 and 20 unchanged, and the one in dentyp also
        ' decides field 22.
        GetIniFile("outside", "pelican_dentyp", dentyp)
        GetIniFile("outside", "pelican_cool", hyoji_flg)
        ' Half-width spaces become full-width, and the cut to 20 characters happens after that
        ' replacement.
        detail(0) = buydetail.Customer_name.Replace(" ", "　")
        If detail(0).Length > 20 Then
            detail(0) = detail(0).Substring(0, 20)
        End If
        detail(1) = buydetail.Customer_name2.Replace(" ", "　")
        If detail(1).Length > 20 Then
            detail(1) = detail(1).Substring(0, 20)
        End If
        ' Padding to 7 makes Insert(3) valid for any length. For example, "1234567" becomes
        ' "123-4567" and "12" becomes "12 -    ". PadRight does not shorten, so an 8-digit value
        ' keeps all 8 digits.
        detail(2) = buydetail.Customer_zip.PadRight(7, " ").Insert(3, "-")
        ' The three address parts are joined with no separator, then cut to 82 characters.
        detail(3) = buydetail.Customer_add1 + buydetail.Customer_add2 + buydetail.Customer_add3
        If detail(3).Length > 82 Then
            detail(3) = detail(3).Substring(0, 82)
        End If
        detail(4) = ""
        detail(5) = buydetail.Customer_tel
        If detail(5).Length > 13 Then
            detail(5) = detail(5).Substring(0, 13)
        End If

        ' When the orderer is also the recipient, TakuhaiPrint printing puts the company in the sender
        ' columns and NonPrint printing leaves them blank. Every other case uses the orderer.
        If buy.Customer_id = buydetail.Customer_id And
            j.TakuhaiPrinting = Cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            ' In this branch the company name is not cut to 20 characters.
            detail(6) = (company_name).Replace(" ", "　")
            detail(7) = ""
            detail(8) = Company_zip.PadRight(7, " ").Insert(3, "-")
            detail(9) = company_add1 + company_add2
            If detail(9).Length > 82 Then
                detail(9) = detail(9).Substring(0, 82)
            End If
            detail(10) = ""
            detail(11) = company_tel
            If detail(11).Length > 13 Then
                detail(11) = detail(11).Substring(0, 13)
            End If
        Else
            If buy.Customer_id = buydetail.Customer_id And
            j.TakuhaiPrinting = Cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
                detail(6) = ""
                detail(7) = ""
                detail(8) = ""
                detail(9) = ""
                detail(9) = ""
                detail(10) = ""
                detail(11) = ""
                detail(11) = ""
            Else
                detail(6) = buy.Customer_name.Replace(" ", "　")
                If detail(6).Length > 20 Then
                    detail(6) = detail(6).Substring(0, 20)
                End If
                detail(7) = buy.Customer_name2.Replace(" ", "　")
                If detail(7).Length > 20 Then
                    detail(7) = detail(7).Substring(0, 20)
                End If
                detail(8) = buy.Customer_zip.PadRight(7, " ").Insert(3, "-")
                detail(9) = buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3
                If detail(9).Length > 82 Then
                    detail(9) = detail(9).Substring(0, 82)
                End If
                detail(10) = ""
                detail(11) = buy.Customer_tel
                If detail(11).Length > 13 Then
                    detail(11) = detail(11).Substring(0, 13)
                End If
            End If
        End If
        ' The control number is the last character of the company code, then the registration date
        ' as yyMMdd, then Denno left-padded to 6 zeros, then row_no padded to 2. For example, code
        ' ending "1", Denno "42" and row "3" give "1" + six date digits + "000042" + "03", 15
        ' characters. Longer values are not cut.
        detail(12) = Mod_variable.ClsGloval.gs_company.Substring(Mod_variable.ClsGloval.gs_company.Length - 1) + Convert.ToDateTime(buy.den_toroku_dt).ToString("yyMMdd") + buy.Denno.PadLeft(6, "0") + buydetail.row_no.PadLeft(2, "0")
        detail(13) = buydetail.syohin_name1
        If detail(13).Length > 20 Then
            detail(13) = detail(13).Substring(0, 20)
        End If
        detail(14) = buydetail.syohin_name2
        If detail(14).Length > 20 Then
            detail(14) = detail(14).Substring(0, 20)
        End If
        detail(15) = buydetail.syohin_name3
        If detail(15).Length > 20 Then
            detail(15) = detail(15).Substring(0, 20)
        End If
        detail(16) = buydetail.tekiyo_cd
        If detail(16).Length > 15 Then
            detail(16) = detail(16).Substring(0, 15)
        End If

        ' A missing or empty delivery date leaves field 17 blank, and any other value must parse
        ' as a date or the conversion throws.
        If (buydetail.haitatsu_kibo_dt Is Nothing) OrElse buydetail.haitatsu_kibo_dt = "" Then
            detail(17) = ""
        Else
            detail(17) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyyMMdd")
        End If

        ' In VB, Nothing compares equal to "", so a missing time also leaves field 18 blank.
        If buydetail.kibo_jikan = "" Then
            detail(18) = ""
        Else
            detail(18) = buydetail.kibo_jikan
            ' The hour picks a code by range. For example, "9" gives "60", "14" gives "63", "21"
            ' gives "66" and "22" gives blank. Text that is not a number throws out of this
            ' method, since there is no Catch here.
            Select Case Convert.ToInt64(detail(18))
                Case Is < 12
                    detail(18) = "60"
                Case Is < 14
                    detail(18) = "62"
                Case Is < 16
                    detail(18) = "63"
                Case Is < 18
                    detail(18) = "64"
                Case Is < 20
                    detail(18) = "65"
                Case Is < 22
                    detail(18) = "66"
                Case Else
                    detail(18) = ""
            End Select
        End If

        detail(19) = dentyp
        detail(20) = hyoji_flg
        detail(21) = ""

        ' Only when the setting is "3" does field 22 hold the sum of the three product amounts.
        If dentyp = "3" Then
            Dim d1 As Long
            Dim d2 As Long
            Dim d3 As Long
            Try
                ' An amount that cannot be converted counts as 0. For example, "1200", "" and
                ' "800" give "2000".
                d1 = Convert.ToInt64(buydetail.Syohin_amount1)
            Catch ex As Exception
                d1 = 0
            End Try
            Try
                d2 = Convert.ToInt64(buydetail.Syohin_amount2)
            Catch ex As Exception
                d2 = 0
            End Try
            Try
                d3 = Convert.ToInt64(buydetail.Syohin_amount3)
            Catch ex As Exception
                d3 = 0
            End Try
            detail(22) = (d1 + d2 + d3).ToString
        Else
            detail(22) = ""
        End If
        detail(23) = ""
        perikancnt.Add(detail)
    End Sub
    ''' <summary>
    ''' Builds a SELECT that returns the export columns for one detail row, identified by the
    ''' current company, Denno, registration date and row_no.
    ''' </summary>
    Private Function CreatePremiumExportSQL(ByVal denno As String, ByVal dendt As String, ByVal rowno As String) As String
        Dim strSQL As String
        strSQL = ""
        ' This builds the same control number as perikan field 12. Style 12 gives yymmdd, and
        ' Denno and row_no are zero-padded to 6 and 2 only when shorter.
        strSQL = "SELECT right(buy.company_cd ,1) + " & vbCrLf
        strSQL = strSQL & "convert(nvarchar, buy.den_toroku_dt,12 ) + " & vbCrLf
        strSQL = strSQL & "case when len(cast(buy.denno as nvarchar)) >= 6 then " & vbCrLf
        strSQL = strSQL & "	cast(buy.denno as nvarchar) " & vbCrLf
        strSQL = strSQL & "	else REPLICATE('0',6 - len(cast(buy.denno as nvarchar))) + " & vbCrLf
        strSQL = strSQL & "	cast(buy.denno as nvarchar) end + " & vbCrLf
        strSQL = strSQL & "	case when len(cast( Buy_detail.row_no as nvarchar))>=2 then " & vbCrLf
        strSQL = strSQL & "	cast( Buy_detail.row_no as nvarchar) " & vbCrLf
        strSQL = strSQL & "	else replicate( '0', 2 - len(cast( Buy_detail.row_no as nvarchar))) + " & vbCrLf
        strSQL = strSQL & "	cast( Buy_detail.row_no as nvarchar) end 管理番号, Buy.company_cd 会社CD," & vbCrLf
        ' Style 111 renders the date as yyyy/mm/dd.
        strSQL = strSQL & "	 Buy.Denno 受付番号, convert(nvarchar,Buy.den_toroku_dt,111) 受付日, Buy_detail.row_no 行番号," & vbCrLf
        strSQL = strSQL & "	 buy_detail.sort_no 入力順番," & vbCrLf
        strSQL = strSQL & "	 Buy.Customer_name as 依頼主名, " & vbCrLf
        strSQL = strSQL & "	 Buy.Customer_id as 依頼主ID, " & vbCrLf
        strSQL = strSQL & "	 Buy.keisyo as 依頼主敬称, " & vbCrLf
        strSQL = strSQL & "	Buy.Customer_kana as 依頼主ｶﾅ," & vbCrLf
        strSQL = strSQL & "	buy.customer_zip as 依頼主郵便番号, " & vbCrLf
        strSQL = strSQL & "	buy.customer_add1 + buy.customer_add2 as 依頼主住所1," & vbCrLf
        strSQL = strSQL & "	buy.customer_add3 as 依頼主住所2," & vbCrLf
        strSQL = strSQL & "	buy.customer_name2 as 依頼主会社様方," & vbCrLf
        strSQL = strSQL & "	buy.customer_tel as 依頼主電話番号," & vbCrLf
        strSQL = strSQL & "	buy.customer_fax as 依頼主FAX番号," & vbCrLf
        strSQL = strSQL & "	buy.customer_keitai as 依頼主携帯番号," & vbCrLf
        strSQL = strSQL & "	buy.customer_email as 依頼主email," & vbCrLf
        strSQL = strSQL & "	Buy.biko 依頼主欄備考," & vbCrLf
        strSQL = strSQL & "	Buy_detail.Customer_id as 届け先ID, " & vbCrLf
        strSQL = strSQL & "	Buy_detail.Customer_name as 届け先名, " & vbCrLf
        strSQL = strSQL & "	Buy_detail.keisyo as 届け先敬称, " & vbCrLf
        strSQL = strSQL & "	Buy_detail.Customer_kana as 届け先ｶﾅ," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_zip as 届け先郵便番号, " & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_add1 + Buy_detail.customer_add2 as 届け先住所1," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_add3 as 届け先住所2," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_name2 as 届け先会社様方," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_tel as 届け先電話番号," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_fax as 届け先FAX番号," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_keitai as 届け先携帯番号," & vbCrLf
        strSQL = strSQL & "	Buy_detail.customer_email as 届け先email," & vbCrLf

        strSQL = strSQL & "Buy_detail.syohin_id1 商品番号1," & vbCrLf
        strSQL = strSQL & "ms1.hinsyu_cd 商品分類1," & vbCrLf
        strSQL = strSQL & "Buy_detail.syohin_name1 商品名1, " & vbCrLf
        strSQL = strSQL & "Buy_detail.Syohin_su1 商品数量1," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_tanka1 商品単価1," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_amount1 商品金額1," & vbCrLf
        ' The print_flg columns here have no name in the ue_WriteCsv header.
        strSQL = strSQL & "ms1.print_flg 商品名1印字, " & vbCrLf

        strSQL = strSQL & "Buy_detail.syohin_id2 商品番号2," & vbCrLf
        strSQL = strSQL & "ms2.hinsyu_cd 商品分類2, " & vbCrLf
        strSQL = strSQL & "Buy_detail.syohin_name2 商品名2, " & vbCrLf
        strSQL = strSQL & "Buy_detail.Syohin_su2 商品数量2," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_tanka2 商品単価2," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_amount2 商品金額2," & vbCrLf
        strSQL = strSQL & "ms2.print_flg 商品名2印字, " & vbCrLf

        strSQL = strSQL & "Buy_detail.syohin_id3 商品番号3," & vbCrLf
        strSQL = strSQL & "ms3.hinsyu_cd 商品分類3," & vbCrLf
        strSQL = strSQL & "Buy_detail.syohin_name3 商品名3, " & vbCrLf
        strSQL = strSQL & "Buy_detail.Syohin_su3 商品数量3," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_tanka3 商品単価3," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_amount3 商品金額3," & vbCrLf
        strSQL = strSQL & "ms3.print_flg 商品名3印字, " & vbCrLf

        ' isnull covers only amounts 2 and 3, so a NULL first amount makes both totals NULL. The
        ' grand total also adds soryo.
        strSQL = strSQL & "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        strSQL = strSQL & "isnull(buy_detail.syohin_amount3, 0) 商品合計金額," & vbCrLf
        strSQL = strSQL & "buy_detail.soryo 送料," & vbCrLf
        strSQL = strSQL & "buy_detail.coolsoryo クール区分," & vbCrLf
        strSQL = strSQL & "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        strSQL = strSQL & "isnull(buy_detail.syohin_amount3, 0) + buy_detail.soryo 総合計金額," & vbCrLf

        strSQL = strSQL & "convert(nvarchar, Buy_detail.yotei_dt, 111) 発送予定日 , " & vbCrLf
        strSQL = strSQL & "convert(nvarchar, buy_detail.haitatsu_kibo_dt, 111) 配達希望日 ," & vbCrLf
        strSQL = strSQL & "buy_detail.kibo_jikan 配達希望時間," & vbCrLf
        strSQL = strSQL & "buy_detail.tekiyo_cd 適用," & vbCrLf
        strSQL = strSQL & "noshi_name のし名称," & vbCrLf
        strSQL = strSQL & "buy_detail.print_su 印刷枚数," & vbCrLf
        strSQL = strSQL & "buy_detail.print_su_koguti 小口伝票印刷枚数," & vbCrLf
        strSQL = strSQL & "denname 送り状名称,  " & vbCrLf
        strSQL = strSQL & "m_company.company_name 発送元農園名,  " & vbCrLf
        strSQL = strSQL & "m_company.daihyo_name 発送元代表者名,  " & vbCrLf
        strSQL = strSQL & "m_company.company_zip 発送元郵便番号,  " & vbCrLf
        strSQL = strSQL & "m_company.company_add1 発送元住所１,  " & vbCrLf
        strSQL = strSQL & "m_company.company_add2 発送元住所２,  " & vbCrLf
        strSQL = strSQL & "m_company.company_tel 発送元電話番号,  " & vbCrLf
        strSQL = strSQL & "m_company.company_fax 発送元FAX番号,  " & vbCrLf
        strSQL = strSQL & "m_company.company_email 発送元Email,  " & vbCrLf
        strSQL = strSQL & "m_company.company_yubinaccount_no 発送元郵便口座番号,  " & vbCrLf
        strSQL = strSQL & "m_company.company_yubinaccount_name 発送元郵便口座名,  " & vbCrLf
        strSQL = strSQL & "m_company.company_bank 発送元銀行,  " & vbCrLf
        strSQL = strSQL & "m_company.company_bank_branch 発送元銀行支店,  " & vbCrLf
        strSQL = strSQL & "m_company.company_bankaccount_no 発送元銀行口座番号,  " & vbCrLf
        strSQL = strSQL & "m_company.company_bankaccount_name 発送元銀行口座名  " & vbCrLf
        ' Customer is left-joined on Buy.seikyu_cd within the same company, so a header without
        ' that customer still returns a row.
        strSQL = strSQL & " FROM Buy  left outer join Customer on " & vbCrLf
        strSQL = strSQL & " Customer.Customer_id = Buy.seikyu_cd and " & vbCrLf
        strSQL = strSQL & " Customer.company_cd = Buy.company_cd " & vbCrLf
        ' This fragment has no line break, but the next one starts with a space, so the SQL tokens
        ' stay separate. buy_detail is joined by comma and tied to Buy in the WHERE clause.
        strSQL = strSQL & " left outer join m_company on m_company.company_cd = buy.company_cd "
        strSQL = strSQL & " , buy_detail " & vbCrLf
        strSQL = strSQL & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and " & vbCrLf
        strSQL = strSQL & " buy_detail.dentype = dentype.dentype " & vbCrLf
        ' m_Syohin is joined three times, once per product slot, and left joins keep the row when
        ' a product code has no master entry.
        strSQL = strSQL & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        strSQL = strSQL & " ms1.company_cd = buy_detail.company_cd  " & vbCrLf
        strSQL = strSQL & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        strSQL = strSQL & " ms2.company_cd = buy_detail.company_cd  " & vbCrLf
        strSQL = strSQL & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        strSQL = strSQL & " ms3.company_cd = buy_detail.company_cd left outer join m_noshi on" & vbCrLf
        strSQL = strSQL & " buy_detail.nosi = m_noshi.noshi_cd and buy_detail.company_cd = m_noshi.company_cd"
        ' The WHERE clause ties each detail row to its header by Denno, registration date and
        ' company.
        strSQL = strSQL & " WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        strSQL = strSQL & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        strSQL = strSQL & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        ' Every value is embedded as a quoted literal with single quotes doubled. The date is
        ' compared as text, so SQL Server converts it.
        strSQL = strSQL & "( Buy.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
        strSQL = strSQL & "  Buy.Denno = '" & Replace(denno, "'", "''") & "' and "
        strSQL = strSQL & "  Buy.den_toroku_dt = '" & Replace(dendt, "'", "''") & "' and "
        strSQL = strSQL & " Buy_detail.row_no = '" & Replace(rowno, "'", "''") & "'"

        ' Only the SQL text is returned, and nothing is executed here.
        Return strSQL
    End Function
End Class
