' Pulls order reports from the Marketplace Web Service into local tables and turns them into mail
' text, one mail per order. CreateReportFile lists available order reports into amazon_report
' (through InvokeGetReportList and its next-token pages) and downloads the chosen ones to text
' files, recording each download with UpdDownloadDt. CreateTempDataAuto then returns the
' downloaded reports whose imp_flg is '0', and CreateTyumon loads one file into the work table
' w_amazon inside its own transaction. GetTempData lists the distinct orders in that table, and
' CreateMailData builds the title, body and send time for each order. The amazon_report columns
' download_dt and imp_flg carry each report's state between these calls.
Imports MarketplaceWebService
Imports MarketplaceWebService.Model
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security
Imports System.Text
Imports System.Data.OleDb
Imports cmn

Public Class Cls_amazon_import
    Implements IDisposable

    '重複する呼び出しを検出する
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Loads the current company's file path, API credentials and auto flag from m_company into the
    ''' ByRef arguments. All outputs are reset first, so a failed or empty query leaves them empty
    ''' and False. It returns False only when the select fails; finding no row still returns True.
    ''' </summary>
    Public Function GetFilePath(ByRef filepath As String, ByRef sellerId As String,
                                ByRef marketplaceId As String, ByRef accessKeyId As String,
                                ByRef secretAccessKey As String, ByRef auto_flg As Boolean) As Boolean
        filepath = ""
        sellerId = ""
        marketplaceId = ""
        accessKeyId = ""
        secretAccessKey = ""
        auto_flg = False

        Dim strSql As String = ""
        Dim Ds As New DataSet

        strSql = "SELECT amazon_filepath, sellerId, marketplaceId, accessKeyId, secretAccessKey, amazon_autoflg "
        ' The company code is quoted by doubling single quotes, so a code such as A'B is sent as
        ' 'A''B'.
        strSql &= "FROM m_company WHERE company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "'"
        If Not MySqlSelect(strSql, Ds, True) = True Then
            Return False
        Else
            ' If more than one row matched, each pass overwrites the outputs, so the last row's
            ' values win.
            For Each DtRow As DataRow In Ds.Tables(0).Rows
                filepath = BlankCheckValue(DtRow("amazon_filepath"), TypeS.Str)
                ' VB compares a string to Nothing as if it were "", and DBNull.ToString() gives
                ' "", so NULL and empty columns both leave the default value in place.
                If Not DtRow("sellerId").ToString() = Nothing Then
                    sellerId = DtRow("sellerId").ToString()
                End If
                If Not DtRow("marketplaceId").ToString() = Nothing Then
                    marketplaceId = DtRow("marketplaceId").ToString()
                End If
                If Not DtRow("accessKeyId").ToString() = Nothing Then
                    accessKeyId = DtRow("accessKeyId").ToString()
                End If
                If Not DtRow("secretAccessKey").ToString() = Nothing Then
                    secretAccessKey = DtRow("secretAccessKey").ToString()
                End If
                If Not DtRow("amazon_autoflg").ToString() = Nothing Then
                    ' Only the exact text "1" turns the auto flag on; "0", "true" or a NULL all
                    ' leave it False.
                    If DtRow("amazon_autoflg").ToString() = "1" Then
                        auto_flg = True
                    End If
                End If
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' Loads a tab-separated report file into w_amazon within the caller's transaction. The file is
    ''' read as code page 932. The first line is taken as column names, and each later line becomes
    ''' one INSERT whose sort_no is that line's index in the file. It returns False at the first
    ''' failed insert and leaves the rollback to the caller.
    ''' </summary>
    Public Function CreateTempData(ByVal filepath As String, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean
        'TextFieldParserオブジェクトを作成する
        Using tfp As New Microsoft.VisualBasic.FileIO.TextFieldParser(
            filepath, System.Text.Encoding.GetEncoding(932))

        'フィールドが区切り文字形式であることを指定
        tfp.TextFieldType = FileIO.FieldType.Delimited
        'フィールドがタブで区切られていることを指定
        tfp.Delimiters = New String() {vbTab}
        '各フィールドの前後のスペースを削除しない
        tfp.TrimWhiteSpace = False

        Dim strSql As String = ""
        Dim strInsert As String = ""
        Dim icount As Integer = 0
        Dim str_retu As String = ""

        'フィールドを読み込み、登録する
        While Not tfp.EndOfData
            Dim aline As String() 'TextFieldParserによって作成された配列を入れる配列
            Dim fields As String() 'TextFieldParserによって作成された配列
            fields = tfp.ReadFields() '列を読み取る
            Dim lineIndex As Integer = 0
            ' The first line only builds the INSERT prefix, so w_amazon must have a column for
            ' every header name in the file, plus sort_no.
            If icount = 0 Then
                ReDim aline(fields.Length - 1) '読み込んだ列数だけ配列を再定義
                For Each field As String In fields
                    '各フィールドを[]で括る
                    aline(lineIndex) = "[" & field.Replace("]", "]]") & "]"
                    lineIndex += 1
                Next
                '各フィールドの間に“,“を設定
                str_retu = String.Join(",", aline)
                ' For a header of order-id and sku this gives INSERT INTO w_amazon (
                ' [order-id],[sku], sort_no ) VALUES ( .
                strInsert = "INSERT INTO w_amazon ( " & str_retu & ", sort_no ) VALUES ( "
            Else
                Dim col As String = ""
                Dim wkStr As String() '書き込み用の行バッファ
                ReDim wkStr(fields.Length - 1)
                lineIndex = 0
                For Each wkstr_bunkatu As String In fields
                    '書込み用バッファに値を設定
                    wkStr(lineIndex) = "'" & CheckMojiretu(BlankCheckValue(wkstr_bunkatu, TypeS.Str).ToString) & "'"
                    lineIndex += 1
                Next
                '書込み用バッファの間に“,“を設定
                col = String.Join(",", wkStr)
                ' A data row whose field count differs from the header's produces an INSERT whose
                ' value count does not match its column list.
                strSql = strInsert & col & "," & icount.ToString() & " )"
                '実際の処理
                If Not MySqlInsertTransaction(strSql, con, tx, True) = True Then
                    ' Returning from inside Using still disposes the parser and closes the file.
                    Return False
                End If
            End If
            icount += 1
        End While
        Return True
        End Using

    End Function

    ''' <summary>
    ''' Replaces commas, single quotes and backslashes with their full-width forms, so a value such
    ''' as O'Neil is stored with a full-width apostrophe and cannot close the SQL literal. An empty
    ''' string is returned unchanged.
    ''' </summary>
    Private Function CheckMojiretu(s As String) As String
        Try
            If Not s = "" Then
                s = s.Replace(",", "，")
                s = s.Replace("'", "’")
                s = s.Replace("\", "￥")
            End If

        Catch ex As Exception

        End Try
        Return s
    End Function

    ''' <summary>
    ''' Builds the mail for one order from its w_amazon rows, read in sort_no order. The first row
    ''' supplies the order number, purchase time, buyer and shipping blocks, and every row adds one
    ''' product block. When the order has no rows, title, body and sendtime are left as they were
    ''' and True is still returned.
    ''' </summary>
    Public Function CreateMailData(ByVal order_id As String, ByRef title As String,
                                   ByRef body As String, ByRef sendtime As String) As Boolean
        Dim strSql As String = ""
        Dim Ds As New DataSet

        ' Ordering by sort_no keeps the product blocks in the same order as the lines in the file.
        strSql = "SELECT * FROM w_amazon WHERE [order-id] = '" & order_id.Replace("'", "''") & "' ORDER BY sort_no"
        If Not MySqlSelect(strSql, Ds, True) = True Then
            Return False
        Else
            'データがあればメール作成
            If Ds.Tables(0).Rows.Count > 0 Then
                title = "【Amazon】ご注文内容"
                body = ""
                sendtime = ""
                Dim str_order As String = ""
                Dim str_senderinfo As String = ""
                Dim str_reciverinfo As String = ""
                Dim str_goodsinfo As String = ""

                Dim icount As Integer = 1
                For Each DtRow As DataRow In Ds.Tables(0).Rows
                    '1行目は注文の情報から挿入
                    If icount = 1 Then
                        'CSVの時刻はUTCのため、ローカル時刻に変換する
                        Try
                            Dim st_date As String '日付
                            Dim st_time As String '時刻
                            ' Expects purchase-date text laid out as yyyy-MM-ddTHH:mm:ss…, taking
                            ' characters 0-9 as the date and 11-18 as the time, then joining them
                            ' with a space.
                            st_date = DtRow("purchase-date").ToString().Substring(0, 10)
                            st_time = DtRow("purchase-date").ToString().Substring(11, 8)
                            st_date = st_date.Replace("-", "/")
                            sendtime = st_date & " " & st_time
                            'UTCから日本時間へ変換
                            Dim dt As DateTime = Convert.ToDateTime(sendtime)
                            ' The time is parsed and treated as UTC, then converted to the
                            ' machine's local zone. If the text is too short or fails to parse,
                            ' the exception is swallowed and sendtime keeps whatever it held at
                            ' that point: the unconverted text, or "".
                            Dim utcDt As DateTime = TimeZoneInfo.ConvertTimeFromUtc(dt, TimeZoneInfo.Local)
                            sendtime = utcDt.ToString("yyyy/MM/dd HH:mm:ss")

                        Catch ex As Exception

                        End Try

                        str_order = "注文番号：" & order_id
                        str_order &= vbCrLf & "受注日時：" & sendtime
                        '送り主情報
                        str_senderinfo = "【送り主(お客様)情報】"
                        str_senderinfo &= vbCrLf & "氏名：" & DtRow("buyer-name").ToString() & "　様"
                        str_senderinfo &= vbCrLf & "電話番号：" & DtRow("buyer-phone-number").ToString()
                        str_senderinfo &= vbCrLf & "郵便番号：〒" & DtRow("bill-postal-code").ToString()
                        str_senderinfo &= vbCrLf & "住所1：" & DtRow("bill-state").ToString() & DtRow("bill-city").ToString() & DtRow("bill-address-1").ToString()
                        str_senderinfo &= vbCrLf & "住所2：" & DtRow("bill-address-2").ToString()
                        str_senderinfo &= vbCrLf & "会社名：" & DtRow("bill-address-3").ToString()
                        '受取人情報
                        str_reciverinfo = "【配送先情報】"
                        str_reciverinfo &= vbCrLf & "氏名：" & DtRow("recipient-name").ToString() & "　様"
                        str_reciverinfo &= vbCrLf & "電話番号：" & DtRow("ship-phone-number").ToString()
                        str_reciverinfo &= vbCrLf & "郵便番号：〒" & DtRow("ship-postal-code").ToString()
                        str_reciverinfo &= vbCrLf & "住所1：" & DtRow("ship-state").ToString() & DtRow("ship-city").ToString() & DtRow("ship-address-1").ToString()
                        str_reciverinfo &= vbCrLf & "住所2：" & DtRow("ship-address-2").ToString()
                        str_reciverinfo &= vbCrLf & "会社名：" & DtRow("ship-address-3").ToString()
                    End If
                    '商品情報
                    If str_goodsinfo = "" Then
                        ' The separator is added only before the first product, and each product
                        ' block then closes with its own separator line.
                        str_goodsinfo = "============="
                    End If
                    str_goodsinfo &= vbCrLf & "商品番号：" & DtRow("sku").ToString
                    str_goodsinfo &= vbCrLf & "商品名：" & DtRow("product-name").ToString
                    'DB項目の定義そのものは数量あたりの単価額だが csvのitem-price（単価）は数量を加味した単価額；
                    Dim intTanka As Decimal = 0 '商品合計金額
                    Dim intAll As Decimal = 0   '購入数量
                    Dim intKingaku As Decimal = 0 '商品単価
                    Dim intwari As Decimal = 0 '割っていいか

                    intTanka = Convert.ToDecimal(BlankCheckValue(DtRow("item-price"), TypeS.Num)) '商品合計金額
                    intAll = Convert.ToDecimal(BlankCheckValue(DtRow("quantity-purchased"), TypeS.Num)) '数量
                    ' The unit price is shown only when item-price divides evenly by the quantity.
                    ' For example, 3000 over a quantity of 3 leaves no remainder and shows 1,000円,
                    ' while 3001 over 3 leaves 1 and shows 0円. A quantity of 0 also shows 0.
                    If Not intAll = 0 Then
                        intwari = intTanka Mod intAll
                        If intwari = 0 Then
                            intKingaku = intTanka / intAll
                        End If
                    End If
                    str_goodsinfo &= vbCrLf & "数量：" & intAll.ToString("#,##0")
                    str_goodsinfo &= vbCrLf & "単価：" & intKingaku.ToString("#,##0") & "円"
                    str_goodsinfo &= vbCrLf & "商品合計額：" & intTanka.ToString("#,##0") & "円"
                    ' Shipping uses the same zero-decimal grouped format, so 1234.5 prints as
                    ' 1,235.
                    str_goodsinfo &= vbCrLf & "送料：" & Convert.ToDecimal(BlankCheckValue(DtRow("shipping-price"), TypeS.Num)).ToString("#,##0") & "円"
                    ' Uses the same character positions as purchase-date: the date comes from the
                    ' start and HH:mm from position 11, with no time-zone conversion.
                    If Not DtRow("scheduled-delivery-start-date").ToString() = Nothing Then
                        Dim haiso_d As String
                        haiso_d = DtRow("scheduled-delivery-start-date").ToString().Substring(0, 10)
                        haiso_d = haiso_d.Replace("-", "/")
                        Dim haiso_time As String
                        haiso_time = DtRow("scheduled-delivery-start-date").ToString().Substring(11, 5)
                        Dim haiso_time2 As String
                        '配送期限日
                        If Not DtRow("scheduled-delivery-end-date").ToString() = Nothing Then
                            ' When there is no end date, the range collapses to the start time,
                            ' for example 14:00～14:00.
                            haiso_time2 = DtRow("scheduled-delivery-end-date").ToString().Substring(11, 5)
                        Else
                            haiso_time2 = haiso_time
                        End If
                        str_goodsinfo &= vbCrLf & "配送希望日：" & haiso_d
                        str_goodsinfo &= vbCrLf & "配送希望時間：" & haiso_time & "～" & haiso_time2
                    Else
                        str_goodsinfo &= vbCrLf & "配送希望日：なし"
                        str_goodsinfo &= vbCrLf & "配送希望時間：なし"
                    End If
                    If Not DtRow("gift-wrap-type").ToString() = Nothing Then
                        str_goodsinfo &= vbCrLf & "ギフト包装：" & DtRow("gift-wrap-type").ToString()
                    Else
                        str_goodsinfo &= vbCrLf & "ギフト包装：なし"
                    End If
                    ' This price is printed through plain ToString, without the grouping format
                    ' used for the other amounts.
                    str_goodsinfo &= vbCrLf & "ギフト包装代金：" & BlankCheckValue(DtRow("gift-wrap-price"), TypeS.Num).ToString() & "円"
                    If Not DtRow("gift-message-text").ToString() = Nothing Then
                        str_goodsinfo &= vbCrLf & "ギフトメッセージ：" & DtRow("gift-message-text").ToString()
                    Else
                        str_goodsinfo &= vbCrLf & "ギフトメッセージ：なし"
                    End If
                    ' str_goodsinfo is never empty at this point, so the closing separator is
                    ' always appended.
                    If Not str_goodsinfo = "" Then
                        str_goodsinfo &= vbCrLf & "============="
                    End If
                    icount += 1
                Next
                ' The body order is order lines, sender block, a dash rule, recipient block, then
                ' all product blocks.
                body = str_order & vbCrLf & vbCrLf & vbCrLf
                body &= str_senderinfo & vbCrLf & vbCrLf
                body &= "--------------" & vbCrLf & vbCrLf
                body &= str_reciverinfo & vbCrLf
                body &= str_goodsinfo
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Fetches order reports from the service and saves each chosen one as &lt;app
    ''' folder&gt;\amazon\&lt;report_id&gt;.txt inside the caller's transaction. An empty
    ''' amazon_report table marks the first run. On that run only the newest undownloaded report is
    ''' fetched, and the reports listed in this run then get an acknowledgement update. On later
    ''' runs every undownloaded report is fetched, oldest first. A throttling error code
    ''' ("RequestThrottled") stops the work early without failing; any other error returns False
    ''' with errcode set.
    ''' </summary>
    Public Function CreateReportFile(ByVal sellerId As String, ByVal marketplaceId As String,
                                     ByVal accessKeyId As String,
                                     ByVal secretAccessKey As String, ByVal con As OleDb.OleDbConnection,
                                     ByVal tx As OleDb.OleDbTransaction, ByRef errcode As String) As Boolean
        '保存ディレクトリを作成
        Dim s As String = ""
        Try
            ' The download folder sits under the executable's directory and is created on demand;
            ' a failure to create it returns False before any query runs.
            s = My.Application.Info.DirectoryPath & "\amazon"

            If Not System.IO.Directory.Exists(s) Then
                System.IO.Directory.CreateDirectory(s)
            End If

        Catch ex As Exception
            Return False
        End Try

        Dim i_ken As Long = 0
        Dim Ds As New DataSet
        Dim strSql As String = ""

        ' This row count decides first-run behaviour both here and in UpdDownloadDt.
        strSql = "SELECT COUNT(*) AS kensu FROM amazon_report"
        If Not MySqlSelectTransaction(strSql, Ds, con, tx, True) = True Then
            ' Only this failure path rolls back and closes the caller's connection itself; the
            ' other False returns leave the transaction to the caller.
            tx.Rollback()
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            Return False
        Else
            For Each DtRow As DataRow In Ds.Tables(0).Rows
                i_ken = Convert.ToInt64(BlankCheckValue(DtRow("kensu"), TypeS.Num))
            Next
        End If
        '処理日付
        Dim syori_dt As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

        ' Client set-up targets the Japanese service endpoint and is repeated in
        ' AcknowledgedChanged.
        Dim config As New MarketplaceWebServiceConfig()
        Dim applicationName As String = "Takuhaiv8Test"
        Dim applicationVersion As String = "8.0"
        config.ServiceURL = "https://mws.amazonservices.jp"

        config.SetUserAgentHeader(
          applicationName,
          applicationVersion,
          "C#")
        Dim service As New MarketplaceWebServiceClient(accessKeyId, secretAccessKey, config)

        ' The list request asks for up to 10 unacknowledged order reports made available in the
        ' last 90 days, filtered to the flat-file order report type.
        Dim request As New GetReportListRequest()

        'MWSセラーID
        request.Merchant = sellerId

        '未承認データを取得する場合に限り、Acknowledgedに「false」または「null」を設定可
        request.Acknowledged = False
        '処理件数：10
        request.MaxCount = 10

        '過去３ヶ月の範囲
        request.AvailableFromDate = DateTime.Now.AddDays(-90)
        request.AvailableToDate = DateTime.Now
        '取得するファイルは「_GET_FLAT_FILE_ORDERS_DATA_」

        request.WithReportTypeList(New TypeList().WithType("_GET_FLAT_FILE_ORDERS_DATA_"))
        ' A throttled listing is tolerated so that reports already stored in amazon_report can
        ' still be downloaded below.
        If Not InvokeGetReportList(service, request, syori_dt, con, tx, errcode) = True Then
            If Not errcode = "RequestThrottled" Then
                Return False
            End If

        End If
        Ds = New DataSet

        ' First run example: if the listing stored three reports, TOP(1) with active_dt DESC picks
        ' only the most recent one. Later runs take every row whose download_dt is still NULL,
        ' oldest first.
        If i_ken = 0 Then
            strSql = "SELECT TOP(1) report_id FROM amazon_report WHERE download_dt IS NULL ORDER BY active_dt DESC"
        Else
            strSql = "SELECT report_id FROM amazon_report WHERE download_dt IS NULL ORDER BY active_dt"
        End If

        If Not MySqlSelectTransaction(strSql, Ds, con, tx, True) = True Then
            Return False
        Else
            Dim reportIdList As New IdList()

            For Each DtRow As DataRow In Ds.Tables(0).Rows
                Dim report_id As String = ""
                Dim filename As String = ""
                report_id = DtRow("report_id").ToString()
                ' The report id names the file, so downloading the same report again reuses the
                ' same path.
                filename = s & "\" & report_id & ".txt"
                Dim getRequest As GetReportRequest = New GetReportRequest()
                getRequest.Merchant = sellerId
                getRequest.ReportId = report_id
                getRequest.Report = New FileStream(filename, FileMode.OpenOrCreate, FileAccess.ReadWrite)
                ' The file stream is passed in request.Report for the client to write the report
                ' into.
                If Not InvokeGetReport(service, getRequest, errcode) = True Then
                    If Not errcode = "RequestThrottled" Then
                        getRequest.Report.Close()
                        getRequest.Report.Dispose()
                        Return False
                    Else
                        getRequest.Report.Close()
                        getRequest.Report.Dispose()
                        '取得失敗の場合、空ファイルを作成しているのでこれを削除する
                        Try
                            System.IO.File.Delete(filename)
                        Catch ex As Exception

                        End Try
                        ' After throttling, the loop stops but the method goes on to return True,
                        ' so reports not yet fetched keep a NULL download_dt and are picked up on
                        ' a later call.
                        Exit For
                    End If

                Else
                    ' download_dt and file_name are recorded only after a download succeeds.
                    If Not UpdDownloadDt(report_id, i_ken, filename, con, tx) = True Then
                        getRequest.Report.Close()
                        getRequest.Report.Dispose()
                        Return False
                    End If
                End If
                getRequest.Report.Close()
                getRequest.Report.Dispose()
            Next

            'i_ken = 0、即ち初回のみ読み込んだレポートリストが既読となるようAcknowledgedChangedを実行
            If i_ken = 0 Then
                Ds = New DataSet
                ' syori_dt was written as toroku_dt by the listing calls, so this exact text match
                ' selects only the reports registered during this call.
                strSql = "SELECT report_id FROM amazon_report WHERE toroku_dt = " & "'" & syori_dt & "'"
                If Not MySqlSelectTransaction(strSql, Ds, con, tx, True) = True Then
                    Return False
                Else
                    For Each DtRow As DataRow In Ds.Tables(0).Rows
                        Dim report_id As String = ""
                        report_id = DtRow("report_id").ToString()
                        reportIdList.WithId(report_id)
                    Next
                    '初回データがあったので未読のまま
                    If reportIdList.Id.Count > 0 Then
                        ' No Acknowledged value is set on this request; it carries only the
                        ' merchant and the id list.
                        Dim ackRequest As UpdateReportAcknowledgementsRequest = New UpdateReportAcknowledgementsRequest()
                        ackRequest.Merchant = sellerId
                        ackRequest.WithReportIdList(reportIdList)
                        If InvokeUpdateReportAcknowledgements(service, ackRequest) = False Then
                            Return False
                        End If
                    End If
                End If
            End If
            ' A throttled listing with no rows to download still ends here as success.
            Return True
        End If

    End Function

    ''' <summary>
    ''' Records a finished download for one report. On the first run (kensu = 0) an unfiltered
    ''' UPDATE first sets download_dt and imp_flg '1' on every amazon_report row, marking them as
    ''' already imported. The second UPDATE then resets this report to imp_flg '0' with its file
    ''' name, so only it is left for import. For example, with three rows listed, two end with
    ''' imp_flg '1' and the downloaded one with '0'.
    ''' </summary>
    Public Function UpdDownloadDt(ByVal report_id As String, ByVal kensu As Long,
                                  ByVal filename As String, ByVal con As OleDb.OleDbConnection,
                                  ByVal tx As OleDb.OleDbTransaction) As Boolean
        Dim strSql As String = ""
        If kensu = 0 Then
            '初回処理時は、既存の管理データを取込済みとするため、download_dtを設定して
            'imp_flgを'1'にする。管理データの該当データ削除は行わない。
            strSql = "UPDATE amazon_report SET download_dt = '" & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "', "
            strSql &= "imp_flg = '1'"
            If Not MySqlInsertTransaction(strSql, con, tx, True) = True Then
                Return False
            End If

        End If

        ' Timestamps are formatted as yyyy/MM/dd HH:mm:ss text, the same form used for syori_dt.
        strSql = "UPDATE amazon_report SET download_dt = '" & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "', "
        strSql &= "file_name = '" & filename.Replace("'", "''") & "', imp_flg = '0', koshin_dt = '" & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "' "
        strSql &= "WHERE report_id = '" & report_id.Replace("'", "''") & "'"

        If Not MySqlInsertTransaction(strSql, con, tx, True) = True Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Fills ds with the reports that have been downloaded but not imported, oldest first; its
    ''' report_id and file_name columns match the parameters of CreateTyumon. The DataSet is passed
    ''' in by the caller and is not cleared here.
    ''' </summary>
    Public Function CreateTempDataAuto(ByRef ds As DataSet, con As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction) As Boolean
        Dim strSql As String = ""

        strSql = "SELECT report_id, file_name FROM amazon_report WHERE download_dt IS NOT NULL AND imp_flg = '0' ORDER BY active_dt"
        If Not MySqlSelectTransaction(strSql, ds, con, tx, True) = True Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Empties w_amazon, so the work table only ever holds one report's lines at a time.
    ''' </summary>
    Public Function DeleteTempData(ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean
        Dim strSql As String = ""

        strSql = "TRUNCATE TABLE w_amazon"
        If Not MySqlDeleteTransaction(strSql, con, tx, True) = True Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Function GetTempData(ByRef ds As DataSet, con As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction) As Boolean
        Dim strSql As String = ""

        ' Each order appears once, and orders are ranked by the sort_no of their last line, which
        ' keeps them in file order.
        strSql = "SELECT [order-id] FROM w_amazon GROUP BY [order-id] ORDER BY MAX(sort_no)"
        If Not MySqlSelectTransaction(strSql, ds, con, tx, True) = True Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Imports one downloaded report file in a connection and transaction opened here. It truncates
    ''' w_amazon, loads the file, fills ds with the order ids and sets imp_flg '1' on the report,
    ''' committing all four steps together or rolling all of them back. A missing file skips every
    ''' step, commits an empty transaction and returns True with ds untouched, so imp_flg stays '0'.
    ''' </summary>
    Public Function CreateTyumon(ByVal report_id As String, ByVal filename As String, ByRef ds As DataSet) As Boolean
        Dim strSql As String = ""

        Dim constr As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim tx As OleDb.OleDbTransaction

        ' MSSSqlConnect prepares constr; a False result returns before anything is opened.
        If Not MSSSqlConnect(constr, True) = True Then
            Return False
        End If

        Try
            constr.Open()
        Catch ex As Exception
            If constr.State = ConnectionState.Open Then
                constr.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' The truncate, the inserts and the flag update share this one transaction, so a failed
        ' insert also undoes the truncate.
        tx = constr.BeginTransaction

        Try
            If System.IO.File.Exists(filename) Then
                If Not DeleteTempData(constr, tx) = True Then
                    tx.Rollback()
                    Return False
                Else
                    If Not CreateTempData(filename, constr, tx) = True Then
                        tx.Rollback()
                        Return False
                    Else
                        If Not GetTempData(ds, constr, tx) = True Then
                            tx.Rollback()
                            Return False
                        Else
                            'w_amazonにデータを書き込めたら、管理テーブルのimp_flgを'1'にする
                            strSql = "UPDATE amazon_report SET imp_flg = '1', koshin_dt = '" & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "' "
                            strSql &= "WHERE report_id = '" & report_id.Replace("'", "''") & "'"
                            If Not MySqlInsertTransaction(strSql, constr, tx, True) = True Then
                                tx.Rollback()
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
            ' The Finally block closes the connection on every path, but Dispose is reached only
            ' on paths that leave the Try without returning.
            tx.Commit()
        Catch ex As Exception
            ' Any exception rolls back and reports failure; ds may already hold the order ids by
            ' then.
            tx.Rollback()
            Return False
        Finally
            If constr.State = ConnectionState.Open Then
                constr.Close()
            End If
        End Try
        constr.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Stores the report id on the MailData row whose mailid equals the order id, linking the
    ''' generated mail to the report it came from. Quotes in both values are doubled before they go
    ''' into the SQL.
    ''' </summary>
    Public Function UpdReportId(ByVal order_id As String, ByVal report_id As String) As Boolean
        Dim strSql As String = ""
        'mailidは注文番号
        strSql = "UPDATE MailData SET report_id = '" & report_id.Replace("'", "''") & "' WHERE mailid = '" & order_id.Replace("'", "''") & "'"
        If Not MySqlUpdate(strSql, True) = True Then
            Return False
        Else
            Return True
        End If


    End Function

    ''' <summary>
    ''' Gathers every report_id in amazon_report and sends them in one acknowledgement update with
    ''' Acknowledged set to flg. It does nothing when the table is empty or the select fails. A
    ''' rejected update only shows the message box from InvokeUpdateReportAcknowledgements.
    ''' </summary>
    Public Sub AcknowledgedChanged(ByVal flg As Boolean)
        Dim Ds As New DataSet
        Dim strSql As String = ""

        Dim reportIdList As New IdList()

        strSql = "SELECT report_id FROM amazon_report"
        If Not MySqlSelect(strSql, Ds, True) = True Then
            Exit Sub
        Else
            For Each DtRow As DataRow In Ds.Tables(0).Rows
                Dim report_id As String = ""
                report_id = DtRow("report_id").ToString()
                reportIdList.WithId(report_id)
            Next
        End If
        'report_idが取得できていれば処理を行う
        If reportIdList.Id.Count > 0 Then
            Dim config As New MarketplaceWebServiceConfig()
            Dim applicationName As String = "Takuhaiv8Test"
            Dim applicationVersion As String = "8.0"
            config.ServiceURL = "https://mws.amazonservices.jp"

            config.SetUserAgentHeader(
          applicationName,
          applicationVersion,
          "C#")

            Dim service As New MarketplaceWebServiceClient("YOUR_ACCESS_KEY_ID", "YOUR_SECRET_ACCESS_KEY", config)
            Dim ackRequest As UpdateReportAcknowledgementsRequest = New UpdateReportAcknowledgementsRequest()
            ackRequest.Merchant = "YOUR_MERCHANT_ID"
            ackRequest.Acknowledged = flg
            ackRequest.WithReportIdList(reportIdList)
            If InvokeUpdateReportAcknowledgements(service, ackRequest) = False Then
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' Calls GetReportList and inserts each returned report not yet in amazon_report, with imp_flg
    ''' '0' and syori_dt as both registration and update time. When the result says more pages
    ''' exist, it keeps calling InvokeGetReportListByNextToken, which refreshes next_token and
    ''' has_next through ByRef. Only service exceptions are caught; their ErrorCode goes to errcode
    ''' and False is returned, and other exceptions propagate to the caller.
    ''' </summary>
    Public Function InvokeGetReportList(ByVal service As MarketplaceWebService.MarketplaceWebService, ByVal request As MarketplaceWebService.Model.GetReportListRequest, ByVal syori_dt As String, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction, ByRef errcode As String) As Boolean
        Try
            Dim response As MarketplaceWebService.Model.GetReportListResponse = service.GetReportList(request)

            If response.IsSetGetReportListResult() Then
                Dim getReportListResult As MarketplaceWebService.Model.GetReportListResult = response.GetReportListResult
                '次のトークンが取得できたか
                Dim next_token As String = ""
                Dim has_next As String = ""

                If getReportListResult.IsSetNextToken() Then
                    next_token = getReportListResult.NextToken
                End If
                If getReportListResult.IsSetHasNext() Then
                    has_next = getReportListResult.HasNext
                End If

                Dim reportInfoList As New List(Of MarketplaceWebService.Model.ReportInfo)()
                ' The list created above is replaced straight away by the result's own list.
                reportInfoList = getReportListResult.ReportInfo

                Dim strSql As String = ""
                Dim report_id As String = ""
                Dim Acknowledged As String = ""
                Dim available_dt As String = ""
                For Each reportInfo As MarketplaceWebService.Model.ReportInfo In reportInfoList
                    If reportInfo.IsSetReportId Then
                        report_id = reportInfo.ReportId
                    End If
                    If reportInfo.IsSetAvailableDate Then
                        available_dt = reportInfo.AvailableDate
                    End If
                    If reportInfo.IsSetAcknowledged Then
                        Acknowledged = reportInfo.Acknowledged
                    End If

                    ' A report stored by an earlier run is not inserted again.
                    Using cmd As New OleDb.OleDbCommand("SELECT COUNT(*) FROM amazon_report WHERE report_id = ?", con, tx)
                        cmd.Parameters.AddWithValue("@report_id", report_id)
                        If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
                    End Using
                    strSql = "INSERT INTO amazon_report ( report_id, Acknowledged, active_dt, imp_flg, toroku_dt, koshin_dt ) "
                    ' The report's Acknowledged flag and AvailableDate are stored as text;
                    ' active_dt later orders downloads and imports.
                    strSql &= "VALUES ( '" & report_id.Replace("'", "''") & "', '" & Acknowledged & "', '" & available_dt & "', '0', '"
                    strSql &= syori_dt & "', '" & syori_dt & "' )"
                    If Not MySqlInsertTransaction(strSql, con, tx, True) = True Then
                        Return False
                    End If
                Next

                ' has_next holds the text form of the result's HasNext, so the loop depends on it
                ' reading exactly "True".
                If has_next = "True" Then
                    Do While has_next = "True"
                        Dim ban_request As New GetReportListByNextTokenRequest()
                        ban_request.Merchant = request.Merchant
                        ban_request.NextToken = next_token

                        If InvokeGetReportListByNextToken(service, ban_request, syori_dt, con, tx, next_token, has_next, errcode) = False Then
                            Return False
                        End If
                    Loop
                End If
            End If
        Catch ex As MarketplaceWebServiceException
            '取得件数が定数以上の場合のエラーコード
            errcode = ex.ErrorCode
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Handles one follow-on page of the report list in the same way as the first page. It passes
    ''' the new NextToken and HasNext back ByRef, which drives the caller's paging loop.
    ''' </summary>
    Public Function InvokeGetReportListByNextToken(ByVal service As MarketplaceWebService.MarketplaceWebService, ByVal request As MarketplaceWebService.Model.GetReportListByNextTokenRequest, ByVal syori_dt As String, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction, ByRef NextToken As String, ByRef HasNext As String, ByRef errcode As String)
        Try
            Dim response As MarketplaceWebService.Model.GetReportListByNextTokenResponse = service.GetReportListByNextToken(request)

            If response.IsSetGetReportListByNextTokenResult() Then
                Dim getReportListByNextTokenResult As MarketplaceWebService.Model.GetReportListByNextTokenResult = response.GetReportListByNextTokenResult
                If getReportListByNextTokenResult.IsSetNextToken() Then
                    ' When the page does not set these values, the caller's existing token and
                    ' flag stay as they were.
                    NextToken = getReportListByNextTokenResult.NextToken
                End If
                If getReportListByNextTokenResult.IsSetHasNext() Then
                    HasNext = getReportListByNextTokenResult.HasNext
                End If
                Dim reportInfoList As New List(Of MarketplaceWebService.Model.ReportInfo)()
                reportInfoList = getReportListByNextTokenResult.ReportInfo
                Dim strSql As String = ""
                Dim report_id As String = ""
                Dim Acknowledged As String = ""
                Dim available_dt As String = ""
                For Each reportInfo As MarketplaceWebService.Model.ReportInfo In reportInfoList
                    If reportInfo.IsSetReportId Then
                        report_id = reportInfo.ReportId
                    End If
                    If reportInfo.IsSetAvailableDate Then
                        available_dt = reportInfo.AvailableDate
                    End If
                    If reportInfo.IsSetAcknowledged Then
                        Acknowledged = reportInfo.Acknowledged
                    End If

                    ' A report stored by an earlier run is not inserted again.
                    Using cmd As New OleDb.OleDbCommand("SELECT COUNT(*) FROM amazon_report WHERE report_id = ?", con, tx)
                        cmd.Parameters.AddWithValue("@report_id", report_id)
                        If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
                    End Using
                    strSql = "INSERT INTO amazon_report ( report_id, Acknowledged, active_dt, imp_flg, toroku_dt, koshin_dt ) "
                    strSql &= "VALUES ( '" & report_id.Replace("'", "''") & "', '" & Acknowledged & "', '" & available_dt & "', '0', '"
                    strSql &= syori_dt & "', '" & syori_dt & "' )"
                    If Not MySqlInsertTransaction(strSql, con, tx, True) = True Then
                        Return False
                    End If
                Next

            End If

        Catch ex As MarketplaceWebServiceException
            '取得件数が定数以上の場合のエラーコード
            errcode = ex.ErrorCode

            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Sends one download request; success means only that no service exception was thrown. errcode
    ''' is written only on failure, so the caller must compare it against "RequestThrottled" only
    ''' after a False result.
    ''' </summary>
    Public Function InvokeGetReport(ByVal service As MarketplaceWebService.MarketplaceWebService, ByVal request As MarketplaceWebService.Model.GetReportRequest, ByRef errcode As String) As Boolean
        Try
            Dim response As MarketplaceWebService.Model.GetReportResponse = service.GetReport(request)

            If response.IsSetGetReportResult() Then
                Dim getReportResult As MarketplaceWebService.Model.GetReportResult = response.GetReportResult
            End If
        Catch ex As MarketplaceWebServiceException
            '取得件数が定数以上の場合のエラーコード
            errcode = ex.ErrorCode
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sends an acknowledgement update and returns True unless the service throws. The exception
    ''' message is shown in a message box before False is returned.
    ''' </summary>
    Function InvokeUpdateReportAcknowledgements(ByVal service As MarketplaceWebService.MarketplaceWebService, ByVal request As MarketplaceWebService.Model.UpdateReportAcknowledgementsRequest)
        Try
            Dim response As MarketplaceWebService.Model.UpdateReportAcknowledgementsResponse = service.UpdateReportAcknowledgements(request)

            If response.IsSetUpdateReportAcknowledgementsResult() Then
                Dim updateReportAcknowledgementsResult As MarketplaceWebService.Model.UpdateReportAcknowledgementsResult = response.UpdateReportAcknowledgementsResult
            End If

        Catch ex As MarketplaceWebServiceException
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function

#Region "IDisposable Support"
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released for either value of disposing; the method only records that disposal
        ' took place.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic によって追加されたコードです。このコードは、破棄可能なパターンを正しく実装できるようにするために用意されています。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
