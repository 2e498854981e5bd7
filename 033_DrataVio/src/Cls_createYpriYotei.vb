' Exports order-line rows for one company to a comma-separated YPRI.CSV file and marks them as
' exported within a single database transaction. Ue_CreateDat runs one SELECT over orders, order
' lines, print status and company data. For each row it fills the shared aKMK array with 67 sKMK
' items, and each item normalises its own value by width conversion, ErrChrCheck and a length cut,
' both when built and again when read. WriteFile joins the values into one line; in a normal run
' ue_update and, optionally, ue_update_hasou then run on the open transaction, while a reissue run
' only rewrites the file. Any failure rolls the transaction back, and the commit comes only after
' every row has been written.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Text
Imports System.IO
Imports System.Data.OleDb

Public Class Cls_createYpriYotei
    Implements IDisposable

    ''' <summary>
    ''' Per-row buffer of output items, indices 0 to 66. Every slot is assigned again for each row
    ''' before WriteFile reads it, so no value carries over from the previous row.
    ''' </summary>
    Dim aKMK(66) As cKoumoku.sKMK
    ''' <summary>
    ''' Export timestamp that ue_update writes to print_status.export_dt. It is reset once, when the
    ''' file is opened, so every row of one run gets the same minute-precision stamp, which the
    ''' reissue query later matches by calendar day.
    ''' </summary>
    Dim koshindt As DateTime = DateTime.Now


    ''' <summary>
    ''' Cleans one item value and returns it through sValue: control characters 0x00–0x1F are
    ''' removed, and a set of ASCII symbols is replaced by full-width forms or a full-width space.
    ''' Returns True on success or on empty input, and False after showing the exception message.
    ''' sKMK passes the same variable as both input and output.
    ''' </summary>
    Private Shared Function ErrChrCheck(ByVal motoval As Object, ByRef sValue As String) As Boolean
        sValue = BlankCheckValue(motoval).ToString
        ' Empty input skips every replacement.
        If sValue = "" Then Return True

        Try
            'エラー文字の削除
            For i As Integer = Convert.ToInt32("00", 16) To Convert.ToInt32("1F", 16)
                ' Example: "A" followed by a tab and "B" loses the tab and becomes "AB".
                If sValue.IndexOf(Chr(i)) >= 0 Then
                    sValue = Replace(sValue, Chr(i), "")
                End If
            Next
            If sValue.IndexOf(Chr(Convert.ToInt32("22", 16))) >= 0 Then '"はエラーだけど全角スペースへ
                sValue = Replace(sValue, Chr(Convert.ToInt32("22", 16)), "　")
            End If
            ' Each of these checks maps one ASCII symbol to the full-width character shown, e.g.
            ' "A#1" becomes "A＃1".
            If sValue.IndexOf(Chr(Convert.ToInt32("23", 16))) >= 0 Then '# を全角#へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("23", 16)), "＃")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("25", 16))) >= 0 Then '% を全角%へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("25", 16)), "％")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("27", 16))) >= 0 Then '' を全角'へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("27", 16)), "’")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("2A", 16))) >= 0 Then '* を全角＊へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("2A", 16)), "＊")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("3F", 16))) >= 0 Then '? を全角?へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("3F", 16)), "？")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("5C", 16))) >= 0 Then '\ を全角￥へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("5C", 16)), "￥")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("5F", 16))) >= 0 Then '_ を全角_へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("5F", 16)), "＿")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("7C", 16))) >= 0 Then '| を全角｜へ
                sValue = Replace(sValue, Chr(Convert.ToInt32("7C", 16)), "｜")
            End If
            ' These four checks convert an eight-digit hex string to Int32. Because the high bit
            ' is set, the result is negative, and Chr accepts it as a character code; each match
            ' becomes a full-width space.
            If sValue.IndexOf(Chr(Convert.ToInt32("FFFF8141", 16))) >= 0 Then '＂を全角スペースへ
                sValue = Replace(sValue, Chr(Convert.ToInt32("FFFF8141", 16)), "　")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("FFFF8143", 16))) >= 0 Then '並行を全角スペースへ
                sValue = Replace(sValue, Chr(Convert.ToInt32("FFFF8143", 16)), "　")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("FFFF8167", 16))) >= 0 Then '_ を全角スペースへ
                sValue = Replace(sValue, Chr(Convert.ToInt32("FFFF8167", 16)), "　")
            End If
            If sValue.IndexOf(Chr(Convert.ToInt32("FFFF8168", 16))) >= 0 Then '| を全角スペースへ
                sValue = Replace(sValue, Chr(Convert.ToInt32("FFFF8168", 16)), "　")
            End If

        Catch ex As Exception
            ' sValue keeps whatever replacements had been made before the exception.
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Writes YPRI.CSV into directoryname and returns True on success, or when no rows match; it
    ''' returns False on a query, conversion, required-item, file or update failure. hasoudt and
    ''' hasouflg only matter in a normal run: with hasouflg the given date replaces each row's own
    ''' ship date and is also written back to Buy_detail. With saihakoflg the run reselects rows
    ''' already exported on the day in saihakodt and changes nothing in the database.
    ''' </summary>
    Public Function Ue_CreateDat(directoryname As String, ByVal hasoudt As String, ByVal hasouflg As Boolean, ByVal saihakoflg As Boolean, Optional saihakodt As String = "") As Boolean
        Dim strSQL As String = ""
        ' Columns get Japanese aliases that the row loop reads by name through dr(...), so
        ' renaming an alias here needs the same change in those lookups.
        strSQL = "SELECT Buy.Denno 受付番号, convert(nvarchar, Buy.den_toroku_dt, 111) 受付日, Buy_detail.sort_no 順番号, buy_detail.row_no 行番号, " & vbCrLf
        strSQL &= "Buy.Customer_id 依頼主ID, Buy.Customer_name as 依頼主名, Buy.Customer_kana 依頼主ｶﾅ, " & vbCrLf
        strSQL &= "Buy.customer_zip 郵便番号,isnull( Buy.customer_add1,'') + isnull( Buy.customer_add2,'') + isnull( Buy.customer_add3,'') + isnull(Buy.customer_name2,'') 住所, " & vbCrLf
        strSQL &= "Buy.customer_tel 電話番号, convert(nvarchar, print_status.export_yoteidt, 111) 作成時予定日, " & vbCrLf
        strSQL &= "Buy.customer_fax FAX番号, Buy.customer_keitai 携帯番号, Buy.customer_email EMAIL, buy.seikyu_cd 請求先CD, " & vbCrLf
        strSQL &= "Irai.cust_bunrui お客様分類, Buy.biko 注文メモ, Buy_detail.Customer_id 届け先ID, " & vbCrLf
        strSQL &= "Buy_detail.Customer_name 届け先名, Buy_detail.Customer_kana 届け先ｶﾅ, " & vbCrLf
        strSQL &= "Buy_detail.customer_zip 届け先郵便番号,isnull( Buy_detail.customer_add1,'') + isnull(Buy_detail.customer_add2,'') + isnull(Buy_detail.customer_add3,'') 届け先住所, " & vbCrLf
        strSQL &= "Buy_detail.customer_name2 届け先様方会社名, " & vbCrLf
        strSQL &= "Buy_detail.customer_tel 届け先電話番号, Buy_detail.customer_fax 届け先FAX番号, " & vbCrLf
        strSQL &= "Buy_detail.customer_keitai 届け先携帯番号, Buy_detail.customer_email 届け先EMAIL, " & vbCrLf
        strSQL &= "Todoke.cust_bunrui 届け先お客様分類, Buy_detail.syohin_id1 商品ID1,  " & vbCrLf
        strSQL &= "Buy_detail.Syohin_su1 数量1, Buy_detail.coolsoryo クール区分, " & vbCrLf
        strSQL &= "Buy_detail.syohin_tanka1 単価1, Buy_detail.syohin_amount1 金額1, ms1.juryo 商品重量1, Buy_detail.syohin_id2 商品ID2," & vbCrLf
        strSQL &= "print_su 印刷枚数, print_su_koguti 小口枚数," & vbCrLf
        strSQL &= "Buy_detail.Syohin_su2 数量2, Buy_detail.syohin_tanka2 単価2, Buy_detail.syohin_amount2 金額2, ms2.juryo 商品重量2," & vbCrLf
        strSQL &= "Buy_detail.syohin_id3 商品ID3,  " & vbCrLf
        strSQL &= "Buy_detail.Syohin_su3 数量3, Buy_detail.syohin_tanka3 単価3," & vbCrLf
        ' Product names come from the print_status daihiki names when any of the three is
        ' non-empty, and otherwise from the order line. The same test is repeated for all three
        ' columns, so they always switch together.
        strSQL &= "case when len( isnull( print_status.daihiki_Syoname1, '') + isnull( print_status.daihiki_Syoname2, '') + isnull( print_status.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else print_status.daihiki_Syoname1 end 商品名1, " & vbCrLf
        strSQL &= "case when len( isnull( print_status.daihiki_Syoname1, '') + isnull( print_status.daihiki_Syoname2, '') + isnull( print_status.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else print_status.daihiki_Syoname2 end 商品名2, " & vbCrLf
        strSQL &= "case when len( isnull( print_status.daihiki_Syoname1, '') + isnull( print_status.daihiki_Syoname2, '') + isnull( print_status.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else print_status.daihiki_Syoname3 end 商品名3, " & vbCrLf
        strSQL &= "Buy_detail.syohin_amount3 金額3, ms3.juryo 商品重量3, Buy_detail.syohin_amount1 + isnull( Buy_detail.syohin_amount2, 0) + " & vbCrLf
        strSQL &= "isnull(Buy_detail.syohin_amount3, 0) 商品合計金額, Buy_detail.soryo 送料, kok1,kok2,kok3,kok4 ," & vbCrLf

        ' Tax is based on print_status.daihiki_amount when it is set, and otherwise on the sum of
        ' the three line amounts plus soryo. With tax_kbn '1' the base is treated as tax-inclusive
        ' and the tax is base - base/(rate+1); otherwise the tax is base * rate. Both pass through
        ' dbo.hasusyori with the company's hasusyori_kbn. Example at rate 0.1: an inclusive base
        ' of 1100 gives 1100 - 1000 = 100, and an exclusive base of 1000 gives 100.
        strSQL &= "case when print_status.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(m_company.hasusyori_kbn,( print_status.daihiki_amount ) - "
        strSQL &= " ( ( print_status.daihiki_amount ) "
        strSQL &= "  / (m_company.tax_rates + 1))) else "
        strSQL &= " dbo.hasusyori(m_company.hasusyori_kbn,(print_status.daihiki_amount ) "
        strSQL &= "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
        strSQL &= " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
        strSQL &= "  / (m_company.tax_rates + 1))) else "
        strSQL &= " dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
        strSQL &= "  * (m_company.tax_rates )) end end 消費税, m_company.tax_kbn, "

        ' The grand total uses the same base: with tax_kbn '1' it is the base unchanged, otherwise
        ' the base plus the hasusyori-processed tax, so 1000 at rate 0.1 becomes 1100. The loop
        ' writes this value as 代金引換金額.
        strSQL &= "case when print_status.daihiki_amount is not null then case m_company.tax_kbn when '1' then print_status.daihiki_amount "
        strSQL &= " else ( print_status.daihiki_amount ) +  " & vbCrLf
        strSQL &= " (dbo.hasusyori(m_company.hasusyori_kbn,( print_status.daihiki_amount ) "
        strSQL &= "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
        strSQL &= " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
        strSQL &= " (dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
        strSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
        strSQL &= "  * (m_company.tax_rates ))) end end 総合計金額 "

        strSQL &= " ,dentype.dentype 送り状番号, m_company.company_zip 会社郵便番号, m_company.daihyo_name 会社氏名, isnull( m_company.company_add1, '') + isnull( m_company.company_add2, '') + isnull( m_company.company_name, '') 会社住所 ," & vbCrLf
        strSQL &= " m_company.company_tel 会社電話番号, " & vbCrLf
        strSQL &= "Dentype.denname 送り状種類, Buy_detail.tekiyo_cd 摘要, m_noshi.noshi_name のし, " & vbCrLf
        strSQL &= "convert(nvarchar, Buy_detail.haitatsu_kibo_dt, 111) 配達希望日, Buy_detail.kibo_jikan 配達希望時間, " & vbCrLf
        strSQL &= "convert(nvarchar, Buy_detail.hasou_dt, 111) 発送日 ," & vbCrLf
        strSQL &= "Buy.Denno, Buy.den_toroku_dt,buy_detail.row_no," & vbCrLf
        strSQL &= "convert(nvarchar, Buy_detail.yotei_dt, 111) 発送予定日 ,coolreito_reizokbn 冷凍冷蔵区分," & vbCrLf
        strSQL &= "den_toiawase 問合せ番号,print_status.kanri_no 管理番号, yprisize 箱サイズ, print_status.irai_print_kbn 依頼主印刷区分" & vbCrLf
        ' Buy and Buy_detail are combined by a comma join and tied together by the Denno,
        ' den_toroku_dt and company_cd conditions in WHERE. print_status and m_company are inner
        ' joins, so lines without a print_status row or a company row are never selected.
        strSQL &= "FROM Buy left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and " & vbCrLf
        strSQL &= "Customer.company_cd = Buy.company_cd left outer join Customer Irai on " & vbCrLf
        strSQL &= "Buy.Customer_id = Irai.Customer_id and Buy.company_cd = Irai.company_cd, " & vbCrLf
        strSQL &= "Buy_detail left outer join Dentype on Dentype.company_cd = Buy_detail.company_cd and " & vbCrLf
        strSQL &= "Buy_detail.dentype = Dentype.dentype " & vbCrLf
        strSQL &= "left outer join m_noshi on Buy_detail.nosi = m_noshi.noshi_cd and Buy_detail.company_cd = m_noshi.company_cd " & vbCrLf
        strSQL &= "left outer join Customer Todoke on Buy_detail.Customer_id = Todoke.Customer_id and " & vbCrLf
        strSQL &= "Buy_detail.company_cd = Todoke.company_cd " & vbCrLf
        strSQL &= "left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        strSQL &= "ms1.company_cd = Buy_detail.company_cd " & vbCrLf
        strSQL &= "left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        strSQL &= "ms2.company_cd = Buy_detail.company_cd  " & vbCrLf
        strSQL &= "left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        strSQL &= "ms3.company_cd = Buy_detail.company_cd " & vbCrLf
        strSQL &= "inner join print_status on " & vbCrLf
        strSQL &= "buy_detail.company_cd = print_status.company_cd and" & vbCrLf
        strSQL &= "buy_detail.denno = print_status.denno and" & vbCrLf
        strSQL &= "buy_detail.den_toroku_dt = print_status.den_toroku_dt and" & vbCrLf
        strSQL &= "buy_detail.row_no = print_status.row_no " & vbCrLf
        strSQL &= "inner join m_company on buy_detail.company_cd = m_company.company_cd " & vbCrLf
        strSQL &= "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        strSQL &= "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        strSQL &= "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        ' The company code is embedded as a literal with its single quotes doubled.
        strSQL &= "( Buy.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf

        '2020.1.22
        strSQL &= "and ( dentype.gyosya_cd in (10) ) " & vbCrLf

        ' The gyosya_cd condition above is in WHERE, so lines without a matching Dentype row drop
        ' out despite the outer join. This condition also drops lines whose den_toiawase is empty
        ' or NULL, so every output row carries a 問合せ番号.
        strSQL &= "and (print_status.den_toiawase <> '' ) " & vbCrLf

        ' A reissue selects lines already flagged '1' whose export_dt falls on the calendar day of
        ' saihakodt; a normal run selects only lines still flagged '0'. If saihakodt cannot be
        ' converted, the method stops before any connection is made.
        If saihakoflg Then
            Try
                Dim exportdt As DateTime = Convert.ToDateTime(saihakodt)
                strSQL &= "and (print_status.export_flg = '1' ) " & vbCrLf
                strSQL &= "and (print_status.export_dt between '" & exportdt.ToString("yyyy/MM/dd") & " 00:00:00' and '" & exportdt.ToString("yyyy/MM/dd") & " 23:59:59' ) " & vbCrLf
            Catch ex As Exception
                MessageBox.Show("再発行の日付の変換に失敗しました。")
                Return False
            End Try
        Else
            strSQL &= "and (print_status.export_flg = '0' ) " & vbCrLf
        End If

        ' Rows come out grouped by order and in sort_no order within each order, which is the line
        ' order of the file.
        strSQL &= " ORDER BY Buy.den_toroku_dt, Buy.Denno, Buy_detail.sort_no "

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Return False
        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        ' One transaction covers the select and every per-row update, so a failure on any row also
        ' undoes the print_status and Buy_detail changes made for earlier rows.
        Dim tx As OleDbTransaction = cn.BeginTransaction
        Try
            Dim sdset As New DataSet
            ' MySqlSelectTransaction runs the query on cn within tx and fills sdset; only
            ' Tables(0) is read afterwards.
            If MySqlSelectTransaction(strSQL, sdset, cn, tx, True) = False Then
                tx.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                sdset.Dispose()
                Return False
            End If
            ' With no rows, any existing YPRI.CSV is deleted so that a file from an earlier run is
            ' not left as the current output. A failed delete is ignored, and the method still
            ' returns True.
            If sdset.Tables(0).Rows.Count <= 0 Then
                MessageBox.Show("出力するデータはありません。")
                tx.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                sdset.Dispose()

                Try
                    If My.Computer.FileSystem.FileExists(directoryname & "\YPRI.CSV") Then
                        My.Computer.FileSystem.DeleteFile(directoryname & "\YPRI.CSV")
                    End If
                Catch ex As Exception

                End Try
                Return True
            End If

            'UTF-8で書き込む
            Using sw As New System.IO.StreamWriter(directoryname & "\YPRI.CSV", False, System.Text.Encoding.GetEncoding("UTF-8"))
                ' The writer overwrites any earlier YPRI.CSV. The timestamp is taken here, once,
                ' before the first row, so every row of this run gets the same export_dt.
                koshindt = DateTime.Now

                '(必要に応じて) データを追加する
                For Each dr As DataRow In sdset.Tables(0).Rows

                    ' Item 0 is a fixed, required identifier written at the start of every line.
                    aKMK(0) = New cKoumoku.sKMK("ファイル識別コード", 10, "X", True, "DENFD")

                    '発送日
                    Dim hasoudate As DateTime = DateTime.Today
                    ' Ship date choice: a normal run with hasouflg uses hasoudt; otherwise it
                    ' tries 発送日, then 発送予定日, then today. A reissue first tries 作成時予定日, which is
                    ' the export_yoteidt stored by ue_update in the earlier run, so the reissued
                    ' file repeats the date written originally. Any value that cannot be converted
                    ' falls back to today.
                    If saihakoflg = False Then
                        If hasouflg = True Then
                            Try
                                hasoudate = Convert.ToDateTime(hasoudt)
                            Catch ex As Exception
                                hasoudate = DateTime.Today
                            End Try
                        Else
                            If BlankCheckValue(dr("発送日")).ToString = "" Then
                                If BlankCheckValue(dr("発送予定日")).ToString = "" Then
                                    hasoudate = DateTime.Today
                                Else
                                    Try
                                        hasoudate = Convert.ToDateTime(BlankCheckValue(dr("発送予定日")).ToString)
                                    Catch ex As Exception
                                        hasoudate = DateTime.Today
                                    End Try
                                End If
                            Else
                                Try
                                    hasoudate = Convert.ToDateTime(BlankCheckValue(dr("発送日")).ToString)
                                Catch ex As Exception
                                    hasoudate = DateTime.Today
                                End Try
                            End If
                        End If
                    Else
                        If BlankCheckValue(dr("作成時予定日")).ToString = "" Then
                            If BlankCheckValue(dr("発送日")).ToString = "" Then
                                If BlankCheckValue(dr("発送予定日")).ToString = "" Then
                                    hasoudate = DateTime.Today
                                Else
                                    Try
                                        hasoudate = Convert.ToDateTime(BlankCheckValue(dr("発送予定日")).ToString)
                                    Catch ex As Exception
                                        hasoudate = DateTime.Today
                                    End Try
                                End If
                            Else
                                Try
                                    hasoudate = Convert.ToDateTime(BlankCheckValue(dr("発送日")).ToString)
                                Catch ex As Exception
                                    hasoudate = DateTime.Today
                                End Try
                            End If
                        Else
                            Try
                                hasoudate = Convert.ToDateTime(BlankCheckValue(dr("作成時予定日")).ToString)
                            Catch ex As Exception
                                hasoudate = DateTime.Today
                            End Try
                        End If
                    End If
                    Try
                        ' Written as eight digits: year, month, day.
                        aKMK(1) = New cKoumoku.sKMK("発送予定日", 8, "D", True, Convert.ToDateTime(hasoudate).ToString("yyyyMMdd"))
                    Catch ex As Exception
                        aKMK(1) = New cKoumoku.sKMK("発送予定日", 8, "D", True, DateTime.Today.ToString("yyyyMMdd"))
                    End Try
                    ' Product type code from 送り状番号 and クール区分. Values 48, 81, 158 and 181 give 103
                    ' for "1", 105 for "2", else 101. Values 106, 162, 163 and 192 give 603, 605
                    ' or 601 in the same way. Any other 送り状番号 gives 101 whatever the クール区分.
                    Select Case dr("送り状番号")
                        Case 48, 81, 158, 181
                            Select Case dr("クール区分")
                                Case "1"
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "103")
                                Case "2"
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "105")
                                Case Else
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "101")
                            End Select
                        Case 106, 162, 163, 192
                            Select Case dr("クール区分")
                                Case "1"
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "603")
                                Case "2"
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "605")
                                Case Else
                                    aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "601")
                            End Select
                        Case Else
                            aKMK(2) = New cKoumoku.sKMK("商品種別", 3, "9", True, "101")
                    End Select

                    ' 注意 is "07" only for the first 送り状番号 group; every other slip leaves it empty.
                    Select Case dr("送り状番号")
                        Case 48, 81, 158, 181
                            aKMK(3) = New cKoumoku.sKMK("注意", 2, "X", False, "07")
                        Case Else
                            aKMK(3) = New cKoumoku.sKMK("注意", 2, "X", False, "")
                    End Select
                    aKMK(4) = New cKoumoku.sKMK("伝票個数", 3, "9", False, BlankCheckValue(dr("小口枚数"), TypeS.Num))
                    aKMK(5) = New cKoumoku.sKMK("お問い合わせ番号", 16, "9", False, dr("問合せ番号"))
                    ' Customer reference is 受付番号 padded to 11 digits followed by 順番号 padded to 5,
                    ' filling all 16 characters: 受付番号 123 and 順番号 2 give "0000000012300002".
                    ' WriteFile quotes this item in its missing-item message.
                    aKMK(6) = New cKoumoku.sKMK("お客様側管理番号", 16, "X", False, BlankCheckValue(dr("受付番号")).ToString.PadLeft(11, "0"c) & BlankCheckValue(dr("順番号")).ToString.PadLeft(5, "0"c))
                    ' The representative number repeats 問合せ番号 only when 小口枚数 is positive;
                    ' otherwise it is empty.
                    If BlankCheckValue(dr("小口枚数"), TypeS.Num) > 0 Then
                        aKMK(7) = New cKoumoku.sKMK("複数個口代表お問い合わせ番号", 16, "9", False, dr("問合せ番号"))
                    Else
                        aKMK(7) = New cKoumoku.sKMK("複数個口代表お問い合わせ番号", 16, "9", False, "")
                    End If
                    ' Required item: the four kok columns are concatenated. If the result is
                    ' blank, WriteFile rejects the row and the whole run is rolled back.
                    aKMK(8) = New cKoumoku.sKMK("ゆうびんビズカードお客さま番号", 32, "9", True, BlankCheckValue(dr("kok1")) + BlankCheckValue(dr("kok2")) + BlankCheckValue(dr("kok3")) + BlankCheckValue(dr("kok4")))
                    aKMK(9) = New cKoumoku.sKMK("旧ＪＰＥｘ顧客コード", 13, "X", False, "")

                    ' When the sender and recipient IDs match, 依頼主印刷区分 "2" puts the company's
                    ' name, phone, postal code and address in the sender items. Every other case,
                    ' including different IDs, uses the ordering customer's details. Sub-items
                    ' 11–12 and 16–18 are always empty.
                    If dr("依頼主ID").ToString = dr("届け先ID").ToString Then
                        Select Case dr("依頼主印刷区分").ToString
                            Case "1"
                                aKMK(10) = New cKoumoku.sKMK("ご依頼主名", 100, "K", False, dr("依頼主名"))
                                aKMK(11) = New cKoumoku.sKMK("ご依頼主名１", 50, "K", False, "")
                                aKMK(12) = New cKoumoku.sKMK("ご依頼主名２", 50, "K", False, "")
                                aKMK(13) = New cKoumoku.sKMK("依頼主電話番号", 20, "X", False, dr("電話番号"))
                                aKMK(14) = New cKoumoku.sKMK("依頼主郵便番号", 7, "9", False, dr("郵便番号"))
                                aKMK(15) = New cKoumoku.sKMK("依頼主住所", 150, "K", False, dr("住所"))
                                aKMK(16) = New cKoumoku.sKMK("依頼主住所１", 50, "K", False, "")
                                aKMK(17) = New cKoumoku.sKMK("依頼主住所２", 50, "K", False, "")
                                aKMK(18) = New cKoumoku.sKMK("依頼主住所３", 50, "K", False, "")
                            Case "2"
                                aKMK(10) = New cKoumoku.sKMK("ご依頼主名", 100, "K", False, dr("会社氏名"))
                                aKMK(11) = New cKoumoku.sKMK("ご依頼主名１", 50, "K", False, "")
                                aKMK(12) = New cKoumoku.sKMK("ご依頼主名２", 50, "K", False, "")
                                aKMK(13) = New cKoumoku.sKMK("依頼主電話番号", 20, "X", False, BlankCheckValue(dr("会社電話番号")).ToString.Trim)
                                aKMK(14) = New cKoumoku.sKMK("依頼主郵便番号", 7, "9", False, dr("会社郵便番号"))
                                aKMK(15) = New cKoumoku.sKMK("依頼主住所", 150, "K", False, dr("会社住所"))
                                aKMK(16) = New cKoumoku.sKMK("依頼主住所１", 50, "K", False, "")
                                aKMK(17) = New cKoumoku.sKMK("依頼主住所２", 50, "K", False, "")
                                aKMK(18) = New cKoumoku.sKMK("依頼主住所３", 50, "K", False, "")
                            Case Else
                                aKMK(10) = New cKoumoku.sKMK("ご依頼主名", 100, "K", False, dr("依頼主名"))
                                aKMK(11) = New cKoumoku.sKMK("ご依頼主名１", 50, "K", False, "")
                                aKMK(12) = New cKoumoku.sKMK("ご依頼主名２", 50, "K", False, "")
                                aKMK(13) = New cKoumoku.sKMK("依頼主電話番号", 20, "X", False, dr("電話番号"))
                                aKMK(14) = New cKoumoku.sKMK("依頼主郵便番号", 7, "9", False, dr("郵便番号"))
                                aKMK(15) = New cKoumoku.sKMK("依頼主住所", 150, "K", False, dr("住所"))
                                aKMK(16) = New cKoumoku.sKMK("依頼主住所１", 50, "K", False, "")
                                aKMK(17) = New cKoumoku.sKMK("依頼主住所２", 50, "K", False, "")
                                aKMK(18) = New cKoumoku.sKMK("依頼主住所３", 50, "K", False, "")
                        End Select
                    Else
                        aKMK(10) = New cKoumoku.sKMK("ご依頼主名", 100, "K", False, dr("依頼主名"))
                        aKMK(11) = New cKoumoku.sKMK("ご依頼主名１", 50, "K", False, "")
                        aKMK(12) = New cKoumoku.sKMK("ご依頼主名２", 50, "K", False, "")
                        aKMK(13) = New cKoumoku.sKMK("依頼主電話番号", 20, "X", False, dr("電話番号"))
                        aKMK(14) = New cKoumoku.sKMK("依頼主郵便番号", 7, "9", False, dr("郵便番号"))
                        aKMK(15) = New cKoumoku.sKMK("依頼主住所", 150, "K", False, dr("住所"))
                        aKMK(16) = New cKoumoku.sKMK("依頼主住所１", 50, "K", False, "")
                        aKMK(17) = New cKoumoku.sKMK("依頼主住所２", 50, "K", False, "")
                        aKMK(18) = New cKoumoku.sKMK("依頼主住所３", 50, "K", False, "")
                    End If

                    ' Recipient items come straight from the order line; sKMK widens the "K" items
                    ' and cuts them to their byte size.
                    aKMK(19) = New cKoumoku.sKMK("お届け先名", 100, "K", False, dr("届け先名"))
                    aKMK(20) = New cKoumoku.sKMK("お届け先名１", 50, "K", False, "")
                    aKMK(21) = New cKoumoku.sKMK("お届け先名２", 50, "K", False, "")
                    aKMK(22) = New cKoumoku.sKMK("お届け先電話番号", 20, "X", False, dr("届け先電話番号"))
                    aKMK(23) = New cKoumoku.sKMK("お届け先郵便番号", 7, "9", False, dr("届け先郵便番号"))
                    aKMK(24) = New cKoumoku.sKMK("お届け先住所", 150, "K", False, dr("届け先住所"))
                    aKMK(25) = New cKoumoku.sKMK("お届け先住所１", 50, "K", False, "")
                    aKMK(26) = New cKoumoku.sKMK("お届け先住所２", 50, "K", False, "")
                    aKMK(27) = New cKoumoku.sKMK("お届け先住所３", 50, "K", False, "")

                    aKMK(28) = New cKoumoku.sKMK("お届け先住所コード", 11, "9", False, "")

                    Try
                        ' A missing or unconvertible 配達希望日 leaves the item empty instead of
                        ' failing the row.
                        aKMK(29) = New cKoumoku.sKMK("希望年月日", 8, "9", False, Convert.ToDateTime(dr("配達希望日")).ToString("yyyyMMdd"))
                    Catch ex As Exception
                        aKMK(29) = New cKoumoku.sKMK("希望年月日", 8, "9", False, "")
                    End Try

                    ' The preferred hour maps to a two-character band code: 1–11 gives 51, 12–13
                    ' gives 52, 14–15 gives 53, 16–17 gives 54, 18–19 gives 55, 20–21 gives 56,
                    ' and any other number gives 00, so 14 becomes "53". A non-numeric or missing
                    ' value writes a single space.
                    If IsNumeric(dr("配達希望時間")) Then
                        Select Case dr("配達希望時間")
                            Case 1 To 11
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "51")
                            Case 12 To 13
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "52")
                            Case 14 To 15
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "53")
                            Case 16 To 17
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "54")
                            Case 18 To 19
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "55")
                            Case 20 To 21
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "56")
                            Case Else
                                aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, "00")
                        End Select
                    Else
                        aKMK(30) = New cKoumoku.sKMK("希望時間帯", 2, "X", False, " ")
                    End If

                    aKMK(31) = New cKoumoku.sKMK("以降配達コード", 1, "9", False, "0")
                    ' Both amounts are taken from the SQL as they are. The value getter does not
                    ' cut "9" items to Size, so a longer number is written in full.
                    aKMK(32) = New cKoumoku.sKMK("代金引換金額", 7, "9", False, dr("総合計金額"))
                    aKMK(33) = New cKoumoku.sKMK("消費税額等", 7, "9", False, dr("消費税"))
                    ' The three product names are concatenated and then cut to 60 Shift_JIS bytes.
                    aKMK(34) = New cKoumoku.sKMK("品名", 60, "K", False, BlankCheckValue(dr("商品名1")) + BlankCheckValue(dr("商品名2")) + BlankCheckValue(dr("商品名3")))
                    aKMK(35) = New cKoumoku.sKMK("品名１", 20, "K", False, "")
                    aKMK(36) = New cKoumoku.sKMK("品名２", 20, "K", False, "")
                    aKMK(37) = New cKoumoku.sKMK("品名３", 20, "K", False, "")

                    aKMK(38) = New cKoumoku.sKMK("損害要償額", 7, "X", False, "")

                    ' Box size is left-padded to two digits, so 6 becomes "06".
                    aKMK(39) = New cKoumoku.sKMK("サイズ", 3, "9", False, BlankCheckValue(dr("箱サイズ")).ToString.PadLeft(2, "0"c))
                    ' 摘要 and the のし name are concatenated into one note of at most 100 Shift_JIS
                    ' bytes.
                    aKMK(40) = New cKoumoku.sKMK("記事", 100, "K", False, BlankCheckValue(dr("摘要")) + BlankCheckValue(dr("のし")))
                    aKMK(41) = New cKoumoku.sKMK("記事１", 50, "K", False, "")
                    aKMK(42) = New cKoumoku.sKMK("記事２", 50, "K", False, "")
                    aKMK(43) = New cKoumoku.sKMK("復路集荷先電話番号", 20, "X", False, "")
                    aKMK(44) = New cKoumoku.sKMK("復路集荷日", 8, "X", False, "")
                    aKMK(45) = New cKoumoku.sKMK("発送予定会社コード", 4, "X", False, "")
                    aKMK(46) = New cKoumoku.sKMK("発送予定局コード", 6, "X", False, "")
                    ' The remaining items carry fixed values, either "0" flags or empty strings,
                    ' so every line has the same column layout.
                    aKMK(47) = New cKoumoku.sKMK("配達予告メールサービス", 1, "9", False, "0")
                    aKMK(48) = New cKoumoku.sKMK("配達完了メールサービス", 1, "9", False, "0")
                    aKMK(49) = New cKoumoku.sKMK("不在持戻メールサービス", 1, "9", False, "0")
                    aKMK(50) = New cKoumoku.sKMK("郵便局留めメールサービス", 1, "9", False, "0")

                    aKMK(51) = New cKoumoku.sKMK("配達予告メールアドレス", 100, "X", False, "")
                    aKMK(52) = New cKoumoku.sKMK("配達完了メールアドレス１", 100, "X", False, "")
                    aKMK(53) = New cKoumoku.sKMK("配達完了メールアドレス２", 100, "X", False, "")
                    aKMK(54) = New cKoumoku.sKMK("配達完了メールアドレス３", 100, "X", False, "")
                    aKMK(55) = New cKoumoku.sKMK("配達完了メールアドレス４", 100, "X", False, "")
                    aKMK(56) = New cKoumoku.sKMK("配達完了メールアドレス５", 100, "X", False, "")
                    aKMK(57) = New cKoumoku.sKMK("不在持戻通知先メールアドレス", 100, "X", False, "")
                    aKMK(58) = New cKoumoku.sKMK("郵便局留め通知メールアドレス１", 100, "X", False, "")
                    aKMK(59) = New cKoumoku.sKMK("郵便局留め通知メールアドレス２", 100, "X", False, "")
                    aKMK(60) = New cKoumoku.sKMK("配達希望日前倒し", 1, "9", False, "0")
                    aKMK(61) = New cKoumoku.sKMK("商品表示", 1, "9", False, "0")
                    aKMK(62) = New cKoumoku.sKMK("プレー日／搭乗日", 8, "D", False, "")
                    aKMK(63) = New cKoumoku.sKMK("搭乗便名", 20, "X", False, "")
                    aKMK(64) = New cKoumoku.sKMK("割引パターン", 7, "9", False, "")
                    aKMK(65) = New cKoumoku.sKMK("受付店控え", 1, "9", False, "0")
                    aKMK(66) = New cKoumoku.sKMK("自由使用欄", 50, "K", False, "")


                    ' A blank required item makes WriteFile return False. Leaving the Using block
                    ' here closes the writer, keeping the lines written so far.
                    If WriteFile(aKMK, sw) = False Then
                        tx.Rollback()
                        If cn.State = ConnectionState.Open Then cn.Close()
                        sdset.Dispose()
                        Return False
                    End If

                    ' Only a normal run updates the database: ue_update marks the line's
                    ' print_status as exported, and with hasouflg ue_update_hasou also writes the
                    ' date to the order line. Both run on tx and become permanent only at the
                    ' commit after the loop.
                    If saihakoflg = False Then
                        'データベース更新
                        If ue_update(hasoudate, dr("管理番号"), cn, tx) = False Then
                            tx.Rollback()
                            If cn.State = ConnectionState.Open Then cn.Close()
                            sdset.Dispose()
                            Return False
                        End If
                        If hasouflg = True Then
                            ' ue_update_hasou receives the raw hasoudt string, not the converted
                            ' hasoudate used for the file.
                            If ue_update_hasou(hasoudt, dr("denno"), dr("den_toroku_dt"), dr("row_no"), cn, tx) = False Then
                                tx.Rollback()
                                If cn.State = ConnectionState.Open Then cn.Close()
                                sdset.Dispose()
                                Return False
                            End If
                        End If
                    End If
                Next

                sw.Close()
            End Using

            ' The commit is reached only after every row has been written and, in a normal run,
            ' updated.
            tx.Commit()
            sdset.Dispose()
        Catch ex As Exception
            ' Any other exception, including a file error from the writer, rolls back all updates
            ' and returns False.
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
        ' The connection is disposed and sWaitTime is called only on this success path.
        cn.Dispose()
        sWaitTime(1000, "完了しました")

        Return True

    End Function


    ''' <summary>
    ''' Marks one print_status row, found by company and kanri_no, as exported. It sets export_flg
    ''' '1', sets export_dt to the run timestamp koshindt and sets export_yoteidt to the ship date
    ''' used in the file. A later reissue finds the row through export_dt and reads export_yoteidt
    ''' back as 作成時予定日. The result is that of MySqlUpdateTransaction.
    ''' </summary>
    Private Function ue_update(dt As DateTime, kanrino As String, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim strsql As String

        ' Both dates are formatted to the minute; the reissue filter compares export_dt against a
        ' whole day, so the minute precision does not affect it.
        strsql = "Update print_status Set export_flg = '1', export_dt = '" & koshindt.ToString("yyyy/MM/dd HH:mm") & "', export_yoteidt = '" & dt.ToString("yyyy/MM/dd HH:mm") & "'"
        strsql &= " Where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' and kanri_no = '" & Replace(kanrino, "'", "''") & "'"

        If MySqlUpdateTransaction(strsql, con, tx, True) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes the ship date into hasou_dt and kibo_hi of one Buy_detail row, identified by denno,
    ''' registration date, row number and company. The string "0001/01/01", after trimming, stores
    ''' NULL instead and clears both columns. Any other string is embedded in quotes with its single
    ''' quotes doubled, and the database converts it.
    ''' </summary>
    Private Function ue_update_hasou(hasoudt As String, denno As Long, torokudt As DateTime, row As Long, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim buystr As String = ""
        Dim hasouval As String
        If hasoudt.Trim = "0001/01/01" Then
            hasouval = "NULL"
        Else
            hasouval = "'" & Replace(hasoudt, "'", "''") & "'"
        End If
        buystr = " Update Buy_detail "
        buystr &= " SET hasou_dt = " & hasouval & " ,"
        buystr &= " kibo_hi =  " & hasouval & " "
        buystr &= " WHERE ( Buy_detail.Denno = " & denno.ToString & " ) AND  "
        ' Only the date part of torokudt goes into the condition.
        buystr &= " ( Buy_detail.den_toroku_dt = '" & torokudt.ToString("yyyy/MM/dd") & "' ) AND  "
        buystr &= " ( Buy_detail.row_no = " & row.ToString & " ) AND  "
        buystr &= " ( Buy_detail.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' )   ;"

        If MySqlUpdateTransaction(buystr, con, tx, True) = False Then Return False

        Return True
    End Function


    ''' <summary>
    ''' Joins the item values into one comma-separated line. strArray has akmk.Length - 1 slots
    ''' (upper bound Length - 2), so with 67 items it holds indices 0–65. At the last index the loop
    ''' writes the line instead of storing that item, so item 66 is checked for the required flag
    ''' but its value does not appear in the line.
    ''' </summary>
    Private Function WriteFile(akmk As cKoumoku.sKMK(), sw As StreamWriter) As Boolean
        Dim strArray(akmk.Length - 2) As String

        For cols As Integer = 0 To akmk.Length - 1
            ' A required item with a blank value stops the export. The message names the row
            ' through item 6, the customer reference, and names the missing item.
            If akmk(cols).hissuflg = True Then
                Dim hissu As String = akmk(cols).KoumokuName
                If akmk(cols).value.Trim = "" Then
                    MessageBox.Show("受付番号:" & akmk(6).value.Trim & "の" & akmk(cols).KoumokuName & "が指定されていません。")
                    Return False
                End If
            End If
            If cols = akmk.Length - 1 Then
                ' The line is written once, in the last pass, after every item including the last
                ' has passed the required check.
                sw.WriteLine(String.Join(",", strArray))
            Else
                strArray(cols) = akmk(cols).value
            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Dispose pattern with nothing to release; the class holds only the item buffer and a
    ''' timestamp, so this just records that Dispose ran.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Me.disposedValue = False Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' The class declares no finalizer, and this call keeps the runtime from scheduling one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Holds the output-item structure sKMK and the Shift_JIS byte-length helper it uses.
    ''' </summary>
    Private Class cKoumoku

        ''' <summary>
        ''' Cuts a string to at most nLen Shift_JIS bytes. Strings already within the limit, empty
        ''' strings and an nLen below 1 come back unchanged. Otherwise the first nLen bytes are
        ''' decoded. If that text ends in a null character or "・", it is decoded again from nLen - 1
        ''' bytes and a space is appended, so the byte length stays at nLen. A genuine trailing "・"
        ''' at the cut point is replaced the same way.
        ''' </summary>
        Private Shared Function fStrCut(ByVal Mystring As String, ByVal nLen As Integer) As String
            Dim Mysjis As Encoding
            Mysjis = Encoding.GetEncoding("Shift_JIS")
            Dim Myblen As Integer = 0
            Myblen = Mysjis.GetByteCount(Mystring)  'バイトカウント
            If nLen < 1 Or Mystring.Length < 1 Then Return Mystring
            '文字列が範囲内なら処理しない
            If Myblen <= nLen Then Return Mystring

            Dim Mybyte() As Byte
            Mybyte = Mysjis.GetBytes(Mystring)

            Dim sEndstr As String
            sEndstr = Mysjis.GetString(Mybyte, 0, nLen)  'バイト数制限
            If sEndstr.EndsWith(vbNullChar) = True Or sEndstr.EndsWith("・") = True Then
                sEndstr = Mysjis.GetString(Mybyte, 0, nLen - 1) & " "  '最後の文字が不適切な場合
            End If

            Return sEndstr
        End Function

        ''' <summary>
        ''' One output item: name, size limit, character class, required flag and value. The
        ''' constructor converts width, runs ErrChrCheck and cuts "K" values to Size bytes; the
        ''' value getter applies the size limit again on every read.
        ''' </summary>
        Public Structure sKMK
            Public KoumokuName As String
            Public Size As Integer
            Private _valu As String
            ''' <summary>
            ''' Selects the width conversion in New and the kind of length cut in the value getter;
            ''' only "X", "9", "D" and "K" are handled.
            ''' </summary>
            Public mojisyubetu As String
            ''' <summary>
            ''' When True, WriteFile rejects the item if its value is blank.
            ''' </summary>
            Public hissuflg As Boolean
            Public Property value() As String
                Get
                    ' Reading cuts "X" values to Size characters and "K" values to Size Shift_JIS
                    ' bytes, and stores the cut result back in _valu; "9" and "D" values come back
                    ' uncut. Example: "ABCDEFG" in a 5-character "X" item reads as "ABCDE". A Size
                    ' of 0 yields an empty string for every class.
                    Select Case mojisyubetu
                        Case "X"    '文字
                            If _valu.Length > Size Then
                                If Size > 0 Then _valu = _valu.Substring(0, Size)
                            End If
                        Case "9"    '数字
                        Case "D"    '日付
                        Case "K"    '漢字
                            Dim sjis As Encoding
                            sjis = Encoding.GetEncoding("Shift_JIS")
                            Dim Mylen As Integer
                            Dim Myblen As Integer

                            Myblen = sjis.GetByteCount(_valu)  'バイトカウント
                            Mylen = _valu.Length        '文字数カウント
                            _valu = cKoumoku.fStrCut(_valu, Size)
                    End Select
                    If Size = 0 Then _valu = ""
                    Return _valu
                End Get
                Set(ByVal value As String)
                    ' The setter stores the text as given; the conversions done in New are not
                    ' applied again, only the getter's cut.
                    _valu = value
                End Set
            End Property

            ''' <summary>
            ''' Builds an item from any value: "X", "9" and "D" are converted to half-width and "K"
            ''' to full-width, then ErrChrCheck cleans the result, and "K" values are cut to Size
            ''' bytes.
            ''' </summary>
            Public Sub New(ByVal sKoumokuName As String, iSize As Integer, asyubetu As String, ahissuflg As Boolean, Optional svalue As Object = Nothing)
                KoumokuName = sKoumokuName
                Size = iSize
                mojisyubetu = asyubetu
                hissuflg = ahissuflg
                Select Case mojisyubetu
                    Case "X"    '文字
                        _valu = BlankCheckValue(svalue).ToString
                        If _valu <> "" Then
                            _valu = StrConv(_valu, VbStrConv.Narrow, 0)
                        Else
                        End If
                    Case "9"    '数字
                        _valu = BlankCheckValue(svalue).ToString
                        If _valu <> "" Then
                            _valu = StrConv(_valu, VbStrConv.Narrow, 0)
                        Else
                        End If
                    Case "D"    '日付
                        _valu = BlankCheckValue(svalue).ToString
                        If _valu <> "" Then
                            _valu = StrConv(_valu, VbStrConv.Narrow, 0)
                        Else
                        End If
                        ' Dates lose slashes, hyphens and spaces, so a value in yyyy/MM/dd form
                        ' becomes yyyyMMdd.
                        _valu = _valu.Replace("/", "")
                        _valu = _valu.Replace("-", "")
                        _valu = _valu.Replace(" ", "")

                    Case "K"    '漢字
                        _valu = BlankCheckValue(svalue).ToString
                        If _valu <> "" Then
                            ' Widening happens before ErrChrCheck, so ASCII symbols in "K" items
                            ' are already full-width when it runs.
                            _valu = StrConv(_valu, VbStrConv.Wide, 0)
                        Else
                        End If
                End Select

                Select Case KoumokuName
                    Case "荷送人電話番号", "荷届先電話番号"
                        _valu = _valu.Replace("-", "")
                        _valu = _valu.Replace("(", "")
                        _valu = _valu.Replace(")", "")
                        _valu = _valu.Replace(" ", "")
                    Case Else

                End Select

                ' ErrChrCheck runs after the width conversion, so "X", "9" and "D" items can end
                ' up holding full-width symbols such as ＃ or ￥.
                ErrChrCheck(_valu, _valu)

                Select Case mojisyubetu
                    Case "X"    '文字
                    Case "9"    '数字
                    Case "D"    '日付
                    Case "K"    '漢字
                        Dim sjis As Encoding
                        sjis = Encoding.GetEncoding("Shift_JIS")
                        Dim Mylen As Integer
                        Dim Myblen As Integer

                        Myblen = sjis.GetByteCount(_valu)  'バイトカウント
                        Mylen = _valu.Length        '文字数カウント
                        ' The cut is done here so the stored value already fits; the getter
                        ' repeats the same cut on every read.
                        _valu = cKoumoku.fStrCut(_valu, Size)
                End Select
            End Sub


        End Structure

    End Class



End Class
