' Imports each non-blank data row of the loaded sheet fps_sheet as one order. fps_import_Sheet1
' acts as a field map with one mapping row per order field: column 0 picks the source (a True flag
' or a numeric mode), column 1 holds an fps_sheet column index or "-1", and column 2 holds a fixed
' value. For each row, ue_import resolves the requester, billing and delivery customers, up to
' three products, postage, dates and flags into str_buy and str_buydetail. Cls_Tyumon then writes
' the header, billing update, detail and breakdown rows. Everything runs on one OleDb connection
' and one transaction, so any failing row rolls back every row and ends the import.
Imports cmn
Imports GlovalValiable.ClsGloval

Partial Public Class frm_import_tyumon
    Inherits System.Windows.Forms.Form


#Region "取込処理"
    '通販一覧データ取込 '2019/03/04
    Private Function ue_import() As Boolean
        ' An empty sheet stops here, before ue_check or any connection work. The data loop starts
        ' at row 1, so row 0 is never imported. A sheet with exactly one row passes this test but
        ' imports nothing and still commits an empty transaction.
        If fps_sheet.RowCount <= 0 Then
            MessageBox.Show("ファイルが選択されていないか、取り込むデータがありません。")
            Return False
        End If

        ' ue_check must return True before the user is even asked to confirm. Nothing has been
        ' opened yet, so a False result needs no cleanup and simply returns.
        If ue_check() = False Then
            Return False
        End If

        ' Answering No leaves the database untouched. Button1 (Yes) is the default, so pressing
        ' Enter starts the import.
        If MessageBox.Show("取り込みを開始しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Return False
        End If

        ' ue_seikyu_print ends as exactly "1" or "0". It starts as "1" and is then passed to
        ' GetIniFile with section TYUMONSYO and key seikyu_print. An empty or Nothing result falls
        ' back to "1", and any other text, for example "2" or "yes", becomes "0". The value later
        ' sets seikyu_taisyo_flg and the nyukin fields of every header written by this run.
        Dim ue_seikyu_print As String = "1"
        GetIniFile("TYUMONSYO", "seikyu_print", ue_seikyu_print)
        If ue_seikyu_print = "" Or ue_seikyu_print = Nothing Then
            ue_seikyu_print = "1"
        End If
        If ue_seikyu_print <> "1" Then
            ue_seikyu_print = "0"
        End If

        ' ShrList gathers every fps_sheet column index that the map uses, taken from column 1 of
        ' each mapping row. It is the set of columns checked to decide whether a data row is
        ' blank. A column mapped by two fields appears twice, which only repeats the same check.
        Dim ShrList As New List(Of Long)

        Dim linecnt As Long
        '追加分セル列のリストを作成
        For linecnt = 0 To fps_import_Sheet1.RowCount - 1
            ' "-1" is the map's marker for a field with no file column. Such fields are left out,
            ' so a fixed-value field can never make a row count as non-blank.
            If fps_import_Sheet1.Cells(linecnt, 1).Value = "-1" Then
                Continue For
            End If
            ' The map cell is converted to Long as it is added. Any non-numeric entry other than
            ' "-1" throws here, outside any Try and before a connection exists.
            ShrList.Add(fps_import_Sheet1.Cells(linecnt, 1).Value)
        Next

        'DB接続
        Dim cn As New OleDb.OleDbConnection
        ' MSSSqlConnect receives cn and True. If it returns False, the import ends before the
        ' cursor or the progress form are touched.
        If MSSSqlConnect(cn, True) = False Then
            Return False
        End If

        Try
            ' A failed Open is reported and returned before any transaction exists. The state
            ' check and cursor reset keep this path the same as the later abort paths.
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' The wait cursor stays on until an exit path sets it back to Default. Every early Return
        ' below resets it, and so does the success path.
        Me.Cursor = Cursors.WaitCursor

        Dim F As New progressform
        ' The bar spans 0 to RowCount - 1, exactly the range of DataCnt values assigned to Value
        ' in the loop. Value therefore never goes past Maximum.
        F.Pgbar.Maximum = fps_sheet.RowCount - 1
        F.Pgbar.Minimum = 0

        Dim dbtran As OleDb.OleDbTransaction
        ' One transaction covers the whole file: every customer insert and every header, billing,
        ' detail and breakdown write for all rows goes through dbtran. If row 57 fails its product
        ' lookup, rows 1 to 56 are rolled back with it, so a file is imported completely or not at
        ' all.
        dbtran = cn.BeginTransaction()

        Try
            ' Show, Refresh and DoEvents let the progressform paint before the loop starts holding
            ' the UI thread.
            F.is_syori = "データを抽出中..."
            F.Show()
            F.Refresh()
            Application.DoEvents()

            Dim DataCnt As Integer

            ' A single Cls_Tyumon instance is reused for every row. Each of its write calls
            ' receives cn and dbtran, which puts it inside the single transaction.
            Dim cls_Tyumon As New cls.Cls_Tyumon

            '行ｶｳﾝﾄ
            For DataCnt = 1 To fps_sheet.RowCount - 1

                'シートデータ該当行の各セルに空白データチェック
                Dim blnBlankRow As Boolean = False
                ' The loop covers rows 1 to RowCount - 1. blnBlankRow becomes True as soon as one
                ' ShrList column holds non-whitespace text, and only such rows are imported. Rows
                ' whose mapped columns are all empty just advance the progress bar.
                Dim ValBlank As Long
                For Each ValBlank In ShrList
                    ' Trim runs after BlankCheckValue and ToString, so a cell holding only spaces
                    ' counts as empty. Example: ShrList {2, 5, 7} and a row where column 2 is " "
                    ' and column 5 is "A100". Column 5 sets the flag and Exit For skips column 7.
                    If BlankCheckValue(fps_sheet.Cells(DataCnt, ValBlank).Value, cmn.cmnModule.TypeS.Str).ToString.Trim <> "" Then
                        blnBlankRow = True
                        Exit For
                    End If
                Next

                If blnBlankRow = False Then
                    ' Skipped rows still move the bar, but the form repaints only when DataCnt is
                    ' a multiple of 300; imported rows repaint every 20. This keeps long runs of
                    ' empty rows cheap.
                    F.Pgbar.Value = DataCnt
                    If DataCnt Mod 300 = 0 Then
                        F.Refresh()
                        Application.DoEvents()
                    End If
                Else
                    ' str_buy holds this row's order header and str_buydetail its single detail
                    ' line. Both are built fresh for every row, so no field carries over from the
                    ' previous row.
                    Dim str_buy As New cls.str_buy
                    Dim str_buydetail As cls.str_buydetail

                    'データチェック、セット
                    str_buy.company_cd = gs_company

                    '2019/10/21
                    str_buy.Denno = Nothing

                    '依頼主CDのチェック
                    '2019/03/22
                    Dim cls_customer1 As New cls.Cls_customer

                    ' Cells(0, 0) chooses how the requester is resolved. 0 reads a code from the
                    ' fps_sheet column named in Cells(0, 1), and 1 uses the fixed code in Cells(0,
                    ' 2). 2 matches by name and TEL and registers the customer when there is no
                    ' match. Any other value matches no Case and leaves the requester fields as a
                    ' new str_buy holds them.
                    Select Case fps_import_Sheet1.Cells(0, 0).Value
                        Case 0
                            ' With no mapped column, the code cannot be read for any row, so the
                            ' message names no row. Every abort path in this loop repeats one
                            ' cleanup order: dispose the customer object (where held), roll back,
                            ' close cn if open, reset the cursor, close and dispose the
                            ' progressform, show the message and return False.
                            If fps_import_Sheet1.Cells(0, 1).Value = "-1" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("依頼主CDが指定されていません")
                                Return False
                            Else
                                ' The map value in Cells(0, 1) is used as the column index into
                                ' the current data row. BlankCheckValue with TypeS.Str turns the
                                ' cell into text for the normalisation below.
                                str_buy.Customer_id = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(0, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                ' Codes are normalised by keeping the text before the first ".",
                                ' narrowing full-width characters with StrConv vbNarrow, and
                                ' parsing the result as Int64 before printing it back. Example:
                                ' "００１２.0" becomes "００１２", then "0012", then 12, then "12".
                                ' Leading zeros and a trailing decimal part both vanish. An empty
                                ' cell or text such as "A12" throws and aborts the import.
                                Try
                                    Dim Customer_id As Long
                                    Dim cust As String() = Split(str_buy.Customer_id, ".")
                                    str_buy.Customer_id = cust(0)
                                    Customer_id = Convert.ToInt64(StrConv(str_buy.Customer_id, vbNarrow))
                                    str_buy.Customer_id = Customer_id.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    ' Customer_id already holds the text from before the first
                                    ' ".", so the message shows that part rather than the raw
                                    ' cell.
                                    MessageBox.Show(DataCnt.ToString & "行目の依頼主CD(" & str_buy.Customer_id & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            ' SearchKeyCustomer looks the normalised code up for gs_company and
                            ' receives cn and dbtran, the same connection and transaction the
                            ' later writes use. False means the code was not found, and the whole
                            ' import stops.
                            If Not cls_customer1.SearchKeyCustomer(str_buy.Customer_id, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show(DataCnt.ToString & "行目の依頼主CD(" & str_buy.Customer_id & ")が見つかりません。")
                                Return False
                            End If
                            ' On a hit, every requester field is copied from the master record. In
                            ' this mode the file supplies only the code, and the master supplies
                            ' name, address, contact and payment data.
                            str_buy.Customer_name = BlankCheckValue(cls_customer1.Cname, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_kana = BlankCheckValue(cls_customer1.Ckana, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_zip = BlankCheckValue(cls_customer1.Czip, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add1 = BlankCheckValue(cls_customer1.Cadd1, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add2 = BlankCheckValue(cls_customer1.Cadd2, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add3 = BlankCheckValue(cls_customer1.Cadd3, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tel = BlankCheckValue(cls_customer1.Ctel, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_fax = BlankCheckValue(cls_customer1.Cfax, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_keitai = BlankCheckValue(cls_customer1.Ckeitai, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_email = BlankCheckValue(cls_customer1.Cemail, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_nyukin = BlankCheckValue(cls_customer1.Cnyukin, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_hurikomi = BlankCheckValue(cls_customer1.Churikomi, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tyukai = BlankCheckValue(cls_customer1.Ctyukai, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tel2 = BlankCheckValue(cls_customer1.Ctel2, cmn.cmnModule.TypeS.Str)
                            ' Nyukin_Status comes from the master's Cnyukin. Exactly "001" gives
                            ' "1", and anything else, including an empty value, gives "2".
                            If cls_customer1.Cnyukin = "001" Then
                                str_buy.Nyukin_Status = "1"
                            Else
                                str_buy.Nyukin_Status = "2"
                            End If
                            str_buy.Customer_name2 = BlankCheckValue(cls_customer1.Cname2, cmn.cmnModule.TypeS.Str)
                            str_buy.keisyo = BlankCheckValue(cls_customer1.Ckeisyo, cmn.cmnModule.TypeS.Str)
                        ' Mode 1 repeats mode 0 but takes the code from the map's fixed value, so
                        ' every row gets the same requester. For that reason its messages carry no
                        ' row number.
                        Case 1

                            '依頼主CDのチェック
                            If fps_import_Sheet1.Cells(0, 2).Value = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("依頼主CDが指定されていません")
                                Return False
                            Else
                                ' A fixed code goes through the same split, narrow and Int64 round
                                ' trip, so a configured "12.0" is stored and searched as "12".
                                str_buy.Customer_id = BlankCheckValue(fps_import_Sheet1.Cells(0, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                Try
                                    Dim Customer_id As Long
                                    Dim cust As String() = Split(str_buy.Customer_id, ".")
                                    str_buy.Customer_id = cust(0)
                                    Customer_id = Convert.ToInt64(StrConv(str_buy.Customer_id, vbNarrow))
                                    str_buy.Customer_id = Customer_id.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("依頼主CD(" & str_buy.Customer_id & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            ' The same fixed code is searched again on every row, still through cn
                            ' and dbtran. A missing code aborts on the first non-blank row.
                            If Not cls_customer1.SearchKeyCustomer(str_buy.Customer_id, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("依頼主CD(" & str_buy.Customer_id & ")が見つかりません。")
                                Return False
                            End If
                            str_buy.Customer_name = BlankCheckValue(cls_customer1.Cname, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_kana = BlankCheckValue(cls_customer1.Ckana, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_zip = BlankCheckValue(cls_customer1.Czip, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add1 = BlankCheckValue(cls_customer1.Cadd1, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add2 = BlankCheckValue(cls_customer1.Cadd2, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_add3 = BlankCheckValue(cls_customer1.Cadd3, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tel = BlankCheckValue(cls_customer1.Ctel, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_fax = BlankCheckValue(cls_customer1.Cfax, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_keitai = BlankCheckValue(cls_customer1.Ckeitai, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_email = BlankCheckValue(cls_customer1.Cemail, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_nyukin = BlankCheckValue(cls_customer1.Cnyukin, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_hurikomi = BlankCheckValue(cls_customer1.Churikomi, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tyukai = BlankCheckValue(cls_customer1.Ctyukai, cmn.cmnModule.TypeS.Str)
                            str_buy.Customer_tel2 = BlankCheckValue(cls_customer1.Ctel2, cmn.cmnModule.TypeS.Str)
                            ' Same Cnyukin rule as mode 0: "001" gives Nyukin_Status "1", anything
                            ' else gives "2".
                            If cls_customer1.Cnyukin = "001" Then
                                str_buy.Nyukin_Status = "1"
                            Else
                                str_buy.Nyukin_Status = "2"
                            End If
                            str_buy.Customer_name2 = BlankCheckValue(cls_customer1.Cname2, cmn.cmnModule.TypeS.Str)
                            str_buy.keisyo = BlankCheckValue(cls_customer1.Ckeisyo, cmn.cmnModule.TypeS.Str)
                        ' Mode 2 builds the requester from name (map row 1) and TEL (map row 6),
                        ' then looks it up with CheckCustomer. An unmatched requester is inserted
                        ' as a new customer. A matched one keeps the data CheckCustomer leaves in
                        ' str_buy, with chosen fixed values laid over it.
                        Case 2

                            '依頼主名称のチェック
                            If CBool(fps_import_Sheet1.Cells(1, 0).Value) = True Then
                                ' For name and TEL, a True flag in column 0 means the fixed value
                                ' in column 2 is used for every row, and that value must not be
                                ' empty. Otherwise column 1 must name a file column, and "-1"
                                ' aborts. Most fields below follow this three-way pattern, but
                                ' optional ones fall back to "" instead of aborting.
                                If fps_import_Sheet1.Cells(1, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("依頼主名が指定されていません")
                                    Return False
                                Else
                                    str_buy.Customer_name = BlankCheckValue(fps_import_Sheet1.Cells(1, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(1, 1).Value = "-1" Then

                                'ファイル上の列を指定されていない場合は
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("依頼主名が指定されていません")
                                Return False
                            Else
                                ' The name is read from this row's mapped column. It may still
                                ' turn out blank for a given row, which the check after the TEL is
                                ' read catches.
                                str_buy.Customer_name = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(1, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            ' TEL from map row 6 must be configured, either as a non-empty fixed
                            ' value or as a mapped column. Unlike the name, a row whose TEL cell
                            ' is empty is not rejected.
                            If CBool(fps_import_Sheet1.Cells(6, 0).Value) = True Then
                                If fps_import_Sheet1.Cells(6, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("依頼主TELが指定されていません")
                                    Return False
                                Else
                                    ' A fixed TEL is used unchanged for every row and is narrowed
                                    ' and trimmed just below, like a file TEL.
                                    str_buy.Customer_tel = BlankCheckValue(fps_import_Sheet1.Cells(6, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(6, 1).Value = "-1" Then
                                'ファイル上の列を指定されていない場合は
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("依頼主TELが指定されていません")
                                Return False
                            Else
                                str_buy.Customer_tel = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(6, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            ' Narrowing and trimming make full-width and half-width input compare
                            ' equal in CheckCustomer and in the insert. Example: "１２３ " becomes
                            ' "123".
                            str_buy.Customer_tel = StrConv(str_buy.Customer_tel, vbNarrow).Trim

                            '名称、電話がなければ取込不可
                            If str_buy.Customer_name.Trim = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                ' Name is the only field that must be non-blank here. DataCnt in
                                ' the message is the fps_sheet row index, counting the header row
                                ' as 0.
                                MessageBox.Show(DataCnt.ToString & "行目の依頼主名称が空白です")
                                Return False
                            End If

                            '依頼主から住所まではこの順番で無ければマスタ検索や登録の時の筋が悪い
                            If Not CheckCustomer(str_buy.Customer_name, str_buy.Customer_tel, str_buy.Customer_id, cn, dbtran, str_buy, Nothing) Then
                                ' For a new requester, each optional field takes the fixed value,
                                ' then the mapped column, then "". The fields are zip (row 2),
                                ' add1 (row 3), add2 (row 4), name2 (row 5), fax (row 7) and
                                ' keitai (row 8). Zip is narrowed, then loses every "-" and is
                                ' trimmed: "１２３－４５６７" becomes "1234567".
                                If CBool(fps_import_Sheet1.Cells(2, 0).Value) = True Then
                                    str_buy.Customer_zip = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(2, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                ElseIf fps_import_Sheet1.Cells(2, 1).Value <> "-1" Then
                                    str_buy.Customer_zip = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(2, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                Else
                                    str_buy.Customer_zip = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(3, 0).Value) = True Then
                                    str_buy.Customer_add1 = BlankCheckValue(fps_import_Sheet1.Cells(3, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(3, 1).Value <> "-1" Then
                                    str_buy.Customer_add1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(3, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buy.Customer_add1 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(4, 0).Value) = True Then
                                    str_buy.Customer_add2 = BlankCheckValue(fps_import_Sheet1.Cells(4, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(4, 1).Value <> "-1" Then
                                    str_buy.Customer_add2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(4, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buy.Customer_add2 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(5, 0).Value) = True Then
                                    str_buy.Customer_name2 = BlankCheckValue(fps_import_Sheet1.Cells(5, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(5, 1).Value <> "-1" Then
                                    str_buy.Customer_name2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(5, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buy.Customer_name2 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(7, 0).Value) = True Then
                                    ' Fax and keitai are narrowed and trimmed like TEL, but
                                    ' hyphens are kept. Only zip has them removed.
                                    str_buy.Customer_fax = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(7, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                ElseIf fps_import_Sheet1.Cells(7, 1).Value <> "-1" Then
                                    str_buy.Customer_fax = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(7, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                Else
                                    str_buy.Customer_fax = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(8, 0).Value) = True Then
                                    str_buy.Customer_keitai = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(8, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                ElseIf fps_import_Sheet1.Cells(8, 1).Value <> "-1" Then
                                    str_buy.Customer_keitai = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(8, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                Else
                                    str_buy.Customer_keitai = ""
                                End If
                                ' Fields the map has no row for are set to "" rather than left
                                ' unset. Customer_nyukin takes the global gs_nyukin, and keisyo is
                                ' fixed at "001" for every new requester.
                                str_buy.Customer_kana = ""
                                str_buy.Customer_email = ""
                                str_buy.Customer_nyukin = gs_nyukin
                                str_buy.Customer_hurikomi = ""
                                str_buy.Customer_tyukai = ""
                                str_buy.Customer_tel2 = ""

                                If cls_customer1.Cnyukin = "001" Then
                                    str_buy.Nyukin_Status = "1"
                                Else
                                    str_buy.Nyukin_Status = "2"
                                End If
                                str_buy.keisyo = "001"

                                'フリー入力対応 add 2017/02/20
                                If str_buy.Customer_add1 & str_buy.Customer_add2 = "" Then
                                    ' This path runs only when add1 and add2 are both empty, since
                                    ' their concatenation is then "". Either part alone satisfies
                                    ' the rule, and zip and name2 are not required.
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の依頼主住所が指定されていません")
                                    Return False
                                End If

                                '住所の項目桁数チェックを追加 2018/02/06
                                Dim str_chk_error As String = ""

                                ' ue_Check_cust_keta receives str_chk_error, which starts empty,
                                ' and str_buy. When it returns False, the row is rejected and
                                ' str_chk_error is shown on a new line under the row message.
                                If Not ue_Check_cust_keta(str_chk_error, str_buy, Nothing) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目に依頼主エラーがあります" + vbCrLf + str_chk_error)
                                    Return False
                                End If

                                ' ue_insert_cust is called with kind "1" and str_buy; billing uses
                                ' kind "3" with separate code, name and TEL arguments, and
                                ' delivery uses kind "2" with str_buydetail. The insert goes
                                ' through dbtran, so a new customer disappears again if a later
                                ' row fails.
                                If Not ue_insert_cust("1", cn, dbtran, str_buy, Nothing, Nothing, Nothing, Nothing) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(CStr(DataCnt) + "行目の依頼主の追加に失敗しました。").ToString()
                                    Return False
                                End If
                            Else

                                '2019/03/22　検索により取得した情報は入力しても変わらないように情報を上書き
                                If CBool(fps_import_Sheet1.Cells(2, 0).Value) = True Then
                                    ' For a matched requester, only fields whose map flag is True
                                    ' (a fixed value) overwrite what str_buy holds. File columns
                                    ' are not read in this branch, so per-row zip, address, name2,
                                    ' fax and keitai from the file never replace the matched
                                    ' customer's values.
                                    str_buy.Customer_zip = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(2, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                End If

                                If CBool(fps_import_Sheet1.Cells(3, 0).Value) = True Then
                                    str_buy.Customer_add1 = BlankCheckValue(fps_import_Sheet1.Cells(3, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(4, 0).Value) = True Then
                                    str_buy.Customer_add2 = BlankCheckValue(fps_import_Sheet1.Cells(4, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(5, 0).Value) = True Then
                                    str_buy.Customer_name2 = BlankCheckValue(fps_import_Sheet1.Cells(5, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(7, 0).Value) = True Then
                                    str_buy.Customer_fax = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(7, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                End If

                                If CBool(fps_import_Sheet1.Cells(8, 0).Value) = True Then
                                    str_buy.Customer_keitai = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(8, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                End If

                                ' Customer_nyukin is set to gs_nyukin in both the matched and the
                                ' new-requester paths, whatever the matched record held.
                                str_buy.Customer_nyukin = gs_nyukin

                                If cls_customer1.Cnyukin = "001" Then
                                    str_buy.Nyukin_Status = "1"
                                Else
                                    str_buy.Nyukin_Status = "2"
                                End If

                                '2019/03/25
                                Dim ue_add1_C As String = ""
                                Dim ue_add2_C As String = ""
                                Dim ue_yubin_C As String = ""

                                ' When add1 is fixed, zip, add1 and add2 go to UpdateAdd together
                                ' with three holders and cn and dbtran. The holders then replace
                                ' add1, add2 and add3. They start as "", so add1 and add2 end
                                ' empty unless UpdateAdd fills them, and the address check that
                                ' follows then rejects the row. If only add2 is fixed, its value
                                ' is copied into add3.
                                If CBool(fps_import_Sheet1.Cells(3, 0).Value) = True Then
                                    UpdateAdd(str_buy.Customer_zip, BlankCheckValue(str_buy.Customer_add1, cmn.cmnModule.TypeS.Str).ToString, BlankCheckValue(str_buy.Customer_add2, cmn.cmnModule.TypeS.Str).ToString, ue_add1_C, ue_add2_C, ue_yubin_C, cn, dbtran)
                                    str_buy.Customer_add1 = ue_add1_C
                                    str_buy.Customer_add2 = ue_add2_C
                                    str_buy.Customer_add3 = ue_yubin_C
                                ElseIf CBool(fps_import_Sheet1.Cells(4, 0).Value) = True Then
                                    str_buy.Customer_add3 = BlankCheckValue(fps_import_Sheet1.Cells(4, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                'フリー入力対応 add 2017/02/20
                                If str_buy.Customer_add1 & str_buy.Customer_add2 = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    ' Same rule as for a new requester: at least one of add1 and
                                    ' add2 must be non-empty once the fixed values and UpdateAdd
                                    ' have been applied.
                                    MessageBox.Show(DataCnt.ToString & "行目の依頼主住所が指定されていません")
                                    Return False
                                End If

                                '住所の項目桁数チェックを追加 2018/02/06
                                Dim str_chk_error As String = ""

                                If Not ue_Check_cust_keta(str_chk_error, str_buy, Nothing) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    ' The length check runs in both branches, so a matched
                                    ' requester whose fixed overrides are too long is rejected
                                    ' too.
                                    MessageBox.Show(DataCnt.ToString & "行目に依頼主エラーがあります" + vbCrLf + str_chk_error)
                                    Return False
                                End If
                            End If

                            '依頼主
                    End Select

                    '請求先CDのチェック
                    cls_customer1.Dispose()             'Cls_customer
                    ' A fresh Cls_customer replaces the one used for the requester. In the billing
                    ' modes, the search result only proves that the code exists, and no customer
                    ' fields are copied into str_buy.
                    cls_customer1 = New cls.Cls_customer
                    ' Cells(9, 0) chooses the billing code source. 0 reads the file column in
                    ' Cells(9, 1), 1 reuses the requester's code, 2 uses the fixed code in
                    ' Cells(9, 2), and 3 matches by name and TEL (map rows 10 and 11) and inserts
                    ' when unmatched. Codes from modes 0 and 2 get the same split, narrow and
                    ' Int64 normalisation as requester codes.
                    Select Case fps_import_Sheet1.Cells(9, 0).Value
                        Case 0
                            If fps_import_Sheet1.Cells(9, 1).Value = "-1" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("請求先CDが指定されていません")
                                Return False
                            Else
                                str_buy.seikyu_cd = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(9, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Try
                                    Dim Seikyusaki_cd As Long
                                    Dim seikyu As String() = Split(str_buy.seikyu_cd, ".")
                                    str_buy.seikyu_cd = seikyu(0)
                                    ' Same normalisation as for requester codes: "０５.0" is stored
                                    ' as "5". Text that does not parse aborts with the row number.
                                    Seikyusaki_cd = Convert.ToInt64(StrConv(str_buy.seikyu_cd, vbNarrow))
                                    str_buy.seikyu_cd = Seikyusaki_cd.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の請求先CD(" & str_buy.seikyu_cd & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            ' Only existence is checked, using gs_company and the shared
                            ' transaction. seikyu_cd itself is the only billing value stored on
                            ' the header.
                            If Not cls_customer1.SearchKeyCustomer(str_buy.seikyu_cd, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show(DataCnt.ToString & "行目の請求先CD(" & str_buy.seikyu_cd & ")が見つかりません。")
                                Return False
                            End If
                        Case 1
                            ' Mode 1 reuses the requester's Customer_id as it stands after
                            ' requester resolution, so no lookup or conversion is repeated.
                            str_buy.seikyu_cd = str_buy.Customer_id
                        Case 2
                            '請求先CDのチェック
                            If fps_import_Sheet1.Cells(9, 2).Value = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("請求先CDが指定されていません")
                                Return False
                            Else
                                str_buy.seikyu_cd = BlankCheckValue(fps_import_Sheet1.Cells(9, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                Try
                                    Dim Seikyusaki_cd As Long
                                    Dim seikyu As String() = Split(str_buy.seikyu_cd, ".")
                                    str_buy.seikyu_cd = seikyu(0)
                                    Seikyusaki_cd = Convert.ToInt64(StrConv(str_buy.seikyu_cd, vbNarrow))
                                    str_buy.seikyu_cd = Seikyusaki_cd.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("請求先CD(" & str_buy.seikyu_cd & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            ' A fixed billing code is searched on every row, and a missing one
                            ' aborts on the first imported row.
                            If Not cls_customer1.SearchKeyCustomer(str_buy.seikyu_cd, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("請求先CD(" & str_buy.seikyu_cd & ")が見つかりません。")
                                Return False
                            End If
                        Case 3
                            ' Mode 3 collects the name into ue_hcode and the TEL into ue_htel with
                            ' the fixed-or-column rules used for the requester. Only the TEL is
                            ' narrowed and trimmed, and a blank name aborts.
                            Dim ue_hcode As String = ""
                            Dim ue_htel As String = ""

                            If CBool(fps_import_Sheet1.Cells(10, 0).Value) = True Then
                                If fps_import_Sheet1.Cells(10, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("請求先名が指定されていません")
                                    Return False
                                Else
                                    ue_hcode = BlankCheckValue(fps_import_Sheet1.Cells(10, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(10, 1).Value = "-1" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("請求先名が指定されていません")
                                Return False
                            Else
                                ue_hcode = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(10, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            If CBool(fps_import_Sheet1.Cells(11, 0).Value) = True Then
                                If fps_import_Sheet1.Cells(11, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("請求先TELが指定されていません")
                                    Return False
                                Else
                                    ue_htel = BlankCheckValue(fps_import_Sheet1.Cells(11, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(11, 1).Value = "-1" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("請求先TELが指定されていません")
                                Return False
                            Else
                                ue_htel = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(11, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            ' Narrowing happens before both CheckCustomer and the 15-character
                            ' limit, so full-width digits count one character each after
                            ' conversion.
                            ue_htel = StrConv(ue_htel, vbNarrow).Trim

                            '名称、電話がなければ取込不可
                            If ue_hcode.Trim = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show(DataCnt.ToString & "行目の請求先名称が空白です")
                                Return False
                            End If

                            ' CheckCustomer gets the name, the TEL and seikyu_cd, with Nothing for
                            ' both the header and the detail. On False, the name may be at most 50
                            ' characters and the TEL at most 15 before the insert. Example: a
                            ' 51-character name and a 16-character TEL both go into ue_str_err and
                            ' are reported together.
                            If Not CheckCustomer(ue_hcode, ue_htel, str_buy.seikyu_cd, cn, dbtran, Nothing, Nothing) Then
                                Dim ue_str_err As String = ""
                                '桁数が多ければエラー
                                If ue_hcode.Length > 50 Then
                                    ue_str_err = ue_str_err & "請求先名称が50桁以上です。" & vbCrLf
                                End If
                                If BlankCheckValue(ue_htel, cmn.cmnModule.TypeS.Str).ToString.Length > 15 Then
                                    ue_str_err = ue_str_err & "請求先TELが15桁以上です。" & vbCrLf
                                End If

                                If ue_str_err <> "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目に請求先エラーがあります" & vbCrLf & ue_str_err)
                                    Return False
                                End If
                                ' Kind "3" inserts the billing customer from seikyu_cd, ue_hcode
                                ' and ue_htel alone, with Nothing passed for str_buy and
                                ' str_buydetail.
                                If Not ue_insert_cust("3", cn, dbtran, Nothing, Nothing, str_buy.seikyu_cd, ue_hcode, ue_htel) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(CStr(DataCnt) + "行目の請求先の追加に失敗しました。").ToString()
                                    Return False
                                End If
                            End If
                    End Select

                    ' From here on, the header gets its fixed settings. seikyu_taisyo_flg copies
                    ' the normalised INI value, and seikyu_print_flg always starts at "0".
                    str_buy.biko = ""
                    str_buy.seikyu_taisyo_flg = ue_seikyu_print  '追加 2019/12/20
                    str_buy.seikyu_print_flg = "0"
                    ' den_toroku_dt (map row 42) is checked only by trying Convert.ToDateTime. A
                    ' value that parses keeps its original text and is not reformatted. A value
                    ' that fails silently becomes today's date as yyyy/MM/dd, so a bad date never
                    ' stops the import.
                    If CBool(fps_import_Sheet1.Cells(42, 0).Value) = True Then
                        str_buy.den_toroku_dt = BlankCheckValue(fps_import_Sheet1.Cells(42, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                        Try
                            Dim ue_den_dt As Date = Convert.ToDateTime(str_buy.den_toroku_dt)
                        Catch ex As Exception
                            str_buy.den_toroku_dt = Date.Today.Date.ToString("yyyy/MM/dd")
                        End Try
                    ElseIf fps_import_Sheet1.Cells(42, 1).Value <> "-1" Then
                        str_buy.den_toroku_dt = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(42, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                        Try
                            Dim ue_den_dt As Date = Convert.ToDateTime(str_buy.den_toroku_dt)
                        Catch ex As Exception
                            ' The file-column path uses the same fallback: text that does not
                            ' parse is replaced by today rather than rejected.
                            str_buy.den_toroku_dt = Date.Today.Date.ToString("yyyy/MM/dd")
                        End Try
                    Else
                        '2020/03/02
                        '通販一覧用
                        str_buy.den_toroku_dt = Date.Today.Date.ToString("yyyy/MM/dd")
                    End If

                    ' With ue_seikyu_print "0", nyukin_kakutei_flg is "1", snyukindt copies
                    ' den_toroku_dt and nyukin_cd is gs_nyukin. With "1", nyukin_kakutei_flg is
                    ' "0" and nyukin_cd is Nothing.
                    If ue_seikyu_print = "0" Then
                        str_buy.nyukin_kakutei_flg = "1"
                        str_buy.snyukindt = str_buy.den_toroku_dt   '請求データ更新タイミングによってはここに問題があるかも
                        str_buy.nyukin_cd = gs_nyukin
                    Else
                        str_buy.nyukin_kakutei_flg = "0"
                        str_buy.nyukin_cd = Nothing
                    End If

                    ' Both timestamps are strings in yyyy/MM/dd HH:mm:ss. Each Date.Now call reads
                    ' the clock separately, so the two values can differ at a second boundary.
                    str_buy.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    str_buy.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    str_buy.tyui_flg = "0"

                    ' The detail is created only now, after billing. row_no "1" means each file
                    ' row yields exactly one detail line, and the breakdown lookups reuse that
                    ' row_no.
                    str_buydetail = New cls.str_buydetail
                    str_buydetail.row_no = "1"
                    str_buydetail.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    str_buydetail.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

                    '届け先CDのチェック
                    '2019/03/22
                    cls_customer1.Dispose()             'Cls_customer
                    ' A fresh Cls_customer again, this time for the delivery lookup, so no
                    ' requester or billing data is read by mistake.
                    cls_customer1 = New cls.Cls_customer

                    ' Cells(12, 0) chooses the delivery source. 0 reads the file column in
                    ' Cells(12, 1), 1 uses the fixed code in Cells(12, 2), and 2 matches by name
                    ' and TEL (map rows 13 and 18) and inserts when unmatched. 3 copies every
                    ' requester field into the detail. Modes 0 and 1 copy the master record as the
                    ' requester modes do, but without the nyukin fields.
                    Select Case fps_import_Sheet1.Cells(12, 0).Value
                        Case 0
                            If fps_import_Sheet1.Cells(12, 1).Value = "-1" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("届け先CDが指定されていません")
                                Return False
                            Else
                                ' The delivery code goes through the same split, narrow and Int64
                                ' round trip and is stored on str_buydetail, not on str_buy.
                                str_buydetail.Customer_id = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(12, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Try
                                    Dim Customer_id As Long
                                    Dim cust As String() = Split(str_buydetail.Customer_id, ".")
                                    str_buydetail.Customer_id = cust(0)
                                    Customer_id = Convert.ToInt64(StrConv(str_buydetail.Customer_id, vbNarrow))
                                    str_buydetail.Customer_id = Customer_id.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の届け先CD(" & str_buydetail.Customer_id & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            If Not cls_customer1.SearchKeyCustomer(str_buydetail.Customer_id, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show(DataCnt.ToString & "行目の届け先CD(" & str_buydetail.Customer_id & ")が見つかりません。")
                                Return False
                            End If
                            ' Unlike the requester, the delivery copy sets no nyukin, hurikomi or
                            ' tyukai fields, because the detail only receives contact and address
                            ' data.
                            str_buydetail.Customer_name = BlankCheckValue(cls_customer1.Cname, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_kana = BlankCheckValue(cls_customer1.Ckana, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_zip = BlankCheckValue(cls_customer1.Czip, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add1 = BlankCheckValue(cls_customer1.Cadd1, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add2 = BlankCheckValue(cls_customer1.Cadd2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add3 = BlankCheckValue(cls_customer1.Cadd3, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_tel = BlankCheckValue(cls_customer1.Ctel, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_fax = BlankCheckValue(cls_customer1.Cfax, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_keitai = BlankCheckValue(cls_customer1.Ckeitai, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_email = BlankCheckValue(cls_customer1.Cemail, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_tel2 = BlankCheckValue(cls_customer1.Ctel2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_name2 = BlankCheckValue(cls_customer1.Cname2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.keisyo = BlankCheckValue(cls_customer1.Ckeisyo, cmn.cmnModule.TypeS.Str)
                        Case 1

                            '届け先CDのチェック
                            If fps_import_Sheet1.Cells(12, 2).Value = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("届け先CDが指定されていません")
                                Return False
                            Else
                                ' A fixed delivery code sends every row to the same destination
                                ' and is normalised like the other codes.
                                str_buydetail.Customer_id = BlankCheckValue(fps_import_Sheet1.Cells(12, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                Try
                                    Dim Customer_id As Long
                                    Dim cust As String() = Split(str_buydetail.Customer_id, ".")
                                    str_buydetail.Customer_id = cust(0)
                                    Customer_id = Convert.ToInt64(StrConv(str_buydetail.Customer_id, vbNarrow))
                                    str_buydetail.Customer_id = Customer_id.ToString
                                Catch ex As Exception
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("届け先CD(" & str_buydetail.Customer_id & ")を数字に変換できませんでした。")
                                    Return False
                                End Try
                            End If
                            If Not cls_customer1.SearchKeyCustomer(str_buydetail.Customer_id, gs_company, cn, dbtran) Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("届け先CD(" & str_buydetail.Customer_id & ")が見つかりません。")
                                Return False
                            End If
                            str_buydetail.Customer_name = BlankCheckValue(cls_customer1.Cname, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_kana = BlankCheckValue(cls_customer1.Ckana, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_zip = BlankCheckValue(cls_customer1.Czip, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add1 = BlankCheckValue(cls_customer1.Cadd1, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add2 = BlankCheckValue(cls_customer1.Cadd2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_add3 = BlankCheckValue(cls_customer1.Cadd3, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_tel = BlankCheckValue(cls_customer1.Ctel, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_fax = BlankCheckValue(cls_customer1.Cfax, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_keitai = BlankCheckValue(cls_customer1.Ckeitai, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_email = BlankCheckValue(cls_customer1.Cemail, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_tel2 = BlankCheckValue(cls_customer1.Ctel2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.Customer_name2 = BlankCheckValue(cls_customer1.Cname2, cmn.cmnModule.TypeS.Str)
                            str_buydetail.keisyo = BlankCheckValue(cls_customer1.Ckeisyo, cmn.cmnModule.TypeS.Str)
                        ' Delivery mode 2 mirrors requester mode 2 using map rows 13 to 20 and
                        ' str_buydetail instead of str_buy. CheckCustomer gets the detail as its
                        ' last argument and Nothing for the header.
                        Case 2

                            '届け先名称のチェック
                            If CBool(fps_import_Sheet1.Cells(13, 0).Value) = True Then
                                If fps_import_Sheet1.Cells(13, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("届け先名が指定されていません")
                                    Return False
                                Else
                                    str_buydetail.Customer_name = BlankCheckValue(fps_import_Sheet1.Cells(13, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(13, 1).Value = "-1" Then

                                'ファイル上の列を指定されていない場合は
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("届け先名が指定されていません")
                                Return False
                            Else
                                str_buydetail.Customer_name = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(13, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            '届け先TEL
                            If CBool(fps_import_Sheet1.Cells(18, 0).Value) = True Then
                                If fps_import_Sheet1.Cells(18, 2).Value = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("届け先TELが指定されていません")
                                    Return False
                                Else
                                    str_buydetail.Customer_tel = BlankCheckValue(fps_import_Sheet1.Cells(18, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If
                            ElseIf fps_import_Sheet1.Cells(18, 1).Value = "-1" Then
                                'ファイル上の列を指定されていない場合は
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show("届け先TELが指定されていません")
                                Return False
                            Else
                                str_buydetail.Customer_tel = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(18, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            End If

                            ' The delivery TEL is narrowed and trimmed before matching, exactly
                            ' like the requester TEL.
                            str_buydetail.Customer_tel = StrConv(str_buydetail.Customer_tel, vbNarrow).Trim

                            '名称、電話がなければ取込不可
                            If str_buydetail.Customer_name.Trim = "" Then
                                cls_customer1.Dispose()             'Cls_customer
                                dbtran.Rollback()                   'トランザクションロールバック
                                If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                    cn.Close()                              'データベース切断
                                End If
                                Me.Cursor = Cursors.Default         'カーソル設定を元に
                                F.Close()
                                F.Dispose()
                                MessageBox.Show(DataCnt.ToString & "行目の届け先名称が空白です")
                                Return False
                            End If

                            '届け先から住所まではこの順番で無ければマスタ検索や登録の時の筋が悪い
                            If Not CheckCustomer(str_buydetail.Customer_name, str_buydetail.Customer_tel, str_buydetail.Customer_id, cn, dbtran, Nothing, str_buydetail) Then
                                If CBool(fps_import_Sheet1.Cells(14, 0).Value) = True Then
                                    ' A new delivery customer takes zip (row 14), add1 (row 15),
                                    ' add2 (row 16), name2 (row 17), fax (row 19) and keitai (row
                                    ' 20), each fixed, else mapped, else "". Zip loses hyphens
                                    ' after narrowing.
                                    str_buydetail.Customer_zip = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(14, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                ElseIf fps_import_Sheet1.Cells(14, 1).Value <> "-1" Then
                                    str_buydetail.Customer_zip = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(14, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                Else
                                    str_buydetail.Customer_zip = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(15, 0).Value) = True Then
                                    str_buydetail.Customer_add1 = BlankCheckValue(fps_import_Sheet1.Cells(15, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(15, 1).Value <> "-1" Then
                                    str_buydetail.Customer_add1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(15, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buydetail.Customer_add1 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(16, 0).Value) = True Then
                                    str_buydetail.Customer_add2 = BlankCheckValue(fps_import_Sheet1.Cells(16, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(16, 1).Value <> "-1" Then
                                    str_buydetail.Customer_add2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(16, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buydetail.Customer_add2 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(17, 0).Value) = True Then
                                    str_buydetail.Customer_name2 = BlankCheckValue(fps_import_Sheet1.Cells(17, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                ElseIf fps_import_Sheet1.Cells(17, 1).Value <> "-1" Then
                                    str_buydetail.Customer_name2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(17, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buydetail.Customer_name2 = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(19, 0).Value) = True Then
                                    str_buydetail.Customer_fax = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(19, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                ElseIf fps_import_Sheet1.Cells(19, 1).Value <> "-1" Then
                                    str_buydetail.Customer_fax = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(19, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                Else
                                    str_buydetail.Customer_fax = ""
                                End If

                                If CBool(fps_import_Sheet1.Cells(20, 0).Value) = True Then
                                    str_buydetail.Customer_keitai = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(20, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                ElseIf fps_import_Sheet1.Cells(20, 1).Value <> "-1" Then
                                    str_buydetail.Customer_keitai = StrConv(BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(20, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                Else
                                    str_buydetail.Customer_keitai = ""
                                End If
                                ' kana, email and tel2 are blanked and keisyo fixed at "001"
                                ' before the address and length checks and the kind "2" insert.
                                str_buydetail.Customer_kana = ""
                                str_buydetail.Customer_email = ""
                                str_buydetail.Customer_tel2 = ""
                                str_buydetail.keisyo = "001"

                                'フリー入力対応 add 2017/02/20
                                If str_buydetail.Customer_add1 & str_buydetail.Customer_add2 = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の届け先住所が空白です")
                                    Return False
                                End If

                                '住所の項目桁数チェックを追加 2018/02/06
                                Dim str_chk_error As String = ""

                                ' The detail is passed in the third argument and Nothing for the
                                ' header, so the length check examines the delivery fields.
                                If Not ue_Check_cust_keta(str_chk_error, Nothing, str_buydetail) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目に届け先エラーがあります" + vbCrLf + str_chk_error)
                                    Return False
                                End If

                                ' The new delivery customer is inserted within dbtran, so a later
                                ' failure in this file removes it again.
                                If Not ue_insert_cust("2", cn, dbtran, Nothing, str_buydetail, Nothing, Nothing, Nothing) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(CStr(DataCnt) + "行目の届け先の追加に失敗しました。").ToString()
                                    Return False
                                End If
                            Else

                                'データがあるものは画面で入力されてものを上書きする 2018/03/14
                                If CBool(fps_import_Sheet1.Cells(14, 0).Value) = True Then
                                    ' For a matched delivery customer, only fixed map values
                                    ' overwrite the data CheckCustomer left in the detail, as for
                                    ' a matched requester. File columns are ignored here.
                                    str_buydetail.Customer_zip = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(14, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Replace("-", "").Trim
                                End If

                                If CBool(fps_import_Sheet1.Cells(15, 0).Value) = True Then
                                    str_buydetail.Customer_add1 = BlankCheckValue(fps_import_Sheet1.Cells(15, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(16, 0).Value) = True Then
                                    str_buydetail.Customer_add2 = BlankCheckValue(fps_import_Sheet1.Cells(16, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(17, 0).Value) = True Then
                                    str_buydetail.Customer_name2 = BlankCheckValue(fps_import_Sheet1.Cells(17, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                If CBool(fps_import_Sheet1.Cells(19, 0).Value) = True Then
                                    str_buydetail.Customer_fax = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(19, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                End If

                                If CBool(fps_import_Sheet1.Cells(20, 0).Value) = True Then
                                    str_buydetail.Customer_keitai = StrConv(BlankCheckValue(fps_import_Sheet1.Cells(20, 2).Value, cmn.cmnModule.TypeS.Str).ToString, vbNarrow).Trim
                                End If

                                ' Same UpdateAdd step as for the requester: a fixed add1 sends
                                ' zip, add1 and add2 through UpdateAdd into add1, add2 and add3.
                                ' Otherwise a fixed add2 is copied into add3.
                                Dim ue_add1 As String = ""
                                Dim ue_add2 As String = ""
                                Dim ue_yubin As String = ""

                                If CBool(fps_import_Sheet1.Cells(15, 0).Value) = True Then
                                    UpdateAdd(str_buydetail.Customer_zip, BlankCheckValue(str_buydetail.Customer_add1, cmn.cmnModule.TypeS.Str).ToString, BlankCheckValue(str_buydetail.Customer_add2, cmn.cmnModule.TypeS.Str).ToString, ue_add1, ue_add2, ue_yubin, cn, dbtran)
                                    str_buydetail.Customer_add1 = ue_add1
                                    str_buydetail.Customer_add2 = ue_add2
                                    str_buydetail.Customer_add3 = ue_yubin
                                ElseIf CBool(fps_import_Sheet1.Cells(16, 0).Value) = True Then
                                    str_buydetail.Customer_add3 = BlankCheckValue(fps_import_Sheet1.Cells(16, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                End If

                                'フリー入力対応　add 2017/02/20
                                If str_buydetail.Customer_add1 & str_buydetail.Customer_add2 = "" Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の届け先住所が空白です")
                                    Return False
                                End If

                                '住所の項目桁数チェックを追加 2018/02/06
                                Dim str_chk_error As String = ""

                                If Not ue_Check_cust_keta(str_chk_error, Nothing, str_buydetail) Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目に届け先エラーがあります" + vbCrLf + str_chk_error)
                                    Return False
                                End If

                            End If
                        Case 3

                            '同じにする
                            str_buydetail.Customer_id = str_buy.Customer_id
                            ' Mode 3 copies the requester field by field, including the resolved
                            ' Customer_id. The requester therefore has to be fully resolved before
                            ' delivery, which the block order guarantees.
                            str_buydetail.Customer_name = str_buy.Customer_name
                            str_buydetail.Customer_kana = str_buy.Customer_kana
                            str_buydetail.Customer_zip = str_buy.Customer_zip
                            str_buydetail.Customer_add1 = str_buy.Customer_add1
                            str_buydetail.Customer_add2 = str_buy.Customer_add2
                            str_buydetail.Customer_add3 = str_buy.Customer_add3
                            str_buydetail.Customer_tel = str_buy.Customer_tel
                            str_buydetail.Customer_fax = str_buy.Customer_fax
                            str_buydetail.Customer_keitai = str_buy.Customer_keitai
                            str_buydetail.Customer_email = str_buy.Customer_email
                            str_buydetail.Customer_tel2 = str_buy.Customer_tel2
                            str_buydetail.Customer_name2 = str_buy.Customer_name2
                            str_buydetail.keisyo = str_buy.keisyo

                    End Select


                    ' The last customer object is released before product processing. The
                    ' product-name abort paths below call Dispose on it again.
                    cls_customer1.Dispose()             'Cls_customer

                    ' Per-row product totals and flags. Each product slot overwrites SoryoGroup
                    ' and syohin_juryo, while syohin_juryo2 adds up syohin_juryo times quantity
                    ' over all three slots. sql_cn_txt, sql_cn_txt2 and sql_cn_txt3 hold each
                    ' slot's kumiawase_flg, where "1" later triggers the breakdown lookup.
                    Dim SoryoGroup As String = ""
                    Dim syohin_juryo As Decimal = 0
                    Dim syohin_juryo2 As Decimal = 0

                    Dim sql_cn_txt As String = ""
                    Dim sql_cn_txt2 As String = ""
                    Dim sql_cn_txt3 As String = ""
                    '商品検索用ADD CN TXT ＃３
                    Dim Syohin_amount_int1 As Long

                    'シート列２１　商品ID1
                    If CBool(fps_import_Sheet1.Cells(21, 0).Value) = True Then
                        ' Product 1 (map row 21) is mandatory. The row must be fixed or mapped,
                        ' and the resulting code must not be empty.
                        str_buydetail.syohin_id1 = BlankCheckValue(fps_import_Sheet1.Cells(21, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(21, 1).Value = "-1" Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show("商品CDが指定されていません")
                        Return False
                    ElseIf fps_import_Sheet1.Cells(21, 1).Value <> "-1" Then
                        str_buydetail.syohin_id1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(21, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.syohin_id1 = ""
                    End If
                    ' A new Cls_syohin is created for each slot here, again for slots 2 and 3, and
                    ' again for the postage lookup. Each is disposed before the next is made.
                    Dim cls_syohin As New cls.Cls_syohin

                    If str_buydetail.syohin_id1 = "" Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品CDが指定されていません")
                        Return False
                    End If


                    ' SearchKeySyohin receives Nothing for connection and transaction, unlike the
                    ' customer and dentype lookups, which use cn and dbtran. An unknown product
                    ' code aborts the import.
                    If cls_syohin.SearchKeySyohin(str_buydetail.syohin_id1, gs_company, Nothing, Nothing) = True Then
                        ' Name mode: 0 takes the file column ("" if unmapped), 1 takes syohinname
                        ' from the master, and 2 takes the fixed value. Only file and fixed names
                        ' are checked against the 50-character limit; a master name is stored as
                        ' given.
                        Select Case fps_import_Sheet1.Cells(22, 0).Value
                            Case 0
                                If fps_import_Sheet1.Cells(22, 1).Value <> "-1" Then
                                    str_buydetail.syohin_name1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(22, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buydetail.syohin_name1 = ""
                                End If
                                If str_buydetail.syohin_name1.Length > 50 Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show(DataCnt.ToString & "行目の商品名が50文字以上です")
                                    Return False
                                End If
                            Case 1
                                str_buydetail.syohin_name1 = cls_syohin.syohinname
                            Case 2
                                str_buydetail.syohin_name1 = BlankCheckValue(fps_import_Sheet1.Cells(22, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                If str_buydetail.syohin_name1.Length > 50 Then
                                    cls_customer1.Dispose()             'Cls_customer
                                    dbtran.Rollback()                   'トランザクションロールバック
                                    If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                        cn.Close()                              'データベース切断
                                    End If
                                    Me.Cursor = Cursors.Default         'カーソル設定を元に
                                    F.Close()
                                    F.Dispose()
                                    MessageBox.Show("商品名が50文字以上です")
                                    Return False
                                End If
                        End Select

                        'シート列２４　商品単価1
                        Select Case fps_import_Sheet1.Cells(23, 0).Value
                            ' Price mode 0 keeps the file text unchecked at this point. It is
                            ' parsed after the quantity, and unparsable text then aborts. Mode 1
                            ' takes syohintanka from the master.
                            Case 0
                                If fps_import_Sheet1.Cells(23, 1).Value <> "-1" Then
                                    str_buydetail.Syohin_tanka1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(23, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    str_buydetail.Syohin_tanka1 = "0"
                                End If
                            Case 1
                                str_buydetail.Syohin_tanka1 = cls_syohin.syohintanka
                            Case 2
                                Try
                                    ' A fixed price is converted with Convert.ToDecimal, and a
                                    ' failure silently becomes "0" instead of aborting, unlike a
                                    ' bad file price.
                                    str_buydetail.Syohin_tanka1 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(23, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                                Catch ex As Exception
                                    str_buydetail.Syohin_tanka1 = "0"
                                End Try
                        End Select
                        ' These master values feed later steps. SoryoGroup and syohin_juryo go
                        ' into the postage lookup, syoflg is stored in syo_flg1, and kumiawase_flg
                        ' decides whether breakdown entries are fetched.
                        SoryoGroup = cls_syohin.SoryoGroup
                        syohin_juryo = cls_syohin.SyohinJuryo

                        str_buydetail.syo_flg1 = cls_syohin.syoflg
                        sql_cn_txt = cls_syohin.kumiawase_flg
                    Else
                        'DB切断
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品CD(" & str_buydetail.syohin_id1 & ")が見つかりません")
                        Return False
                    End If

                    'シート列２５　商品数量1
                    If CBool(fps_import_Sheet1.Cells(24, 0).Value) = True Then
                        ' Quantity 1 (map row 24) is required: an unmapped row aborts, and so does
                        ' an empty value from the fixed cell or the file.
                        str_buydetail.Syohin_su1 = BlankCheckValue(fps_import_Sheet1.Cells(24, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(24, 1).Value = "-1" Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show("商品数量が指定されていません")
                        Return False
                    ElseIf fps_import_Sheet1.Cells(24, 1).Value <> "-1" Then
                        str_buydetail.Syohin_su1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(24, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.Syohin_su1 = "1"
                    End If

                    If str_buydetail.Syohin_su1 = "" Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show("商品数量が指定されていません")
                        Return False
                    End If

                    Dim Syohin_su_int1 As Long = 0
                    Try
                        ' The quantity is parsed as Decimal and stored in a Long, so VB rounds it
                        ' to a whole number, half to even. "3" gives 3, "2.6" gives 3, and "2.5"
                        ' gives 2. Text such as "three" aborts with the row number.
                        Syohin_su_int1 = Convert.ToDecimal(str_buydetail.Syohin_su1)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品数量を数字に変換できませんでした")
                        Return False
                    End Try
                    Dim Syohin_tanka_int1 As Decimal
                    Try
                        ' The price stays Decimal, so a price such as 1080.5 keeps its fraction
                        ' until the amount is truncated.
                        Syohin_tanka_int1 = Convert.ToDecimal(str_buydetail.Syohin_tanka1)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品単価を数字に変換できませんでした")
                        Return False
                    End Try

                    'シート列２６　商品金額1
                    Select Case fps_import_Sheet1.Cells(25, 0).Value
                        ' Amount mode: 0 takes the file column ("0" if unmapped), 1 computes price
                        ' times the rounded quantity, and 2 takes the fixed value with "0" on
                        ' failure. Example for mode 1: price 1080.5 and quantity 3 give 3241.5,
                        ' which is cut to "3241" below.
                        Case 0
                            If fps_import_Sheet1.Cells(25, 1).Value <> "-1" Then
                                str_buydetail.Syohin_amount1 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(25, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            Else
                                str_buydetail.Syohin_amount1 = "0"
                            End If
                        Case 1
                            ' The rounded quantity is used, so quantity "2.6" with price 100 gives
                            ' 300, not 260.
                            str_buydetail.Syohin_amount1 = (Syohin_tanka_int1 * Syohin_su_int1)
                        Case 2
                            Try
                                str_buydetail.Syohin_amount1 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(25, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                            Catch ex As Exception
                                str_buydetail.Syohin_amount1 = "0"
                            End Try
                    End Select

                    '①修正
                    Syohin_amount_int1 = 0
                    ' Every amount is cut at the first "." and parsed as Int64, which truncates
                    ' rather than rounds: "3241.9" gives 3241. The truncated text is written back
                    ' into Syohin_amount1, and that text is what the billing total adds up.
                    ' Non-numeric text aborts.
                    Try
                        Dim Syohin_amount As String() = Split(str_buydetail.Syohin_amount1, ".")
                        str_buydetail.Syohin_amount1 = Syohin_amount(0)
                        Syohin_amount_int1 = Convert.ToInt64(str_buydetail.Syohin_amount1)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品金額を数字に変換できませんでした")
                        Return False
                    End Try

                    cls_syohin.Dispose()

                    'シート列３２　商品金額＿計
                    '①修正
                    syohin_juryo = syohin_juryo * Syohin_su_int1
                    ' syohin_juryo has just been multiplied by the rounded quantity and is now
                    ' added to syohin_juryo2. Example: syohin_juryo 0.5 with quantity 4 adds 2.
                    ' Slot 2 with 1.2 and quantity 1 then adds 1.2, for 3.2 before slot 3.
                    syohin_juryo2 = syohin_juryo2 + syohin_juryo


                    'シート列３６　商品ID2
                    Dim syohin_tanka_int2 As Decimal

                    ' Product 2 (map rows 26 to 30) is optional. An empty code skips the lookup
                    ' and clears every slot-2 field together with SoryoGroup, syohin_juryo and
                    ' sql_cn_txt2, so the slot adds nothing to syohin_juryo2.
                    If CBool(fps_import_Sheet1.Cells(26, 0).Value) = True Then
                        str_buydetail.syohin_id2 = BlankCheckValue(fps_import_Sheet1.Cells(26, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(26, 1).Value <> "-1" Then
                        str_buydetail.syohin_id2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(26, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.syohin_id2 = ""
                    End If

                    cls_syohin = New cls.Cls_syohin
                    If str_buydetail.syohin_id2 <> "" Then
                        ' A code that is given but not found aborts, unlike an empty code. Name,
                        ' price, syoflg and kumiawase_flg are handled as in slot 1.
                        If cls_syohin.SearchKeySyohin(str_buydetail.syohin_id2, gs_company, Nothing, Nothing) = True Then
                            'シート列３７　商品名2
                            Select Case fps_import_Sheet1.Cells(27, 0).Value
                                Case 0
                                    If fps_import_Sheet1.Cells(27, 1).Value <> "-1" Then
                                        str_buydetail.syohin_name2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(27, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                    Else
                                        str_buydetail.syohin_name2 = ""
                                    End If
                                    If str_buydetail.syohin_name2.Length > 50 Then
                                        cls_customer1.Dispose()             'Cls_customer
                                        dbtran.Rollback()                   'トランザクションロールバック
                                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                            cn.Close()                              'データベース切断
                                        End If
                                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                                        F.Close()
                                        F.Dispose()
                                        MessageBox.Show(DataCnt.ToString & "行目の商品名2が50文字以上です")
                                        Return False
                                    End If
                                Case 1
                                    str_buydetail.syohin_name2 = cls_syohin.syohinname
                                Case 2
                                    str_buydetail.syohin_name2 = BlankCheckValue(fps_import_Sheet1.Cells(27, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                    If str_buydetail.syohin_name2.Length > 50 Then
                                        cls_customer1.Dispose()             'Cls_customer
                                        dbtran.Rollback()                   'トランザクションロールバック
                                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                            cn.Close()                              'データベース切断
                                        End If
                                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                                        F.Close()
                                        F.Dispose()
                                        MessageBox.Show("商品名2が50文字以上です")
                                        Return False
                                    End If
                            End Select

                            Select Case fps_import_Sheet1.Cells(28, 0).Value
                                Case 0
                                    If fps_import_Sheet1.Cells(28, 1).Value <> "-1" Then
                                        str_buydetail.Syohin_tanka2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(28, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                    Else
                                        str_buydetail.Syohin_tanka2 = "0"
                                    End If
                                Case 1
                                    str_buydetail.Syohin_tanka2 = cls_syohin.syohintanka
                                Case 2
                                    Try
                                        str_buydetail.Syohin_tanka2 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(28, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                                    Catch ex As Exception
                                        str_buydetail.Syohin_tanka2 = "0"
                                    End Try
                            End Select
                            ' SoryoGroup and syohin_juryo now come from product 2, replacing slot
                            ' 1's values. syohin_juryo2 already holds slot 1's share.
                            SoryoGroup = cls_syohin.SoryoGroup
                            syohin_juryo = cls_syohin.SyohinJuryo

                            'ADD ST 2019/01/10
                            '組合せ商品の場合、商品数量1個固定
                            str_buydetail.syo_flg2 = cls_syohin.syoflg
                            sql_cn_txt2 = cls_syohin.kumiawase_flg
                            'ADD ED 2019/01/10
                        Else
                            'DB切断
                            dbtran.Rollback()                   'トランザクションロールバック
                            If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                cn.Close()                              'データベース切断
                            End If
                            Me.Cursor = Cursors.Default         'カーソル設定を元に
                            F.Close()
                            F.Dispose()
                            MessageBox.Show(DataCnt.ToString & "行目の商品CD2(" & str_buydetail.syohin_id2 & ")が見つかりません")
                            Return False
                        End If

                        'シート列３９　商品数量2

                        If CBool(fps_import_Sheet1.Cells(29, 0).Value) = True Then
                            ' Quantity 2 defaults to "0" when unmapped or empty instead of
                            ' aborting. A product 2 without a quantity therefore gets amount 0 in
                            ' amount mode 1 and adds nothing to syohin_juryo2.
                            str_buydetail.Syohin_su2 = BlankCheckValue(fps_import_Sheet1.Cells(29, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                        ElseIf fps_import_Sheet1.Cells(29, 1).Value <> "-1" Then
                            str_buydetail.Syohin_su2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(29, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                        Else
                            str_buydetail.Syohin_su2 = "0"
                        End If

                        If str_buydetail.Syohin_su2 = "" Then
                            str_buydetail.Syohin_su2 = "0"
                        End If

                    Else

                        str_buydetail.syohin_id2 = ""
                        str_buydetail.syohin_name2 = ""
                        str_buydetail.Syohin_su2 = "0"
                        str_buydetail.Syohin_tanka2 = "0"
                        str_buydetail.Syohin_amount2 = "0"
                        ' Every slot writes SoryoGroup, so the value passed to SearchKeyNissu is
                        ' the one from the last slot processed. That is slot 3's group, or "" when
                        ' slot 3 is empty.
                        SoryoGroup = ""
                        syohin_juryo = 0
                        str_buydetail.syo_flg2 = "0"
                        sql_cn_txt2 = ""

                    End If

                    Dim Syohin_su_int2 As Long = 0
                    Try
                        ' Same half-to-even rounding as quantity 1. For an empty slot, the "0" set
                        ' above parses to 0.
                        Syohin_su_int2 = Convert.ToDecimal(str_buydetail.Syohin_su2)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品数量2を数字に変換できませんでした")
                        Return False
                    End Try

                    Try
                        syohin_tanka_int2 = Convert.ToDecimal(str_buydetail.Syohin_tanka2)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品単価2を数字に変換できませんでした")
                        Return False
                    End Try


                    ' Slot 2's amount uses the same three modes and runs even for an empty slot.
                    ' There, mode 1 gives 0 × 0 and mode 0 still reads the mapped column,
                    ' replacing the "0" set when the slot was cleared.
                    Select Case fps_import_Sheet1.Cells(30, 0).Value
                        Case 0
                            If fps_import_Sheet1.Cells(30, 1).Value <> "-1" Then
                                str_buydetail.Syohin_amount2 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(30, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            Else
                                str_buydetail.Syohin_amount2 = "0"
                            End If
                        Case 1
                            str_buydetail.Syohin_amount2 = (syohin_tanka_int2 * Syohin_su_int2)
                        Case 2
                            Try
                                str_buydetail.Syohin_amount2 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(30, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                            Catch ex As Exception
                                str_buydetail.Syohin_amount2 = "0"
                            End Try
                    End Select

                    '①修正
                    Dim Syohin_amount_int_2 As Long = 0

                    Try
                        ' Truncated at the first "." like amount 1. The rewritten Syohin_amount2
                        ' text is what goes into the billing total.
                        Dim Syohin_amount2 As String() = Split(str_buydetail.Syohin_amount2, ".")
                        str_buydetail.Syohin_amount2 = Syohin_amount2(0)
                        Syohin_amount_int_2 = Convert.ToInt64(str_buydetail.Syohin_amount2)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品金額2を数字に変換できませんでした")
                        Return False
                    End Try

                    'シート列３２　商品金額_計
                    '①修正
                    syohin_juryo = syohin_juryo * Syohin_su_int2
                    ' Adds slot 2's syohin_juryo times quantity, which is 0 + 0 for an empty slot.
                    syohin_juryo2 = syohin_juryo2 + syohin_juryo


                    'シート列４１　商品ID3
                    Dim syohin_tanka_int3 As Decimal

                    cls_syohin.Dispose()
                    ' Product 3 (map rows 31 to 35) follows slot 2's rules and starts only after
                    ' the slot-2 Cls_syohin is disposed.
                    If CBool(fps_import_Sheet1.Cells(31, 0).Value) = True Then
                        str_buydetail.syohin_id3 = BlankCheckValue(fps_import_Sheet1.Cells(31, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(31, 1).Value <> "-1" Then
                        str_buydetail.syohin_id3 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(31, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.syohin_id3 = ""
                    End If
                    cls_syohin = New cls.Cls_syohin
                    If str_buydetail.syohin_id3 <> "" Then
                        ' An unknown product 3 code aborts. A found one supplies name, price,
                        ' SoryoGroup, syohin_juryo, syo_flg3 and sql_cn_txt3.
                        If cls_syohin.SearchKeySyohin(str_buydetail.syohin_id3, gs_company, Nothing, Nothing) = True Then
                            'シート列４２　商品名3
                            Select Case fps_import_Sheet1.Cells(32, 0).Value
                                Case 0
                                    If fps_import_Sheet1.Cells(32, 1).Value <> "-1" Then
                                        str_buydetail.syohin_name3 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(32, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                    Else
                                        str_buydetail.syohin_name3 = ""
                                    End If
                                    If str_buydetail.syohin_name3.Length > 50 Then
                                        cls_customer1.Dispose()             'Cls_customer
                                        dbtran.Rollback()                   'トランザクションロールバック
                                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                            cn.Close()                              'データベース切断
                                        End If
                                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                                        F.Close()
                                        F.Dispose()
                                        MessageBox.Show(DataCnt.ToString & "行目の商品名3が50文字以上です")
                                        Return False
                                    End If
                                Case 1
                                    str_buydetail.syohin_name3 = cls_syohin.syohinname
                                Case 2
                                    str_buydetail.syohin_name3 = BlankCheckValue(fps_import_Sheet1.Cells(32, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                                    If str_buydetail.syohin_name3.Length > 50 Then
                                        cls_customer1.Dispose()             'Cls_customer
                                        dbtran.Rollback()                   'トランザクションロールバック
                                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                            cn.Close()                              'データベース切断
                                        End If
                                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                                        F.Close()
                                        F.Dispose()
                                        MessageBox.Show(DataCnt.ToString & "行目の商品名3が50文字以上です")
                                        Return False
                                    End If
                            End Select

                            Select Case fps_import_Sheet1.Cells(33, 0).Value
                                Case 0
                                    If fps_import_Sheet1.Cells(33, 1).Value <> "-1" Then
                                        str_buydetail.Syohin_tanka3 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(33, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                                    Else
                                        str_buydetail.Syohin_tanka3 = "0"
                                    End If
                                Case 1
                                    str_buydetail.Syohin_tanka3 = cls_syohin.syohintanka
                                Case 2
                                    Try
                                        str_buydetail.Syohin_tanka3 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(33, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                                    Catch ex As Exception
                                        str_buydetail.Syohin_tanka3 = "0"
                                    End Try
                            End Select
                            ' Slot 3's group and syohin_juryo replace slot 2's, so this SoryoGroup
                            ' is the one the postage lookup receives.
                            SoryoGroup = cls_syohin.SoryoGroup
                            syohin_juryo = cls_syohin.SyohinJuryo

                            'ADD ST 2019/01/10
                            '組合せ商品の場合、商品数量1個固定
                            str_buydetail.syo_flg3 = cls_syohin.syoflg
                            'ADD ED 2019/01/10

                            sql_cn_txt3 = cls_syohin.kumiawase_flg

                        Else
                            'DB切断
                            dbtran.Rollback()                   'トランザクションロールバック
                            If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                cn.Close()                              'データベース切断
                            End If
                            Me.Cursor = Cursors.Default         'カーソル設定を元に
                            F.Close()
                            F.Dispose()
                            MessageBox.Show(DataCnt.ToString & "行目の商品CD3(" & str_buydetail.syohin_id3 & ")が見つかりません")
                            Return False
                        End If
                        'シート列４４　商品数量3
                        If CBool(fps_import_Sheet1.Cells(34, 0).Value) = True Then
                            str_buydetail.Syohin_su3 = BlankCheckValue(fps_import_Sheet1.Cells(34, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                        ElseIf fps_import_Sheet1.Cells(34, 1).Value <> "-1" Then
                            str_buydetail.Syohin_su3 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(34, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                        Else
                            str_buydetail.Syohin_su3 = "0"
                        End If

                        ' An empty quantity 3 becomes "0", as in slot 2.
                        If str_buydetail.Syohin_su3 = "" Then
                            str_buydetail.Syohin_su3 = "0"
                        End If

                    Else
                        str_buydetail.syohin_id3 = ""
                        str_buydetail.syohin_name3 = ""
                        str_buydetail.Syohin_su3 = "0"
                        str_buydetail.Syohin_tanka3 = "0"
                        str_buydetail.Syohin_amount3 = "0"
                        SoryoGroup = ""
                        syohin_juryo = 0
                        str_buydetail.syo_flg3 = "0"
                        sql_cn_txt3 = cls_syohin.kumiawase_flg
                    End If

                    Dim Syohin_su_int3 As Long = 0
                    Try
                        ' Rounded to a whole number like the other quantities, and unparsable text
                        ' aborts.
                        Syohin_su_int3 = Convert.ToDecimal(str_buydetail.Syohin_su3)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品数量3を数字に変換できませんでした")
                        Return False
                    End Try


                    Try
                        syohin_tanka_int3 = Convert.ToDecimal(str_buydetail.Syohin_tanka3)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品単価3を数字に変換できませんでした")
                        Return False
                    End Try

                    'シート列４５　商品金額3

                    Select Case fps_import_Sheet1.Cells(35, 0).Value
                        Case 0
                            If fps_import_Sheet1.Cells(35, 1).Value <> "-1" Then
                                str_buydetail.Syohin_amount3 = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(35, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            Else
                                str_buydetail.Syohin_amount3 = "0"
                            End If
                        Case 1
                            ' Mode 1 multiplies the Decimal price by the rounded quantity 3, for
                            ' example 250 × 2 = 500.
                            str_buydetail.Syohin_amount3 = (syohin_tanka_int3 * Syohin_su_int3)
                        Case 2
                            Try
                                str_buydetail.Syohin_amount3 = Convert.ToDecimal(BlankCheckValue(fps_import_Sheet1.Cells(35, 2).Value, cmn.cmnModule.TypeS.Num).ToString)
                            Catch ex As Exception
                                str_buydetail.Syohin_amount3 = "0"
                            End Try
                    End Select

                    Dim Syohin_amount_int_3 As Long = 0

                    Try
                        Dim Syohin_amount3 As String() = Split(str_buydetail.Syohin_amount3, ".")
                        str_buydetail.Syohin_amount3 = Syohin_amount3(0)
                        ' The same truncation at "." applies, and Syohin_amount3 keeps the
                        ' truncated text for the billing total.
                        Syohin_amount_int_3 = Convert.ToInt64(str_buydetail.Syohin_amount3)
                    Catch ex As Exception
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の商品金額3を数字に変換できませんでした")
                        Return False
                    End Try


                    '--------------------------------------------------

                    '①修正
                    cls_syohin.Dispose()

                    'シート列３２　商品金額_計
                    syohin_juryo = syohin_juryo * Syohin_su_int3
                    ' syohin_juryo2 now holds the total over all three slots. It is the value
                    ' SearchKeyNissu receives when postage mode 2 is chosen.
                    syohin_juryo2 = syohin_juryo2 + syohin_juryo

                    '2019/03/14 送り状種類については無しを許さない
                    If CBool(fps_import_Sheet1.Cells(38, 0).Value) = True Then
                        ' dentype (map row 38) has no default, and an unmapped row aborts. A
                        ' mapped column that yields "" is passed to SearchKeyDenpyo as it stands.
                        str_buydetail.dentype = BlankCheckValue(fps_import_Sheet1.Cells(38, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(38, 1).Value <> "-1" Then
                        str_buydetail.dentype = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(38, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show("送り状種類が指定されていません")
                        Return False
                    End If

                    Dim Print_su_koguti As Short = 0
                    Dim Koguti As String
                    Dim cls_Dentype As New cls.Cls_dentype
                    ' The dentype must exist for gs_company within the transaction, and an unknown
                    ' value aborts with the row number. Koguti is assigned only on success.
                    If cls_Dentype.SearchKeyDenpyo(str_buydetail.dentype, gs_company, cn, dbtran) = True Then
                        Koguti = cls_Dentype.Koguti
                        str_buydetail.KogutiDentype = Koguti
                    Else
                        'データベース切断
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の送り状種類(" & str_buydetail.dentype & ")が見つかりません")
                        Return False
                    End If

                    ' print_su_koguti becomes "1" when the dentype's Koguti is non-blank and "0"
                    ' otherwise. A failed lookup aborts first, so Koguti always has a value when
                    ' it is read here.
                    If BlankCheckValue(Koguti, cmn.cmnModule.TypeS.Str).ToString() <> "" Then
                        Print_su_koguti = 1
                    End If
                    cls_Dentype.Dispose()

                    str_buydetail.print_su_koguti = Print_su_koguti.ToString

                    ' coolsoryo (map row 39): a fixed value is taken as given. A file value is
                    ' kept only if it is exactly "0", "1" or "2", and anything else, for example
                    ' "1.0", becomes "0". An unmapped row also gives "0".
                    If CBool(fps_import_Sheet1.Cells(39, 0).Value) = True Then
                        str_buydetail.coolsoryo = BlankCheckValue(fps_import_Sheet1.Cells(39, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(39, 1).Value <> "-1" Then
                        str_buydetail.coolsoryo = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(39, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                        'ADD 2019/02/28　仮で数値チェックを行う
                        Select Case str_buydetail.coolsoryo
                            ' The empty Case body accepts these three strings unchanged, and only
                            ' other values are rewritten.
                            Case "0", "1", "2"
                            Case Else
                                str_buydetail.coolsoryo = "0"
                        End Select

                    Else
                        str_buydetail.coolsoryo = "0"
                    End If
                    ' The postage mode in Cells(40, 0) uses its own numbering. 0 reads the file
                    ' column ("0" if unmapped), 1 takes the fixed value in Cells(40, 2), and 2
                    ' asks SearchKeyNissu with the delivery add1, syohin_juryo2, SoryoGroup,
                    ' dentype and gs_company.
                    Select Case fps_import_Sheet1.Cells(40, 0).Value
                        Case 0
                            If fps_import_Sheet1.Cells(40, 1).Value <> "-1" Then
                                str_buydetail.Soryo = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(40, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                            Else
                                str_buydetail.Soryo = "0"
                            End If
                        Case 1
                            str_buydetail.Soryo = BlankCheckValue(fps_import_Sheet1.Cells(40, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                        Case 2
                            cls_syohin = New cls.Cls_syohin
                            ' When SearchKeyNissu returns False, Soryo is CoolSoryo for coolsoryo
                            ' "1" or "2" and "0" otherwise. When it returns True, Soryo is
                            ' cls_syohin.Soryo, combined with cls_syohin.CoolSoryo by + for those
                            ' two coolsoryo values.
                            If cls_syohin.SearchKeyNissu(str_buydetail.Customer_add1, syohin_juryo2, SoryoGroup, str_buydetail.dentype, gs_company, cn, dbtran) = False Then
                                '送料グループマスタに存在しない
                                If str_buydetail.coolsoryo = "1" Or str_buydetail.coolsoryo = "2" Then
                                    str_buydetail.Soryo = cls_syohin.CoolSoryo
                                Else
                                    str_buydetail.Soryo = "0"
                                End If
                            Else
                                If str_buydetail.coolsoryo = "1" Or str_buydetail.coolsoryo = "2" Then
                                    str_buydetail.Soryo = (cls_syohin.Soryo + cls_syohin.CoolSoryo)
                                Else
                                    str_buydetail.Soryo = cls_syohin.Soryo
                                End If
                            End If
                            cls_syohin.Dispose()
                    End Select
                    ' haitatsu_kibo_dt (map row 36) is optional. A fixed value that
                    ' Convert.ToDateTime cannot parse becomes Nothing. A file value that IsDate
                    ' accepts is kept as text. Otherwise the text is converted to a Double and
                    ' read with Date.FromOADate, which handles cells holding a date as a serial
                    ' number, and is rewritten as yyyy/MM/dd.
                    If CBool(fps_import_Sheet1.Cells(36, 0).Value) = True Then
                        str_buydetail.haitatsu_kibo_dt = BlankCheckValue(fps_import_Sheet1.Cells(36, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                        Try
                            Dim ue_haisou_dt As Date = Convert.ToDateTime(str_buydetail.haitatsu_kibo_dt)
                        Catch ex As Exception
                            str_buydetail.haitatsu_kibo_dt = Nothing
                        End Try
                    ElseIf fps_import_Sheet1.Cells(36, 1).Value <> "-1" Then
                        str_buydetail.haitatsu_kibo_dt = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(36, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                        Try
                            Dim ue_haisou_dt As Date
                            If IsDate(str_buydetail.haitatsu_kibo_dt) Then
                                ue_haisou_dt = Convert.ToDateTime(str_buydetail.haitatsu_kibo_dt)
                            Else
                                ue_haisou_dt = Date.FromOADate(str_buydetail.haitatsu_kibo_dt)
                                str_buydetail.haitatsu_kibo_dt = ue_haisou_dt.ToString("yyyy/MM/dd")
                            End If
                        Catch ex As Exception
                            ' Text that is neither a date nor a number, such as "ASAP", throws
                            ' inside FromOADate or the conversion and is stored as Nothing. A bad
                            ' date never aborts the row.
                            str_buydetail.haitatsu_kibo_dt = Nothing
                        End Try
                    Else
                        str_buydetail.haitatsu_kibo_dt = Nothing
                    End If

                    ' kibo_jikan (map row 37) and tekiyo_cd (map row 41) are optional, unvalidated
                    ' text. An unmapped row gives Nothing rather than "".
                    If CBool(fps_import_Sheet1.Cells(37, 0).Value) = True Then
                        str_buydetail.kibo_jikan = BlankCheckValue(fps_import_Sheet1.Cells(37, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(37, 1).Value <> "-1" Then
                        str_buydetail.kibo_jikan = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(37, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.kibo_jikan = Nothing
                    End If
                    If CBool(fps_import_Sheet1.Cells(41, 0).Value) = True Then
                        str_buydetail.tekiyo_cd = BlankCheckValue(fps_import_Sheet1.Cells(41, 2).Value, cmn.cmnModule.TypeS.Str).ToString
                    ElseIf fps_import_Sheet1.Cells(41, 1).Value <> "-1" Then
                        str_buydetail.tekiyo_cd = BlankCheckValue(fps_sheet.Cells(DataCnt, fps_import_Sheet1.Cells(41, 1).Value).Value, cmn.cmnModule.TypeS.Str).ToString
                    Else
                        str_buydetail.tekiyo_cd = Nothing
                    End If
                    ' These detail values are the same for every row: company_cd from gs_company,
                    ' nosi Nothing and nosiprn "0".
                    str_buydetail.company_cd = gs_company
                    str_buydetail.nosi = Nothing
                    str_buydetail.nosiprn = "0"

                    ' For dentype "999", the detail gets hasou_kaisu "1", print_flg "1", print_su
                    ' "0" and a print_dt equal to the header's den_toroku_dt. Other dentype values
                    ' leave these four fields as the new detail holds them.
                    If str_buydetail.dentype = "999" Then
                        str_buydetail.hasou_kaisu = "1"
                        str_buydetail.print_flg = "1"
                        str_buydetail.print_dt = str_buy.den_toroku_dt
                        str_buydetail.print_su = "0"
                    End If

                    '注文ヘッダﾞｰ
                    If cls_Tyumon.CreateTyumonHeader(str_buy, cn, dbtran, Nothing) = False Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の注文ヘッダーの作成に失敗しました。")

                        Return False
                    End If

                    '更新に変更 2018/04/16
                    Dim ue_wk As Long = 0
                    ' Write order per row: CreateTyumonHeader with str_buy, then seikyu_update,
                    ' then CreateTyumonDetail, then the breakdown. ue_wk is the row total sent to
                    ' seikyu_update: the three amounts plus Soryo, each parsed as Int64 and
                    ' skipped without error if it does not parse. Example: "3241", "0", "500" and
                    ' Soryo "800" give 4541, while a Soryo of "800.5" would add nothing.
                    Try
                        ue_wk = ue_wk + Convert.ToInt64(str_buydetail.Syohin_amount1)
                    Catch ex As Exception
                    End Try
                    Try
                        ue_wk = ue_wk + Convert.ToInt64(str_buydetail.Syohin_amount2)
                    Catch ex As Exception
                    End Try
                    Try
                        ue_wk = ue_wk + Convert.ToInt64(str_buydetail.Syohin_amount3)
                    Catch ex As Exception
                    End Try
                    Try
                        ue_wk = ue_wk + Convert.ToInt64(str_buydetail.Soryo)
                    Catch ex As Exception
                    End Try
                    ' seikyu_update receives the header and ue_wk within dbtran, after the header
                    ' exists and before the detail is written. A False result aborts the whole
                    ' import.
                    If cls_Tyumon.seikyu_update(str_buy, ue_wk, cn, dbtran) = False Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の請求データの更新に失敗しました。")

                        Return False
                    End If


                    ' The breakdown list is new for each row. It collects buy_detail_utiwake
                    ' entries from every slot whose kumiawase_flg is "1".
                    Dim str_buydetail_utiwake_lst As New List(Of cls.buy_detail_utiwake)

                    Dim cls_cmnV3 As New cls.Cls_cmnV3

                    Dim syohin_utiwake_cnt As Long = 0
                    str_buydetail_utiwake_lst.Clear()


                    ' CreateTyumonDetail needs both structures and runs only after the header
                    ' write and the billing update have succeeded.
                    If cls_Tyumon.CreateTyumonDetail(str_buy, str_buydetail, cn, dbtran, Nothing) = False Then
                        dbtran.Rollback()                   'トランザクションロールバック
                        If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                            cn.Close()                              'データベース切断
                        End If
                        Me.Cursor = Cursors.Default         'カーソル設定を元に
                        F.Close()
                        F.Dispose()
                        MessageBox.Show(DataCnt.ToString & "行目の注文明細の作成に失敗しました。")
                        Return False
                    End If

                    '商品1が内訳商品かどうか調べる
                    If sql_cn_txt = "1" Then
                        ' Only a slot whose kumiawase_flg was "1" is expanded. GetSyohinUtiwake
                        ' gets the product code, the detail's row_no, the slot number ("1" to
                        ' "3"), the shared list, the counter and gs_company, but not cn or dbtran.
                        ' The counter is reset before each call.
                        syohin_utiwake_cnt = 0
                        If cls_cmnV3.GetSyohinUtiwake(str_buydetail.syohin_id1, str_buydetail.row_no, "1", str_buydetail_utiwake_lst, syohin_utiwake_cnt, gs_company) = False Then
                            dbtran.Rollback()                   'トランザクションロールバック
                            If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                cn.Close()                              'データベース切断
                            End If
                            Me.Cursor = Cursors.Default         'カーソル設定を元に
                            F.Close()
                            F.Dispose()
                            MessageBox.Show(DataCnt.ToString & "行目の商品内訳データの取得に失敗しました。")
                            Return False
                        End If
                    End If
                    '商品2が内訳商品かどうか調べる
                    If sql_cn_txt2 = "1" Then
                        syohin_utiwake_cnt = 0
                        ' Slot 2 entries are added to the same list as slot 1's, tagged with slot
                        ' number "2".
                        If cls_cmnV3.GetSyohinUtiwake(str_buydetail.syohin_id2, str_buydetail.row_no, "2", str_buydetail_utiwake_lst, syohin_utiwake_cnt, gs_company) = False Then
                            dbtran.Rollback()                   'トランザクションロールバック
                            If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                cn.Close()                              'データベース切断
                            End If
                            Me.Cursor = Cursors.Default         'カーソル設定を元に
                            F.Close()
                            F.Dispose()
                            MessageBox.Show(DataCnt.ToString & "行目の商品内訳2データの取得に失敗しました。")
                            Return False
                        End If
                    End If
                    '商品3が内訳商品かどうか調べる
                    If sql_cn_txt3 = "1" Then
                        syohin_utiwake_cnt = 0
                        ' Slot 3 follows the same pattern with slot number "3". An empty slot 3
                        ' reaches this check with sql_cn_txt3 taken from a freshly created
                        ' Cls_syohin.
                        If cls_cmnV3.GetSyohinUtiwake(str_buydetail.syohin_id3, str_buydetail.row_no, "3", str_buydetail_utiwake_lst, syohin_utiwake_cnt, gs_company) = False Then
                            dbtran.Rollback()                   'トランザクションロールバック
                            If cn.State = ConnectionState.Open Then     '2019/11/05 openのみ
                                cn.Close()                              'データベース切断
                            End If
                            Me.Cursor = Cursors.Default         'カーソル設定を元に
                            F.Close()
                            F.Dispose()
                            MessageBox.Show(DataCnt.ToString & "行目の商品内訳3データの取得に失敗しました。")
                            Return False
                        End If
                    End If

                    'ADD 2019/01/23　元々の仕掛の内容（seikyu_kをinsertする記述）を復元
                    'seikyu_kを吐き出す
                    ReDim str_buydetail.utiwake(str_buydetail_utiwake_lst.Count - 1)
                    ' utiwake is resized to the list's count, and an empty list gives upper bound
                    ' -1, which is a zero-length array. Entries are copied in order, with ad as
                    ' the next free index, and Nothing entries are skipped. Example: the list [a,
                    ' Nothing, b] gives utiwake [a, b, Nothing].
                    Dim ad As Long = 0
                    For Each s_utiwake1 As cls.buy_detail_utiwake In str_buydetail_utiwake_lst
                        If s_utiwake1 Is Nothing Then
                            Continue For
                        End If
                        str_buydetail.utiwake(ad) = s_utiwake1
                        ad = ad + 1
                    Next
                    ' CreateUtiwake runs for every imported row, including rows whose utiwake
                    ' array is empty, and uses the same cn and dbtran.
                    cls_Tyumon.CreateUtiwake(str_buydetail, str_buydetail.utiwake, cn, dbtran)


                    ' Imported rows repaint the progressform every 20 rows. DoEvents lets the
                    ' window handle paint messages, and with them any other pending UI events,
                    ' partway through the import.
                    F.Pgbar.Value = DataCnt
                    If DataCnt Mod 20 = 0 Then
                        F.Refresh()
                        Application.DoEvents()
                    End If
                End If
            Next

            ' Commit is reached only after every non-blank row has passed. Any failure has already
            ' rolled back and returned, so the file is never partly committed.
            dbtran.Commit()

        Catch ex As Exception
            ' An exception that escapes the loop body rolls back every row written so far and
            ' shows the exception text instead of a row-specific message.
            dbtran.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            F.Close()
            F.Dispose()
            Return False
        Finally
            ' Finally runs on every exit from the Try, including each early Return, and closes cn
            ' only if it is still open. Most abort paths have already closed it.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        ' Disposing cn and the last UI cleanup happen only on the success path. Every failure path
        ' returns from inside the Try before reaching this point.
        cn.Dispose()

        Me.Cursor = Cursors.Default

        F.Close()
        F.Dispose()

        ' sWaitTime is called with 1000 and the completion message as the last step after a
        ' successful commit.
        sWaitTime(1000, "完了しました")


    End Function
#End Region

End Class
