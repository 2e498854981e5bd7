' Refreshes one grid row from the customer master, exports a customer list, routes the print
' button, and fills two per-login work tables (w_cust_print and w_tyumon) from the rows ticked in
' column 3 of fps_list, whose column 22 holds the customer id. Each work-table builder opens its
' own OLE DB connection and starts a transaction. It deletes the rows for the current SQL login
' and company, inserts fresh rows, and commits only after every step succeeds; any failed step
' rolls back and returns False. Shared form state steers the methods: selectrow, dm_eject,
' is_addwhere, is_addwhere_t, and the excelflg/freeexcel flags, which are raised around
' ExcelTyusyutu and cleared afterwards.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn
Imports cmn.cmnModule
Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form

#Region "クラス変数宣言"

#End Region '--1

#Region "お客マスターのキーが変更された際の処理"
    ''' <summary>
    ''' Reloads the customer whose id is in column 22 of row selectrow, then either removes that row
    ''' or overwrites its cells; if SearchKeyCustomer finds no match for the company in gs_company,
    ''' the row is left as it was.
    ''' </summary>
    Private Sub ChangedCustomer()
        ' The cell value is converted implicitly to Long before the lookup.
        Dim id As Long = fps_list.Cells(selectrow, 22).Value

        Dim cus As New cls.Cls_customer

        If cus.SearchKeyCustomer(id, Mod_variable.ClsGloval.gs_company) Then

            ' A customer marked as not wanting mailings is removed from the grid unless the
            ' DM-excluded checkbox is on. When it is on, the row is kept and its cells are
            ' refreshed.
            If cus.Cdmejectflg = "1" And Not dm_eject.Checked Then
                ' Only this one row leaves the grid; nothing is re-queried, so the rows below move
                ' up one position.
                fps_list.RemoveRows(selectrow, 1)
            Else

                ' Columns 5 to 13 take name, second name, kana, zip, the three address parts, tel
                ' and fax in that fixed order; these indices must match the layout that filled
                ' fps_list.
                fps_list.Cells(selectrow, 5).Value = cus.Cname
                fps_list.Cells(selectrow, 6).Value = cus.Cname2
                fps_list.Cells(selectrow, 7).Value = cus.Ckana
                fps_list.Cells(selectrow, 8).Value = cus.Czip
                fps_list.Cells(selectrow, 9).Value = cus.Cadd1
                fps_list.Cells(selectrow, 10).Value = cus.Cadd2
                fps_list.Cells(selectrow, 11).Value = cus.Cadd3
                fps_list.Cells(selectrow, 12).Value = cus.Ctel
                fps_list.Cells(selectrow, 13).Value = cus.Cfax
                ' A flag of exactly "1" ticks the checkbox; any other value, including an empty
                ' one, clears it. Column 14 follows Csendflg, 15 Crecflg and 16 Cseikyuflg.
                If cus.Csendflg = "1" Then
                    fps_list.Cells(selectrow, 14).Value = True
                Else
                    fps_list.Cells(selectrow, 14).Value = False
                End If
                If cus.Csendflg = "1" Then
                    fps_list.Cells(selectrow, 14).Value = True
                Else
                    fps_list.Cells(selectrow, 14).Value = False
                End If
                If cus.Crecflg = "1" Then
                    fps_list.Cells(selectrow, 15).Value = True
                Else
                    fps_list.Cells(selectrow, 15).Value = False
                End If
                If cus.Cseikyuflg = "1" Then
                    fps_list.Cells(selectrow, 16).Value = True
                Else
                    fps_list.Cells(selectrow, 16).Value = False
                End If
                fps_list.Cells(selectrow, 17).Value = cus.CBun
                ' CR and LF are each replaced by a space so the memo shows on one grid line; for
                ' example "a" CR LF "b" becomes "a  b" with two spaces.
                fps_list.Cells(selectrow, 18).Value = Replace(Replace(cus.Cmemo, vbCr, " "), vbLf, " ")
                fps_list.Cells(selectrow, 19).Value = cus.Cpriority
                fps_list.Cells(selectrow, 20).Value = cus.Cpriority_comment

                ' Columns 21 to 23 are not written, so the id in column 22 stays as loaded.
                fps_list.Cells(selectrow, 24).Value = cus.Ckeisyo

                ' A colour code that ColorTranslator.FromHtml cannot parse throws, and the empty
                ' Catch keeps the row's current background.
                Try
                    fps_list.Rows(selectrow).BackColor = System.Drawing.ColorTranslator.FromHtml(cus.Cpriority_colorcd)
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub
#End Region '--1

#Region "エクスポートボタン押下処理"
    ''' <summary>
    ''' The button caption picks the mode. When it is exactly "CSVデータ出力", the SQL export runs; any
    ''' other caption runs ExcelTyusyutu with excelflg raised. CreateTyumonsyoData reads that flag.
    ''' </summary>
    Private Sub cb_export_Click(sender As System.Object, e As System.EventArgs) Handles cb_export.Click
        If cb_export.Text = "CSVデータ出力" Then
            Call ue_export()
            ' excelflg is cleared on both paths so a later print run does not see Excel mode.
            excelflg = False
            Return
        End If
        excelflg = True   'コメント追加20170216
        ExcelTyusyutu()
        excelflg = False

    End Sub


    ''' <summary>
    ''' Builds a single SELECT over Customer whose Japanese aliases become the column headings and
    ''' passes the result to ClsExport.ExportExcel as お客様データ.csv. The grid's row count only gates
    ''' the export; the query itself re-reads the database with the same filters the grid uses.
    ''' </summary>
    Private Sub ue_export()
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認") : Exit Sub
        Else
            Dim ls_sql As String = ""

            ls_sql = "SELECT Customer.Customer_name ""お客様名"", Customer.Customer_kana ""ｶﾅ"", Customer.Customer_name2 ""様方/会社名"", " & vbCrLf
            ls_sql &= "Customer.Customer_zip ""郵便番号"", Customer.Customer_add1 ""県"", Customer.Customer_add2 ""住所1"", " & vbCrLf
            ls_sql &= "Customer.Customer_add3 ""住所2"", Customer.Customer_tel ""電話番号"", Customer.Customer_fax ""FAX番号"", " & vbCrLf
            ls_sql &= "Customer.Customer_tel2 ""その他連絡先"", Customer.Customer_keitai ""携帯番号"", Customer.Customer_email ""e-mail"", " & vbCrLf
            ' Each flag column shows '○' for '1' and blank otherwise; ISNULL sends a NULL flag to
            ' the blank branch.
            ls_sql &= "CASE ISNULL(Customer.send_flg, '') WHEN '1' THEN '○' ELSE '' END ""依頼主"", " & vbCrLf
            ls_sql &= "CASE ISNULL(Customer.receive_flg, '') WHEN '1' THEN '○' ELSE '' END ""届け先"", " & vbCrLf
            ls_sql &= "CASE ISNULL(Customer.seikyu_flg, '') WHEN '1' THEN '○' ELSE '' END ""請求先"", " & vbCrLf
            ls_sql &= "Customer.cust_bunrui ""お客様分類"", m_priority.priority_name ""重要度"", Customer.priority_comment ""重要度メモ"", " & vbCrLf
            ls_sql &= "CASE ISNULL(Customer.dmejectflg, '') WHEN '1' THEN '○' ELSE '' END ""DM不要"", "
            ls_sql &= "Customer.cust_memo ""メモ1"", Customer.cust_memo2 ""メモ2"", Customer.Customer_id ""お客様番号"" " & vbCrLf
            ' The left join keeps customers whose priority code has no m_priority row; their 重要度
            ' comes out NULL.
            ls_sql &= "FROM Customer LEFT OUTER JOIN m_priority ON " & vbCrLf
            ls_sql &= "Customer.company_cd = m_priority.company_cd AND Customer.priority_cd = m_priority.priority_cd " & vbCrLf
            ' Single quotes in the company code are doubled before embedding, so O'X becomes
            ' 'O''X'.
            ls_sql &= "WHERE ( Customer.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf
            ls_sql &= "and ( Customer.non_search_flg = '0' ) "

            'DM不要を表示していない場合追加
            If dm_eject.Checked Then
            Else
                ' Without the DM-excluded checkbox, only customers with dmejectflg '0' are
                ' exported, matching what ChangedCustomer keeps in the grid.
                ls_sql &= " and (customer.dmejectflg = '0' ) "
            End If

            ' is_addwhere is appended verbatim. The text before it ends in a space, but the ORDER
            ' BY that follows has none, so is_addwhere must supply its own leading "and" and
            ' trailing space.
            If is_addwhere <> "" Then
                ls_sql &= is_addwhere
            End If


            ' When a file named brasavel.dll exists in the application folder, rows sort by zip
            ' and prefecture first; otherwise by kana. Customer_id comes last to make ties
            ' deterministic.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brasavel.dll") Then
                ls_sql &= "ORDER BY customer_zip, customer_add1, Customer_kana, Customer.Customer_name, Customer.Customer_id"
            Else
                ls_sql &= "ORDER BY Customer_kana, Customer.Customer_name, Customer.Customer_id"
            End If

            Dim savename As String = ""
            savename = "お客様データ.csv"

            Try
                Dim export As New cmn.ClsExport
                Dim xlsdataset As New DataSet
                ' A failed query returns here without a message from this method.
                If Not cmn.modMSSSql.MySqlSelect(ls_sql, xlsdataset, True) Then
                    xlsdataset.Dispose()
                    Exit Sub
                End If

                ' Table index 0 of the DataSet is the one exported.
                If Not export.ExportExcel(xlsdataset, 0, savename, True) Then
                    MessageBox.Show("データ出力に失敗しました。")
                    xlsdataset.Dispose()
                    Exit Sub
                End If

            Catch ex As Exception
                ' Exceptions from the query or the export are shown with their message text.
                MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
            End Try
        End If

    End Sub

#End Region '--1

#Region "印刷ボタン押下処理"
    Private Sub cb_print_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs _
    ) Handles cb_print.Click

        ' The combo index is mapped through ListDentype, so ListDentype needs one entry per combo
        ' item, in the same order.
        Dim lsDenpyoType As String = ListDentype.Item(cbo_dentype.SelectedIndex)

        Select Case lsDenpyoType


            '20200422 ここから
            '================================================================================================================================================
            Case "981"
                '------------------------------------------------------------------------------------
                ' EXCELデバック処理
                ib_previewFlg = True
                ' For type code "981", excelflg and freeexcel are raised only for this
                ' ExcelTyusyutu call and lowered right after it. The preview dialog opens only
                ' when ExcelTyusyutu returns True.
                excelflg = True
                freeexcel = True
                Dim db_false As Boolean = False
                db_false = ExcelTyusyutu()
                freeexcel = False
                excelflg = False
                If db_false = True Then
                    Dim Preview As New FrmExcelPreview
                    Preview.ib_preview = ib_previewFlg
                    Preview.ShowDialog()
                    Preview.Dispose()
                End If
            Case Else
                '------------------------------------------------------------------------------------
                ' 抜文書履歴ＤＢ作成処理
                freeexcel = False
                ' Every other type code runs ue_print with freeexcel off.
                Call ue_print()
                '==================================================================================================================================================
                '20200422 ここまで
        End Select


    End Sub

#End Region '--1

#Region "印刷用ワークデータ作成処理"
    ''' <summary>
    ''' Rebuilds w_cust_print for the current SQL login (SYSTEM_USER) and company inside one
    ''' transaction. It deletes the old rows, then inserts one row per ticked grid row with kbn '1'
    ''' and autoid counting from 1 in grid order; for example, ticked rows 0, 2 and 5 get autoid 1,
    ''' 2 and 3.
    ''' </summary>
    Private Function CreateWorkData() As Boolean


        Dim progressFrm As New progressform '進捗画面EXE
        progressFrm.Pgbar.Maximum = fps_list.RowCount - 1  '進捗バー上限設定
        progressFrm.Pgbar.Minimum = 0                      '進捗バー下限設定
        progressFrm.Is_syori = "データを作成中..."         '追加　039 20170209
        progressFrm.Show()                                 '進捗画面を開く
        progressFrm.Refresh()                              '進捗画面を更新
        ' DoEvents lets the progress form paint before the database work begins.
        Application.DoEvents()

        Dim wk_sql As String                                'ＳＱＬ文
        ' s holds parameter labels and t their values. The SQL uses positional ? markers, so array
        ' positions must follow the order of the markers.
        Dim s() As String = {"", "", ""}                    'パラメータ配列格納変数
        Dim t() As String = {"", "", ""}                    '
        Dim OleDbConnection1 As New OleDb.OleDbConnection   'コネクション

        'ＤＢのコネクションの作成
        If Not modMSSSql.MSSSqlConnect(OleDbConnection1, True) Then
            OleDbConnection1.Dispose()
            progressFrm.Close()
            progressFrm.Dispose()
            Return False
        End If

        Try
            OleDbConnection1.Open()
        Catch ex As Exception
            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
            Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            OleDbConnection1.Dispose()
            progressFrm.Close()
            progressFrm.Dispose()
            Return False
        End Try
        ' The transaction starts only after the connection has opened, and every later statement
        ' runs inside it.
        Dim Trans As System.Data.OleDb.OleDbTransaction = OleDbConnection1.BeginTransaction()

        Try
            '-----------------------------
            ' ワーク用データの削除
            wk_sql = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
            ' The delete is limited to this login and company, so work rows of other logins are
            ' left alone.
            s(0) = "@com"
            t(0) = Mod_variable.ClsGloval.gs_company
            If Not modMSSSql.ParmExecuteTranSaction(wk_sql, s, t, OleDbConnection1, Trans, True) Then
                Trans.Rollback()
                If OleDbConnection1.State = ConnectionState.Open Then
                    OleDbConnection1.Close()
                End If
                ' This return sits inside the Try, so the Finally block still closes and disposes
                ' the connection and the progress form.
                Return False
            End If

            Dim MaxCount As Long = 1
            Dim my_counter As Integer
            ' Every grid row is visited, ticked or not, so the progress bar covers the whole grid.
            For my_counter = 0 To fps_list.RowCount - 1 Step 1

                ' セルがチェックされている場合のみ処理(追加　045 20170209)
                If (fps_list.Cells(my_counter, 3).Value) = True Then

                    ' The customer id comes from column 22, the same column ChangedCustomer reads.
                    Dim cusid As String = fps_list.Cells(my_counter, 22).Value

                    wk_sql = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) " & vbCrLf
                    wk_sql &= "Values ( SYSTEM_USER, ?, ?, '1', ? )"

                    s(0) = "@Customer_id"
                    t(0) = cusid.ToString

                    s(1) = "@company_cd"
                    t(1) = Mod_variable.ClsGloval.gs_company

                    s(2) = "@autoid"
                    ' MaxCount grows only for ticked rows, so autoids have no gaps.
                    t(2) = MaxCount
                    MaxCount = MaxCount + 1

                    If Not modMSSSql.ParmExecuteTranSaction(wk_sql, s, t, OleDbConnection1, Trans, True) Then
                        Trans.Rollback()
                        If OleDbConnection1.State = ConnectionState.Open Then
                            OleDbConnection1.Close()
                        End If
                        Return False
                    End If
                End If

                progressFrm.Pgbar.Value = my_counter        '進捗バー現在地記録　移動(追加　045 20170209)
                ' The progress form repaints on rows 0, 20, 40 and so on, which keeps the UI
                ' responsive without a redraw per row.
                If my_counter Mod 20 = 0 Then
                    '進捗バー更新
                    progressFrm.Refresh()
                    Application.DoEvents()
                End If
            Next my_counter
            ' The commit happens only after every insert has succeeded.
            Trans.Commit()

        Catch ex As Exception
            Trans.Rollback()
            MessageBox.Show(ex.Message)
            progressFrm.Close()
            progressFrm.Dispose()
            Return False
        Finally
            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
            OleDbConnection1.Dispose()
            progressFrm.Close()
            progressFrm.Dispose()
        End Try

        OleDbConnection1.Dispose()
        progressFrm.Close()
        progressFrm.Dispose()

        Return True

    End Function
#End Region '--1

#Region "発注書作成データ作成処理"
    'ヘッダーは発行された発注書どおり作成0425
    Private Function CreateTyumonsyoData(syohin_flg As Boolean, suryo_flg As Boolean, _
                                         list_name As String, ByRef ds_syolist As DataSet, Optional ByVal hakusi As Boolean = False) As Boolean
        'syohin_flg,suryo_cd用
        Dim wk_j As Integer = 0

        ' Fills w_tyumon and, through CreateSyolistData or CreateSyolistDataRireki, ds_syolist,
        ' all in one transaction. In blank (hakusi) mode, wk_j sets how many empty order rows to
        ' write: 17 for TyumonsyoTate and TyumonsyoTate2, 27 for any other list_name. Outside
        ' blank mode, wk_j stays 0.
        If hakusi Then
            Select Case list_name
                Case "TyumonsyoTate", "TyumonsyoTate2"
                    wk_j = 17
                Case Else
                    wk_j = 27
            End Select
        End If
        'ワークファイル作成
        'もし既に作成されている場合は一度全てのデータを削除する。
        Dim progressFrm As New progressform '進捗画面EXE
        ' The bar's range matches the loop counter below: 1 to wk_j in blank mode, 0 to RowCount-1
        ' otherwise.
        If hakusi Then
            progressFrm.Pgbar.Minimum = 1
            progressFrm.Pgbar.Maximum = wk_j
        Else
            progressFrm.Pgbar.Minimum = 0
            progressFrm.Pgbar.Maximum = fps_list.RowCount - 1
        End If

        progressFrm.Is_syori = "データを作成中..."
        progressFrm.Show()                                 '進捗画面を開く
        progressFrm.Refresh()                              '進捗画面を更新
        Application.DoEvents()

        ' list_du is reused for each ticked customer's destination query.
        Dim list_du As DataSet = New DataSet

        Dim wk_sql As String                       'ＳＱＬ文
        ' There are eight slots for the eight ? markers of the insert; sysuser is filled by
        ' SYSTEM_USER in the SQL, not by a parameter.
        Dim wk_sql1() As String = {"", "", "", "", "", "", "", ""}  'パラメータ配列格納変数
        Dim wk_sql2() As String = {"", "", "", "", "", "", "", ""}  'パラメータ設定値格納変数

        Dim OleDbConnection As New OleDb.OleDbConnection   'コネクション

        'ＤＢのコネクションの作成
        If Not modMSSSql.MSSSqlConnect(OleDbConnection, True) Then
            progressFrm.Close()
            progressFrm.Dispose()
            Return False
        End If

        Try
            OleDbConnection.Open()
        Catch ex As Exception
            If OleDbConnection.State = ConnectionState.Open Then
                OleDbConnection.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            progressFrm.Close()
            progressFrm.Dispose()
            Return False
        End Try
        Dim Trans As System.Data.OleDb.OleDbTransaction = OleDbConnection.BeginTransaction()

        Try
            '-----------------------------
            ' ワーク用データの削除
            wk_sql = "DELETE FROM w_tyumon Where sysuser = SYSTEM_USER and company_cd = ?"
            ' The delete is limited to this login and company before any row is inserted.
            wk_sql1(0) = "@com"
            wk_sql2(0) = Mod_variable.ClsGloval.gs_company
            If Not modMSSSql.ParmExecuteTranSaction(wk_sql, wk_sql1, wk_sql2, OleDbConnection, Trans, True) Then
                Trans.Rollback()
                If OleDbConnection.State = ConnectionState.Open Then
                    OleDbConnection.Close()
                End If
                progressFrm.Close()
                progressFrm.Dispose()
                Return False
            End If

            Dim j = 0         'プログレスバー用変数
            ' i is the autoid. All rows written for one ticked customer share it, and it grows by
            ' one per ticked customer; in blank mode it is never increased, so every blank row
            ' gets autoid 1.
            Dim i As Long = 1

            If hakusi Then
                wk_sql = "Insert Into w_tyumon ( company_cd, irai_cd, row_no, todoke_cd, syohin_cd, suryo, haitatsu_dt, sysuser, autoid ) " & vbCrLf
                wk_sql &= "Values ( ?, ?, ?, ?, ?, ?, ?, SYSTEM_USER, ? )"
                ' Each blank row j gets row_no j, zero requester, destination, product and
                ' quantity, and the fixed date 1900/01/01.
                For j = 1 To wk_j

                    wk_sql1(0) = "@company_cd"      '0-27row
                    wk_sql2(0) = Mod_variable.ClsGloval.gs_company

                    wk_sql1(1) = "@irai_cd"           '0
                    wk_sql2(1) = "0"

                    wk_sql1(2) = "@row_no"
                    wk_sql2(2) = j.ToString

                    wk_sql1(3) = "@todoke_cd"           '0
                    wk_sql2(3) = "0"

                    wk_sql1(4) = "@syohin_cd"           '0
                    wk_sql2(4) = "0"

                    wk_sql1(5) = "@suryo"             'o
                    wk_sql2(5) = "0"

                    wk_sql1(6) = "@haitatsu_dt"        '0-27 今日
                    wk_sql2(6) = "1900/01/01" '20150426

                    wk_sql1(7) = "@autoid"           '0-28
                    wk_sql2(7) = i

                    If Not modMSSSql.ParmExecuteTranSaction(wk_sql, wk_sql1, wk_sql2, OleDbConnection, Trans, True) Then
                        Trans.Rollback()
                        If OleDbConnection.State = ConnectionState.Open Then
                            OleDbConnection.Close()
                        End If
                        progressFrm.Close()
                        progressFrm.Dispose()
                        Return False
                    End If
                    ' A matching syolist entry is added for each blank row, with "0" for both
                    ' codes, on the same connection and transaction.
                    If Not CreateSyolistData("0", "0", ds_syolist, OleDbConnection, Trans) Then
                        Trans.Rollback()
                        If OleDbConnection.State = ConnectionState.Open Then
                            OleDbConnection.Close()
                        End If
                        progressFrm.Close()
                        progressFrm.Dispose()
                        Return False
                    End If
                    progressFrm.Pgbar.Value = j
                    If j Mod 20 = 0 Then
                        progressFrm.Refresh()
                        Application.DoEvents()
                    End If
                Next j
            Else
                ' In normal mode, only ticked rows produce work rows; unticked rows just move the
                ' progress bar.
                For j = 0 To fps_list.RowCount - 1 Step 1
                    ' セルがチェックされている場合のみ処理(追加　045 20170209)
                    If fps_list.Cells(j, 3).Value = True Then
                        ' rn is the ticked customer's id from column 22, used as the requester
                        ' code.
                        Dim rn As Long = fps_list.Cells(j, 22).Value

                        wk_sql = "SELECT Customer.Customer_id, Customer.syohin_id, Customer.syohin_su "
                        wk_sql &= "FROM Combination, Customer " & vbCrLf
                        wk_sql &= "WHERE ( Combination.Todoke_id = Customer.Customer_id ) and " & vbCrLf
                        wk_sql &= "( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
                        'DM不要を表示していない場合
                        If dm_eject.Checked Then
                        Else
                            wk_sql &= "( Customer.dmejectflg = '0' ) and " & vbCrLf
                        End If
                        wk_sql &= "( Customer.non_search_flg = '0' ) and " & vbCrLf
                        ' rn is a Long, so its text form contains only digits and a sign.
                        wk_sql &= "( ( Combination.Irainin_id = " & rn.ToString & " ) AND " & vbCrLf
                        wk_sql &= "( Combination.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) ) " & vbCrLf

                        Dim is_addwhere_cus As String = ""
                        is_addwhere_cus = is_addwhere_t
                        is_addwhere_cus = Replace(is_addwhere_cus, "/* repsql */", " and bubu.customer_id = " & rn.ToString & " ")

                        wk_sql &= is_addwhere_cus & vbCrLf

                        ' This sort order sets the row_no sequence that the loop below assigns.
                        wk_sql &= "ORDER BY Customer.Customer_kana, Customer.Customer_name, Customer.Customer_id"

                        If Not modMSSSql.MySqlSelectTransaction(wk_sql, list_du, OleDbConnection, Trans, True) Then
                            Trans.Rollback()
                            If OleDbConnection.State = ConnectionState.Open Then
                                OleDbConnection.Close()
                            End If
                            progressFrm.Close()
                            progressFrm.Dispose()
                            Return False
                        End If

                        wk_sql = "Insert Into w_tyumon ( company_cd, irai_cd, row_no, todoke_cd, syohin_cd, suryo, haitatsu_dt, sysuser, autoid ) " & vbCrLf
                        wk_sql &= "Values ( ?, ?, ?, ?, ?, ?, ?, SYSTEM_USER, ? )"

                        ' When a customer has no destinations, one row is written with row_no 1,
                        ' the customer as its own destination, and zero product and quantity.
                        If list_du.Tables(0).Rows.Count <= 0 Then

                            wk_sql1(0) = "@company_cd"      '0-27row
                            wk_sql2(0) = Mod_variable.ClsGloval.gs_company

                            wk_sql1(1) = "@irai_cd"           '0
                            wk_sql2(1) = rn.ToString

                            wk_sql1(2) = "@row_no"            '0-4 (一括)出荷場所
                            wk_sql2(2) = "1"

                            wk_sql1(3) = "@todoke_cd"           '0
                            wk_sql2(3) = rn.ToString

                            wk_sql1(4) = "@syohin_cd"           '0
                            wk_sql2(4) = "0"

                            wk_sql1(5) = "@suryo"             'o
                            wk_sql2(5) = "0"

                            wk_sql1(6) = "@haitatsu_dt"        '0-27 今日
                            wk_sql2(6) = "1900/01/01" '20150426

                            wk_sql1(7) = "@autoid"           '0-28
                            wk_sql2(7) = i

                            ' And binds tighter than Or. The insert is skipped if prilato.dll
                            ' exists, or if excelcustom.dll exists during Excel output. Both
                            ' FileExists calls are always evaluated.
                            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\prilato.dll") Or
                                My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\excelcustom.dll") And excelflg = True Then

                            Else

                                If Not modMSSSql.ParmExecuteTranSaction(wk_sql, wk_sql1, wk_sql2, OleDbConnection, Trans, True) Then
                                    Trans.Rollback()
                                    If OleDbConnection.State = ConnectionState.Open Then
                                        OleDbConnection.Close()
                                    End If
                                    progressFrm.Close()
                                    progressFrm.Dispose()
                                    Return False
                                End If

                                ' For list_name "TyumonRireki", the history variant runs and also
                                ' receives syohin_flg; any other name uses CreateSyolistData. Both
                                ' get rn as requester and destination.
                                If list_name = "TyumonRireki" Then 'ワークファイルとなる変数の作成
                                    If Not CreateSyolistDataRireki(rn.ToString, rn.ToString, syohin_flg, ds_syolist, OleDbConnection, Trans) Then
                                        Trans.Rollback()
                                        If OleDbConnection.State = ConnectionState.Open Then
                                            OleDbConnection.Close()
                                        End If
                                        progressFrm.Close()
                                        progressFrm.Dispose()
                                        Return False
                                    End If
                                Else
                                    If Not CreateSyolistData(rn.ToString, rn.ToString, ds_syolist, OleDbConnection, Trans) Then
                                        Trans.Rollback()
                                        If OleDbConnection.State = ConnectionState.Open Then
                                            OleDbConnection.Close()
                                        End If
                                        progressFrm.Close()
                                        progressFrm.Dispose()
                                        Return False
                                    End If
                                End If 'テーブル変数作成終了

                            End If '除外追加(20170216修正)0425

                        Else
                            ' One row per destination. cnt gives row_no 1, 2, 3 in the query's
                            ' sort order.
                            Dim rn1 As String
                            Dim rn2, rn3 As String
                            Dim cnt As Integer = 1

                            For Each ldr As Object In list_du.Tables(0).Rows
                                rn1 = ldr("Customer_id").ToString

                                ' syohin_flg blanks the product code and suryo_flg forces quantity
                                ' "0"; otherwise the destination's stored values are used.
                                If syohin_flg Then
                                    rn2 = ""
                                Else
                                    rn2 = BlankCheckValue(ldr("syohin_id"), TypeS.Str)
                                End If

                                If suryo_flg Then
                                    rn3 = "0"
                                Else
                                    rn3 = BlankCheckValue(ldr("syohin_su"), TypeS.Str)
                                End If

                                wk_sql1(0) = "@company_cd"
                                wk_sql2(0) = Mod_variable.ClsGloval.gs_company

                                wk_sql1(1) = "@irai_cd"        '0
                                wk_sql2(1) = rn.ToString

                                wk_sql1(2) = "@row_no"         'cnt
                                wk_sql2(2) = cnt.ToString

                                wk_sql1(3) = "@todoke_cd"      'カスタマー
                                wk_sql2(3) = rn1

                                wk_sql1(4) = "@syohin_cd"      ''orblank
                                wk_sql2(4) = rn2

                                wk_sql1(5) = "@suryo"          ''orb0
                                ' An empty quantity is written as "0".
                                If rn3 = "" Then
                                    wk_sql2(5) = "0"
                                Else
                                    wk_sql2(5) = rn3
                                End If

                                wk_sql1(6) = "@haitatsu_dt"        '0-27 今日
                                wk_sql2(6) = "1900/01/01" '20150426

                                wk_sql1(7) = "@autoid"
                                wk_sql2(7) = i

                                ' Same skip rule as the single-row branch. Unlike that branch, the
                                ' syolist call below runs even when this insert is skipped.
                                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\prilato.dll") Or
                                My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\excelcustom.dll") And excelflg = True Then

                                Else
                                    If Not modMSSSql.ParmExecuteTranSaction(wk_sql, wk_sql1, wk_sql2, OleDbConnection, Trans, True) Then
                                        Trans.Rollback()
                                        If OleDbConnection.State = ConnectionState.Open Then
                                            OleDbConnection.Close()
                                        End If
                                        progressFrm.Close()
                                        progressFrm.Dispose()
                                        Return False
                                    End If
                                End If

                                If list_name = "TyumonRireki" Then
                                    If Not CreateSyolistDataRireki(rn.ToString, rn1, syohin_flg, ds_syolist, OleDbConnection, Trans) Then
                                        Trans.Rollback()
                                        If OleDbConnection.State = ConnectionState.Open Then
                                            OleDbConnection.Close()
                                        End If
                                        progressFrm.Close()
                                        progressFrm.Dispose()
                                        Return False
                                    End If
                                Else
                                    If Not CreateSyolistData(rn.ToString, rn1, ds_syolist, OleDbConnection, Trans) Then
                                        Trans.Rollback()
                                        If OleDbConnection.State = ConnectionState.Open Then
                                            OleDbConnection.Close()
                                        End If
                                        progressFrm.Close()
                                        progressFrm.Dispose()
                                        Return False
                                    End If
                                End If

                                ' cnt advances per destination row whether or not the insert ran.
                                cnt = cnt + 1
                            Next
                        End If

                        ' For example, if ticked rows 0 and 4 each have three destinations, the
                        ' first three rows get autoid 1 and the next three get autoid 2.
                        i = i + 1

                    End If

                    ' Progress is recorded for every grid row, and the form repaints every 20
                    ' rows.
                    progressFrm.Pgbar.Value = j        '進捗バー現在地記録　移動(追加　045 20170209)
                    If j Mod 20 = 0 Then
                        '進捗バー更新
                        progressFrm.Refresh()
                        Application.DoEvents()
                    End If

                Next j
            End If

            ' The commit happens only when every insert and every syolist step has succeeded.
            Trans.Commit()
        Catch ex As Exception
            ' An exception rolls back all work rows; the Finally block then closes the connection
            ' and the progress form, as it does for the early returns.
            Trans.Rollback()

            MessageBox.Show(ex.Message)
            Return False
        Finally
            If OleDbConnection.State = ConnectionState.Open Then
                OleDbConnection.Close()
            End If
            OleDbConnection.Dispose()
            progressFrm.Close()
            progressFrm.Dispose()
        End Try
        Return True

    End Function
#End Region '--1

#Region "メンバー変数"
#End Region '--1

End Class
