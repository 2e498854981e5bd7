' Builds the print work data for the requesters checked in the fps_list grid. For each checked row
' it queries that requester's delivery destinations and inserts one w_tyumon work row per
' destination, tagged with the current SQL login and company. For each destination it also calls
' CreateSyolistDataSetai and CreateIrailistDataSetai, which append to the two DataSets the caller
' passes in. All of this runs on one OleDb connection and one transaction: the user's old work
' rows are deleted first, and every insert is committed only at the end, so a failure anywhere
' leaves the previous contents in place. The rest of the file holds a character-replacing helper,
' a history-based product list builder, a print-history wrapper, two property wrappers and the
' button handlers that start closing, list printing, individual printing and print-target search.
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Returns True only after the commit. If syohin_flg is True, every inserted product code is
    ''' blank. If suryo_flg is True, every inserted quantity is "0". ds_irailist and ds_syolist are
    ''' not cleared here, so whatever they already hold is kept and new rows are appended.
    ''' </summary>
    Private Function CreateTyumonsyoDataSetai(ByVal syohin_flg As Boolean, ByVal suryo_flg As Boolean, ByRef ds_irailist As DataSet, ByRef ds_syolist As DataSet) As Boolean
        Dim progress As New cmn.progressform

        progress.Pgbar.Minimum = 0
        ' The maximum is the last row index because the bar's Value is later set to the zero-based
        ' loop counter, which runs from 0 to RowCount - 1.
        progress.Pgbar.Maximum = fps_list.RowCount - 1
        progress.Is_syori = "データを作成中..."
        progress.Show()
        progress.Refresh()
        ' DoEvents lets the progress form paint before the long database loop holds the UI thread.
        System.Windows.Forms.Application.DoEvents()


        Dim is_sql As String
        Dim da_tyumonlist As New DataSet
        ' These two arrays are reused for the delete and for every insert. The delete fills only
        ' slot 0, while each insert overwrites all eight slots, so no value from an earlier row is
        ' left over.
        Dim is_insparaname() As String = {"", "", "", "", "", "", "", ""}
        Dim is_inspara() As String = {"", "", "", "", "", "", "", ""}
        Dim il_count As Integer
        ' Holds one value per checked requester, starting at 1. It is incremented once per checked
        ' row, not once per inserted row, so all w_tyumon rows for one requester share an autoid.
        ' For example, if grid rows 0 and 5 are checked, their rows get autoid 1 and 2.
        Dim ll_wkautoid As Long = 1


        Dim con As New System.Data.OleDb.OleDbConnection
        ' MSSSqlConnect only prepares the connection object; it is actually opened below. On
        ' failure the progress form is removed before returning False.
        If Not MSSSqlConnect(con, True) Then
            progress.Close()
            progress.Dispose()
            Return False
        End If

        Dim tra As System.Data.OleDb.OleDbTransaction
        Try
            con.Open()
        Catch ex As System.Exception
            If con.State = ConnectionState.Open Then
                con.Close() ' 閉じる
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            progress.Close()
            progress.Dispose()
            Return False
        End Try

        ' Every statement that follows is given this transaction, so the delete and all inserts
        ' commit or roll back as one unit.
        tra = con.BeginTransaction()

        Try

            ' The delete is limited to the current SQL login (SYSTEM_USER) and company, so other
            ' users' work rows survive. The insert below stores the same SYSTEM_USER value, so the
            ' two stay matched.
            is_sql = "DELETE FROM w_tyumon Where sysuser = SYSTEM_USER and company_cd = ?"
            is_insparaname(0) = "@com"
            is_inspara(0) = ClsGloval.gs_company

            ' Returning from inside the Try still runs the Finally block, which closes and
            ' disposes the connection and the progress form.
            If Not ParmExecuteTranSaction(is_sql, is_insparaname, is_inspara, con, tra, True) Then
                tra.Rollback()
                If con.State = ConnectionState.Open Then
                    con.Close() ' 閉じる
                End If
                Return False
            End If

            'チェックしてあるデータを抽出
            For il_count = 0 To fps_list.RowCount - 1
                ' Column 3 is compared with True to pick the selected rows. Column 22 holds the
                ' requester id that drives every query and insert for that row.
                If fps_list.Cells(il_count, 3).Value = True Then
                    Dim ll_irai_id As Long = CLng(fps_list.Cells(il_count, 22).Value)
                    'データセット用クエリ作成
                    'カスタマー
                    is_sql = "SELECT Customer_b.Customer_id, Customer_b.syohin_id, Customer_b.syohin_su, Customer_b.Customer_kana, Customer_b.Customer_name " & vbCrLf

                    ' The first UNION branch finds the destinations (Customer_b) of every
                    ' requester (Customer_a) whose setai_cd equals the selected id, through the
                    ' Combination table. The second branch adds the selected id's own
                    ' combinations.
                    is_sql = is_sql & "FROM Combination, Customer Customer_a, Customer Customer_b " & vbCrLf
                    is_sql = is_sql & "WHERE ( Customer_a.company_cd = Combination.company_cd ) and " & vbCrLf
                    is_sql = is_sql & "( Customer_a.Customer_id = Combination.Irainin_id ) and " & vbCrLf
                    is_sql = is_sql & "( Combination.company_cd = Customer_b.company_cd ) and " & vbCrLf
                    is_sql = is_sql & "( Combination.Todoke_id = Customer_b.Customer_id ) and " & vbCrLf
                    ' When dm_eject is checked no dmejectflg condition is added, so flagged
                    ' customers are included. When it is unchecked, only customers with dmejectflg
                    ' '0' are kept. The second branch applies the same rule.
                    If Me.dm_eject.Checked = True Then
                        '除外しない場合
                    Else
                        '除外する場合
                        is_sql = is_sql & "( Customer_b.dmejectflg = '0' ) and " & vbCrLf
                    End If

                    is_sql = is_sql & "( Customer_b.non_search_flg = '0' ) and " & vbCrLf
                    ' The company code is embedded as a literal with any single quotes doubled.
                    ' The numeric id is embedded as plain digits from CLng.
                    is_sql = is_sql & "( ( Customer_a.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
                    is_sql = is_sql & "( Customer_a.setai_cd = " & ll_irai_id.ToString & " ) ) " & vbCrLf
                    Dim la_alias As String = ""
                    la_alias = is_addwhere_t.Replace("Customer.", "Customer_b.")
                    la_alias = Replace(la_alias, "/* repsql */", " and bubu.customer_id = " & ll_irai_id.ToString & " ")
                    is_sql = is_sql & la_alias & vbCrLf
                    '2014.11.21 Group化
                    is_sql = is_sql & "GROUP BY Customer_b.Customer_id, Customer_b.syohin_id, Customer_b.syohin_su, Customer_b.Customer_kana, Customer_b.Customer_name " & vbCrLf

                    'union
                    is_sql = is_sql & "UNION ALL " & vbCrLf
                    'ご注文者自身も入ってしまう為
                    is_sql = is_sql & "SELECT Customer.Customer_id, Customer.syohin_id, Customer.syohin_su, Customer.Customer_kana, Customer.Customer_name " & vbCrLf
                    ' The second branch returns destinations registered directly under the
                    ' selected id. The NOT IN subquery drops destinations the first branch already
                    ' found, so a destination reached both ways appears once.
                    is_sql = is_sql & "FROM Combination, Customer " & vbCrLf
                    is_sql = is_sql & "WHERE ( Combination.Todoke_id = Customer.Customer_id ) and " & vbCrLf
                    is_sql = is_sql & "( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
                    is_sql = is_sql & "( ( Combination.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf

                    If Me.dm_eject.Checked = True Then
                        '除外しない場合
                    Else
                        '除外する場合
                        is_sql = is_sql & "( Customer.dmejectflg = '0' ) and " & vbCrLf
                    End If
                    is_sql = is_sql & "( Customer.non_search_flg = '0' ) and " & vbCrLf

                    is_sql = is_sql & "( Combination.Irainin_id = " & ll_irai_id.ToString & " ) AND " & vbCrLf
                    is_sql = is_sql & "( Combination.Todoke_id not in " & vbCrLf
                    is_sql = is_sql & "( SELECT Combination.Todoke_id " & vbCrLf
                    is_sql = is_sql & "FROM Combination, Customer Customer_a " & vbCrLf
                    is_sql = is_sql & "WHERE ( Customer_a.company_cd = Combination.company_cd ) and " & vbCrLf
                    is_sql = is_sql & "( Customer_a.Customer_id = Combination.Irainin_id ) and " & vbCrLf
                    is_sql = is_sql & "( ( Customer_a.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
                    is_sql = is_sql & "( Customer_a.setai_cd = " & ll_irai_id.ToString & " ) ) " & vbCrLf

                    '2014.11.21 Group化
                    is_sql = is_sql & "GROUP BY Combination.Todoke_id ) ) ) " & vbCrLf

                    ' Here the extra condition text is used without alias rewriting, because this
                    ' branch refers to the table simply as Customer.
                    la_alias = is_addwhere_t
                    la_alias = Replace(la_alias, "/* repsql */", " and bubu.customer_id = " & ll_irai_id.ToString & " ")
                    is_sql = is_sql & la_alias & vbCrLf

                    ' The positional ORDER BY sorts the union by Customer_kana (column 4), then
                    ' Customer_name (column 5), then Customer_id (column 1). row_no therefore
                    ' follows kana order.
                    is_sql = is_sql & "ORDER BY 4, 5, 1"


                    ' The same DataSet object is passed on every pass of the loop, and its first
                    ' table is read right after the query.
                    If Not MySqlSelectTransaction(is_sql, da_tyumonlist, con, tra, True) Then
                        tra.Rollback()
                        If con.State = ConnectionState.Open Then
                            con.Close() ' 閉じる
                        End If
                        Return False
                    End If

                    ' sysuser is filled on the server with SYSTEM_USER rather than from a
                    ' parameter, so it always matches the delete condition above.
                    is_sql = "Insert Into w_tyumon ( company_cd, irai_cd, row_no, todoke_cd, syohin_cd, suryo, haitatsu_dt, sysuser, autoid ) " & vbCrLf
                    is_sql = is_sql & "Values ( ?, ?, ?, ?, ?, ?, ?, SYSTEM_USER, ? )"


                    If da_tyumonlist.Tables(0).Rows.Count > 0 Then
                        Dim il_row_no As Integer = 1  '行№
                        Dim ls_irai_cd As String    '依頼者コード
                        Dim ls_syohin_cd As String  '商品コード
                        Dim ls_suryou As String     '数量
                        'カスタマーデータがある分繰り返し
                        For Each row As Object In da_tyumonlist.Tables(0).Rows
                            ls_irai_cd = row("Customer_id").ToString
                            ' The flag chooses between a blank product code and the customer's
                            ' stored syohin_id, read through BlankCheckValue as a string.
                            If syohin_flg = True Then
                                '商品は日付別
                                ls_syohin_cd = ""
                            Else
                                ls_syohin_cd = BlankCheckValue(row("syohin_id"), TypeS.Str)
                            End If
                            '数量
                            If suryo_flg = True Then
                                '数量は日付別
                                ls_suryou = "0"
                            Else
                                ls_suryou = BlankCheckValue(row("syohin_su"), TypeS.Str)
                            End If

                            is_insparaname(0) = "@company_cd"
                            is_inspara(0) = ClsGloval.gs_company
                            is_insparaname(1) = "@irai_cd"
                            is_inspara(1) = ll_irai_id.ToString
                            is_insparaname(2) = "@row_no"
                            is_inspara(2) = il_row_no.ToString
                            is_insparaname(3) = "@todoke_cd"
                            is_inspara(3) = ls_irai_cd  '届先コード
                            is_insparaname(4) = "@syohin_cd"
                            is_inspara(4) = ls_syohin_cd
                            is_insparaname(5) = "@suryo"
                            ' A blank quantity, whether from an empty column or a null read by
                            ' BlankCheckValue, is stored as "0" so the suryo parameter is never
                            ' empty.
                            If ls_suryou = "" Then
                                is_inspara(5) = "0"
                            Else
                                is_inspara(5) = ls_suryou
                            End If
                            is_insparaname(6) = "@haitatsu_dt"
                            ' The delivery date is always the fixed value 1900/01/01 for these
                            ' rows.
                            is_inspara(6) = "1900/01/01"
                            is_insparaname(7) = "@autoid"
                            ' The Long autoid is assigned into the String array through VB's
                            ' implicit conversion, becoming its decimal text.
                            is_inspara(7) = ll_wkautoid

                            ' After each insert, both builders get the requester id and this
                            ' destination's id, plus the open connection and transaction. Their
                            ' queries therefore run inside the same transaction, and a builder
                            ' failure rolls back every insert made so far.
                            If Not ParmExecuteTranSaction(is_sql, is_insparaname, is_inspara, con, tra, True) Then
                                tra.Rollback()
                                If con.State = ConnectionState.Open Then
                                    con.Close() ' 閉じる
                                End If
                                Return False
                            End If

                            '履歴
                            '送り先作成
                            If Not CreateSyolistDataSetai(ll_irai_id.ToString, ls_irai_cd, ds_syolist, con, tra) Then
                                tra.Rollback()
                                If con.State = ConnectionState.Open Then
                                    con.Close() ' 閉じる
                                End If
                                Return False
                            End If
                            '送り先作成
                            If Not CreateIrailistDataSetai(ll_irai_id.ToString, ls_irai_cd, ds_irailist, con, tra) Then
                                tra.Rollback()
                                If con.State = ConnectionState.Open Then
                                    con.Close() ' 閉じる
                                End If
                                Return False
                            End If
                            'カウントアップ
                            il_row_no += 1
                        Next


                    Else
                        'カスタマーデータがない場合データを１件追加する
                        is_insparaname(0) = "@company_cd"
                        ' When no destination is found, one row is still written: row_no 1, the
                        ' requester as its own destination, product "0" and quantity "0". The
                        ' builders are then called with the requester id as both arguments, so
                        ' every checked requester still produces output.
                        is_inspara(0) = ClsGloval.gs_company
                        is_insparaname(1) = "@irai_cd"
                        is_inspara(1) = ll_irai_id.ToString
                        is_insparaname(2) = "@row_no"
                        is_inspara(2) = "1"
                        '自分自身を設定　これからなにかに使用するかもしれないので
                        is_insparaname(3) = "@todoke_cd"
                        is_inspara(3) = ll_irai_id.ToString
                        is_insparaname(4) = "@syohin_cd"
                        is_inspara(4) = "0"
                        is_insparaname(5) = "@suryo"
                        is_inspara(5) = "0"
                        is_insparaname(6) = "@haitatsu_dt"
                        is_inspara(6) = "1900/01/01"
                        is_insparaname(7) = "@autoid"
                        is_inspara(7) = ll_wkautoid

                        If Not ParmExecuteTranSaction(is_sql, is_insparaname, is_inspara, con, tra, True) Then
                            tra.Rollback()
                            If con.State = ConnectionState.Open Then
                                con.Close() ' 閉じる
                            End If
                            Return False
                        End If

                        '履歴
                        '送り先作成
                        If Not CreateSyolistDataSetai(ll_irai_id.ToString, ll_irai_id.ToString, ds_syolist, con, tra) Then
                            tra.Rollback()
                            If con.State = ConnectionState.Open Then
                                con.Close() ' 閉じる
                            End If
                            Return False
                        End If
                        '送り先作成
                        If Not CreateIrailistDataSetai(ll_irai_id.ToString, ll_irai_id.ToString, ds_irailist, con, tra) Then
                            tra.Rollback()
                            If con.State = ConnectionState.Open Then
                                con.Close() ' 閉じる
                            End If
                            Return False
                        End If

                    End If
                    ' The autoid is advanced once per checked requester, after all of that
                    ' requester's rows are written.
                    ll_wkautoid += 1

                End If
                ' The bar tracks every grid row, checked or not. Repainting happens only when the
                ' index is a multiple of 20 (0, 20, 40, ...), which keeps UI work small on long
                ' lists.
                progress.Pgbar.Value = il_count
                If il_count Mod 20 = 0 Then
                    progress.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If

            Next

            ' The commit happens only after all checked rows are processed, so the work table
            ' never holds a partial run.
            tra.Commit()
        Catch ex As Exception
            ' Any exception, including one thrown by a builder, rolls back the whole run and shows
            ' its message, and the Finally block still runs.
            tra.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If con.State = ConnectionState.Open Then
                con.Close() ' 閉じる
            End If
            con.Dispose()
            progress.Close()
            progress.Dispose()
        End Try

        Return True

    End Function
    ''' <summary>文字列内のコンマ、シングルクォート、円マークを全角にして返す
    ''' </summary>
    ''' <param name="s"></param>
    ''' <remarks></remarks>
    Private Function CheckMojiretu(ByVal s As String) As String
        ' Converts each half-width comma, apostrophe and backslash to its full-width form, so
        ' "a,b" becomes "a，b". Empty or Nothing input is returned unchanged (VB treats Nothing as
        ' equal to ""). If a replacement throws, the exception is swallowed and the value as it
        ' stood at that point is returned.
        Try
            If s <> "" Then
                s = s.Replace(",", "，")
                s = s.Replace("'", "’")
                s = s.Replace("\", "￥")
            End If
        Catch ex As Exception

        End Try
        Return s
    End Function
    ''' <summary>送り先データセットの作成
    ''' </summary>
    ''' <param name="irai_id">依頼主のid</param>
    ''' <param name="todoke_id">届け先のid</param>
    Private Function CreateIrailistDataSetai(ByVal irai_id As String, ByVal todoke_id As String, ByRef ds_irailist As DataSet, Optional ByVal con As System.Data.OleDb.OleDbConnection = Nothing, Optional ByVal tx As System.Data.OleDb.OleDbTransaction = Nothing) As Boolean
        Dim strSQL As String = ""
        Dim associateData As New DataSet
        'SQL作成
        strSQL = "SELECT TOP 4 Customer.Customer_kana, Customer.Customer_id, Customer.Customer_name, " & vbCrLf
        ' In the first branch the irai_id output column holds setai_cd, while in the second it
        ' holds Irainin_id. Both match the irai_id argument, so callers can group the rows by it.
        strSQL = strSQL & "Customer.setai_cd as irai_id, Combination.Todoke_id as todoke_id " & vbCrLf
        strSQL = strSQL & "FROM Combination, Customer " & vbCrLf
        strSQL = strSQL & "WHERE ( Combination.Irainin_id = Customer.Customer_id ) and " & vbCrLf
        strSQL = strSQL & "( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
        strSQL = strSQL & "( ( Combination.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
        strSQL = strSQL & "( Combination.Todoke_id = " & todoke_id & " ) AND " & vbCrLf
        strSQL = strSQL & "( Customer.setai_cd = " & irai_id & " ) AND " & vbCrLf
        strSQL = strSQL & "( Combination.Irainin_id <> " & irai_id & " ) ) " & vbCrLf

        strSQL = strSQL & "UNION ALL " & vbCrLf

        strSQL = strSQL & "SELECT Customer.Customer_kana, Customer.Customer_id, Customer.Customer_name, " & vbCrLf
        strSQL = strSQL & "Combination.Irainin_id as irai_id, Combination.Todoke_id as todoke_id " & vbCrLf
        strSQL = strSQL & "FROM Combination, Customer " & vbCrLf
        strSQL = strSQL & "WHERE ( Combination.Irainin_id = Customer.Customer_id ) and " & vbCrLf
        strSQL = strSQL & "( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
        strSQL = strSQL & "( ( Combination.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
        strSQL = strSQL & "( Combination.Todoke_id = " & todoke_id & " ) AND " & vbCrLf
        strSQL = strSQL & "( Combination.Irainin_id = " & irai_id & " ) ) " & vbCrLf

        strSQL = strSQL & "ORDER BY 1, 2"

        ' Without a connection the query runs on its own. With one, it runs inside the caller's
        ' transaction.
        If con Is Nothing Then
            If Not MySqlSelect(strSQL, associateData, True) Then Return False
        Else
            If Not MySqlSelectTransaction(strSQL, associateData, con, tx, True) Then Return False
        End If

        ' The output table is built only on the first call, with columns copied from this query's
        ' result. Later calls append rows to that same table.
        If ds_irailist.Tables.Count <= 0 Then
            Dim table As New DataTable
            For Each clm As DataColumn In associateData.Tables(0).Columns
                table.Columns.Add(clm.ColumnName, clm.DataType)
            Next
            ds_irailist.Tables.Add(table)
        End If

        For Each dataRowAssociate As DataRow In associateData.Tables(0).Rows
            Dim dr_new As DataRow = ds_irailist.Tables(0).NewRow()
            dr_new("Customer_name") = dataRowAssociate("Customer_name")
            dr_new("irai_id") = dataRowAssociate("irai_id")
            dr_new("todoke_id") = dataRowAssociate("todoke_id")
            ds_irailist.Tables(0).Rows.Add(dr_new)
        Next

        associateData.Dispose()
        Return True
    End Function
    ''' <summary>履歴の場合送り先データセットの作成
    ''' </summary>
    ''' <param name="irai_id">依頼主のid</param>
    ''' <param name="todoke_id">届け先のid</param>
    Private Function CreateSyolistDataRireki(ByVal irai_id As String, ByVal todoke_id As String, ByVal syohin_flg As Boolean, ByRef ds_syolist As DataSet, Optional ByVal con As System.Data.OleDb.OleDbConnection = Nothing, Optional ByVal tx As System.Data.OleDb.OleDbTransaction = Nothing) As Boolean
        ' Fills ds_syolist with product rows for one requester/destination pair. While SyoKbn is
        ' not Kotei, the rows come from the database and sortno groups them. When SyoKbn is Kotei,
        ' five fixed rows are added instead.
        Dim ls_sql As String = ""


        Dim da_temp As DataSet
        Dim dr_temp As DataRow

        If SyoKbn <> EnumSyoKbn.Kotei Then

            ' In per-product mode, each branch returns one blank-product row per matching
            ' Combination row, with sortno 1 and 2. This gives two placeholder lines for each
            ' existing combination.
            If syohin_flg Then
                '商品毎
                '送り先データセット作成
                ls_sql = "SELECT 1 AS sortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, Irainin_id AS irai_id, Todoke_id AS todoke_id " & vbCrLf
                ls_sql = ls_sql & "FROM Combination WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
                ls_sql = ls_sql & "( Irainin_id = " & irai_id & " ) and ( Todoke_id = " & todoke_id & ") " & vbCrLf

                ls_sql = ls_sql & "UNION ALL" & vbCrLf

                ls_sql = ls_sql & "SELECT 2 AS sortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, Irainin_id AS irai_id, Todoke_id AS todoke_id " & vbCrLf
                ls_sql = ls_sql & "FROM Combination WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
                ls_sql = ls_sql & "( Irainin_id = " & irai_id & " ) and ( Todoke_id = " & todoke_id & " ) " & vbCrLf

                ls_sql = ls_sql & "ORDER BY sortno"

            Else
                '個別
                '送り先データセット作成
                '３件に限定 2010.11.5追加
                ls_sql = "SELECT TOP 3 1 AS sortno, v_syohin_detail.syohin_id1 AS syohin_cd, " & vbCrLf
                ls_sql = ls_sql & "v_syohin_detail.syohin_name1 AS syohin_name, v_syohin_detail.Syohin_tanka1 AS syohin_tanka, " & vbCrLf
                ls_sql = ls_sql & "Buy.Customer_id AS irai_id, v_syohin_detail.Customer_id AS todoke_id " & vbCrLf
                ls_sql = ls_sql & "FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.company_cd = m_syohin.company_cd AND " & vbCrLf
                ls_sql = ls_sql & "v_syohin_detail.syohin_id1 = m_syohin.syohin_cd, Buy " & vbCrLf
                ls_sql = ls_sql & "WHERE ( v_syohin_detail.Denno = Buy.Denno ) and "
                ls_sql = ls_sql & "( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and "
                ls_sql = ls_sql & "( Buy.company_cd = v_syohin_detail.company_cd ) and "
                ls_sql = ls_sql & "( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND "
                ls_sql = ls_sql & "( Buy.Customer_id = " & irai_id & " ) AND "
                ls_sql = ls_sql & "( v_syohin_detail.Customer_id = " & todoke_id & " ) "

                ' is_syo_addwhere is appended straight after the last condition and before GROUP
                ' BY. It therefore has to be empty or begin with its own connective.
                ls_sql = ls_sql & is_syo_addwhere
                ls_sql = ls_sql & "GROUP BY v_syohin_detail.syohin_name1, v_syohin_detail.Syohin_tanka1, v_syohin_detail.syohin_id1, Buy.Customer_id, v_syohin_detail.Customer_id "

                '３件に限定 2010.11.5追加
                ''UNION ALL と COMBINATIONの追加
                ls_sql = ls_sql & "UNION ALL" & vbCrLf
                ls_sql = ls_sql & "SELECT 2 AS sortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, Irainin_id AS irai_id, Todoke_id AS todoke_id " & vbCrLf
                ls_sql = ls_sql & "FROM Combination WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
                ls_sql = ls_sql & "( Irainin_id = " & irai_id & " ) and ( Todoke_id = " & todoke_id & ") " & vbCrLf
                ls_sql = ls_sql & "UNION ALL" & vbCrLf
                ls_sql = ls_sql & "SELECT 3 AS sortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, Irainin_id AS irai_id, Todoke_id AS todoke_id " & vbCrLf
                ls_sql = ls_sql & "FROM Combination WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
                ls_sql = ls_sql & "( Irainin_id = " & irai_id & " ) and ( Todoke_id = " & todoke_id & " ) " & vbCrLf

                ls_sql = ls_sql & "ORDER BY sortno, v_syohin_detail.syohin_id1"

            End If

            da_temp = New DataSet
            If con Is Nothing Then
                If Not MySqlSelect(ls_sql, da_temp, True) Then Return False
            Else
                If Not MySqlSelectTransaction(ls_sql, da_temp, con, tx, True) Then Return False
            End If

            ' The column layout is taken from the typed tyumon_rireki_dDataTable but placed in a
            ' plain DataTable. This happens only when ds_syolist has no table yet.
            If ds_syolist.Tables.Count <= 0 Then
                Dim table As New Ds_season.tyumon_rireki_dDataTable
                Dim dt_table As New DataTable
                For Each clm As DataColumn In table.Columns
                    dt_table.Columns.Add(clm.ColumnName, clm.DataType)
                Next
                ds_syolist.Tables.Add(dt_table)
            End If

            ' The six query columns are copied by name into new rows of the shared table. Rows
            ' from earlier calls are kept.
            For Each dr_temp In da_temp.Tables(0).Rows
                Dim l_new_row As DataRow = ds_syolist.Tables(0).NewRow 'フォームデータセットの新規Rowを設定
                l_new_row.Item("sortno") = dr_temp.Item("sortno")
                l_new_row.Item("syohin_cd") = dr_temp.Item("syohin_cd")
                l_new_row.Item("syohin_name") = dr_temp.Item("syohin_name")
                l_new_row.Item("syohin_tanka") = dr_temp.Item("syohin_tanka")
                l_new_row.Item("irai_id") = dr_temp.Item("irai_id")
                l_new_row.Item("todoke_id") = dr_temp.Item("todoke_id")
                ds_syolist.Tables(0).Rows.Add(l_new_row) 'フォームデータセットに設定
            Next

            da_temp.Dispose()
        Else
            ' In the fixed case no query runs and each call adds exactly five rows. Three rows
            ' have sortno "1" and carry the names in is_syohin1, is_syohin2 and is_syohin3. Two
            ' blank rows have sortno "2".
            If ds_syolist.Tables.Count <= 0 Then
                Dim table As New Ds_season.tyumon_rireki_dDataTable
                Dim dt_table As New DataTable
                For Each clm As DataColumn In table.Columns
                    dt_table.Columns.Add(clm.ColumnName, clm.DataType)
                Next
                ds_syolist.Tables.Add(dt_table)
            End If


            Dim dr_add As DataRow = ds_syolist.Tables(0).NewRow
            dr_add.Item("sortno") = "1"
            dr_add.Item("syohin_cd") = ""
            dr_add.Item("syohin_name") = is_syohin1
            dr_add.Item("syohin_tanka") = System.DBNull.Value
            dr_add.Item("irai_id") = irai_id
            dr_add.Item("todoke_id") = todoke_id
            ds_syolist.Tables(0).Rows.Add(dr_add)

            dr_add = ds_syolist.Tables(0).NewRow
            dr_add.Item("sortno") = "1"
            dr_add.Item("syohin_cd") = ""
            dr_add.Item("syohin_name") = is_syohin2
            dr_add.Item("syohin_tanka") = System.DBNull.Value
            dr_add.Item("irai_id") = irai_id
            dr_add.Item("todoke_id") = todoke_id
            ds_syolist.Tables(0).Rows.Add(dr_add)

            dr_add = ds_syolist.Tables(0).NewRow
            dr_add.Item("sortno") = "1"
            dr_add.Item("syohin_cd") = ""
            dr_add.Item("syohin_name") = is_syohin3
            dr_add.Item("syohin_tanka") = System.DBNull.Value
            dr_add.Item("irai_id") = irai_id
            dr_add.Item("todoke_id") = todoke_id
            ds_syolist.Tables(0).Rows.Add(dr_add)

            ' The two blank sortno "2" rows match the count the per-product query path produces
            ' for each combination.
            For i As Integer = 1 To 2
                dr_add = ds_syolist.Tables(0).NewRow
                dr_add.Item("sortno") = "2"
                dr_add.Item("syohin_cd") = ""
                dr_add.Item("syohin_name") = ""
                dr_add.Item("syohin_tanka") = System.DBNull.Value
                dr_add.Item("irai_id") = irai_id
                dr_add.Item("todoke_id") = todoke_id
                ds_syolist.Tables(0).Rows.Add(dr_add)
            Next

        End If

        Return True
    End Function
    ''' <summary>
    ''' Delegates to Cls_Season with the current company. The Using block disposes the object even
    ''' though the result is returned from inside it.
    ''' </summary>
    Private Function CreatePrintRireki(ByVal dentype As String, ByVal denname As String) As Boolean

        Using season As New cls.Cls_Season
            Return season.CreatePrintRireki(dentype, denname, ClsGloval.gs_company)
        End Using
    End Function
    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Close()

    End Sub
    ''' <summary>
    ''' Starts list printing through ue_list_print.
    ''' </summary>
    Private Sub cb_list_print_Click(sender As Object, e As EventArgs) Handles cb_list_print.Click
        ue_list_print()
    End Sub

    ''' <summary>
    ''' Wraps the MenuKbn_ field without any checks.
    ''' </summary>
    Public Property MenuKbn() As EnumMenuKbn
        Get
            Return MenuKbn_
        End Get
        Set(ByVal value As EnumMenuKbn)
            MenuKbn_ = value
        End Set
    End Property

    ''' <summary>
    ''' Wraps the w_title_ field without any checks.
    ''' </summary>
    Public Property w_title() As String
        Get
            Return w_title_
        End Get
        Set(ByVal value As String)
            w_title_ = value
        End Set
    End Property

    ''' <summary>
    ''' Collects the requester ids (column 22) from the checked grid rows and opens the individual
    ''' print form for them. Nothing opens if no row is checked, or if the selected print type is
    ''' not in the allowed list below.
    ''' </summary>
    Private Sub cb_kobetu_print_Click(sender As Object, e As EventArgs) Handles cb_kobetu_print.Click
        If fps_list.RowCount > 0 Then
            Dim lList As New List(Of Long)
            Dim il_selected As Integer = 0
            Dim lfrmkobetu_print As Frm_kobetu_print

            For i As Integer = 0 To fps_list.RowCount - 1
                If fps_list.Cells(i, 3).Value = True Then
                    lList.Add(CLng(fps_list.Cells(i, 22).Value))
                    il_selected = il_selected + 1
                End If
            Next

            If il_selected = 0 Then
                MessageBox.Show("対象データがありません。")
            Else
                ' ListDentype is indexed by the combo box's SelectedIndex to get the type code.
                ' Only the five listed codes pass this check.
                Dim fl_dentype As String = ListDentype(cbo_dentype.SelectedIndex)
                If fl_dentype = "998" Or fl_dentype = "997" Or fl_dentype = "990" Or fl_dentype = "987" Or fl_dentype = "994" Then
                    '処理続行
                Else
                    MessageBox.Show("選択された印刷種類は個別印刷は行えません。")
                    Exit Sub
                End If
                lfrmkobetu_print = New Frm_kobetu_print
                lfrmkobetu_print.SelectList = lList
                lfrmkobetu_print.ibl_falmily = ClsGloval.gs_falmily
                lfrmkobetu_print.is_dentype = ListDentype(cbo_dentype.SelectedIndex)
                lfrmkobetu_print.is_denname = cbo_dentype.Text
                lfrmkobetu_print.ib_dmeject = Me.dm_eject.Checked
                lfrmkobetu_print.ShowDialog(Me)
                ' ShowDialog blocks until the child form closes, so disposing it here is safe.
                lfrmkobetu_print.Dispose()

                '再表示
                If hanpu_flg = False Then
                    ' The grid is reloaded afterwards, using whichever query matches hanpu_flg.
                    ue_query()
                Else
                    ue_query_hanpu()
                End If
            End If
        Else
            MessageBox.Show("対象データがありません。")
        End If
    End Sub
    Private Sub cb_print_taisyo_Click(sender As Object, e As EventArgs) Handles cb_print_taisyo.Click

        ' If the dialog is not confirmed with OK, the form is disposed and the handler skips to
        ' the end label. Otherwise il_id is read before disposal and passed to PrintTaisyoQuery.
        Dim lform As New Frm_search_print_taisyo
        lform.ShowDialog()
        If lform.DialogResult <> Windows.Forms.DialogResult.OK Then
            lform.Dispose()
            GoTo NEXT_L
        End If
        PrintTaisyoQuery(lform.il_id)
        lform.Dispose()
NEXT_L:

    End Sub
End Class
