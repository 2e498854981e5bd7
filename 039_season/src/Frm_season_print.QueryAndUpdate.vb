' Loads one company's searchable customers into the spread grid and writes the grid's three tag
' checkboxes back to the Customer table. ue_query builds a parameterised SELECT, streams the
' reader into the sheet's data model one row at a time and then refreshes the count through
' SetSelectKensu. ue_update is guarded by ue_preupdate. It reads tag columns 0 to 2 and the raw id
' in column 22 of every grid row and issues one UPDATE per row inside a single transaction. Both
' methods rely on the same column layout and scope their SQL to ClsGloval.gs_company, so a query
' must have filled column 22 before saving.
Imports Mod_variable.ClsGloval
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.modAccess
Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports GrapeCity.Win.PlusPak
Imports VBReport8.Viewer
Imports VBReport8.CellReport
Imports System.Runtime.InteropServices

Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub ue_query()
        hanpu_flg = False
        Dim ls_sql As String = ""
        Dim ds_tmp As New System.Data.DataSet

        ls_sql &= "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1," & vbCrLf
        ls_sql &= "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        ' CR and LF in the memo are replaced with spaces in SQL so each memo shows on a single
        ' line in its cell.
        ls_sql &= "Customer.receive_flg, Customer.seikyu_flg,Replace( Replace( Customer.cust_memo, Char(13), ' '), Char(10), ' ') cust_memo, " & vbCrLf
        ls_sql &= "Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd " & vbCrLf
        ' The LEFT OUTER JOIN keeps customers that have no matching priority row; for them colorcd
        ' comes back null and no row colour is applied.
        ls_sql &= "FROM Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        ls_sql &= "Customer.priority_cd = m_priority.priority_cd" & vbCrLf
        ls_sql &= "WHERE ( Customer.company_cd = ? ) " & vbCrLf
        ls_sql &= "and ( Customer.non_search_flg = '0' ) "
        ' With dm_eject checked, DM-excluded customers are listed too; unchecked, only rows with
        ' dmejectflg = '0' are kept.
        If Me.dm_eject.Checked = True Then
        Else
            ls_sql &= " and (customer.dmejectflg = '0' ) "
        End If


        ' is_addwhere is appended verbatim after the fixed conditions and before ORDER BY, so it
        ' must begin with its own connector such as " and (...)".
        If is_addwhere <> "" Then
            ls_sql &= is_addwhere
        End If

        ''テスト環境の動作を本番環境とおなじにする
        Dim bln_Bririria As Boolean
        bln_Bririria = My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brasavel.dll")
        ' When brasavel.dll sits beside the executable, rows sort by zip and address before kana.
        ' Otherwise they sort by kana, then name, then id.
        If bln_Bririria = True Then
            ''テスト環境では本番環境とおなじ順番で表示する
            ls_sql &= "ORDER BY customer_zip, customer_add1, Customer_kana, Customer.Customer_name, Customer_id"
        Else
            ''本番用
            ls_sql &= "ORDER BY Customer_kana, Customer.Customer_name, Customer_id"
        End If

        Dim dataprocessor = New OleDb.OleDbConnection
        ' When the connection helper fails, the method returns before the grid is cleared, so the
        ' previous list stays on screen.
        If MSSSqlConnect(dataprocessor, True) = False Then Exit Sub

        ' There is no Catch here: a query or read error still runs the Finally cleanup, then
        ' propagates, and SetSelectKensu below is skipped.
        Try
        Using dbcom As New OleDb.OleDbCommand
            ''create data objects
            dbcom.Connection = dataprocessor
            dataprocessor.Open()
            dbcom.CommandText = ls_sql
            ' OLE DB binds ? placeholders by position, so this single value fills the company
            ' condition; the parameter name is only a label.
            dbcom.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Emptying the sheet makes int_i, which counts rows read so far, equal to the index of
            ' each newly appended row.
            fps_list.RowCount = 0
            Me.Cursor = Cursors.WaitCursor

            Using dr As OleDb.OleDbDataReader = dbcom.ExecuteReader
                Dim int_i As Integer = 0
                Dim dm As DefaultSheetDataModel

                ' With no matching rows the grid stays empty, layout is never suspended, and only
                ' the count is refreshed afterwards.
                If dr.HasRows = True Then
                    fp_list.SuspendLayout()

                    ' Sort arrows are cleared because the new rows arrive in the SQL ORDER BY
                    ' sequence, not in any grid sort.
                    For i As Integer = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = SortIndicator.None
                    Next

                    dm = fp_list.ActiveSheet.Models.Data
                    While dr.Read = True

                        dm.AddRows(int_i, 1)

                        ' Tag flags map to checkboxes in columns 0 to 2: exactly "1" gives True,
                        ' and anything else, including null, gives False.
                        If dr("tag1").ToString = "1" Then
                            dm.SetValue(int_i, 0, True)
                        Else
                            dm.SetValue(int_i, 0, False)
                        End If

                        If dr("tag2").ToString = "1" Then
                            dm.SetValue(int_i, 1, True)
                        Else
                            dm.SetValue(int_i, 1, False)
                        End If

                        If dr("tag3").ToString = "1" Then
                            dm.SetValue(int_i, 2, True)
                        Else
                            dm.SetValue(int_i, 2, False)
                        End If


                        ' Text columns 5 to 13 are written only when BlankCheckValue returns a
                        ' non-empty string; otherwise the cell is left unset. Columns 3 and 4 are
                        ' never written here.
                        If BlankCheckValue(dr("Customer_name")) <> "" Then
                            dm.SetValue(int_i, 5, BlankCheckValue(dr("Customer_name")))
                        End If
                        If BlankCheckValue(dr("Customer_name2")) <> "" Then
                            dm.SetValue(int_i, 6, BlankCheckValue(dr("Customer_name2")))
                        End If
                        If BlankCheckValue(dr("Customer_kana")) <> "" Then
                            dm.SetValue(int_i, 7, BlankCheckValue(dr("Customer_kana")))
                        End If
                        If BlankCheckValue(dr("Customer_zip")) <> "" Then
                            dm.SetValue(int_i, 8, dr("Customer_zip"))
                        End If
                        If BlankCheckValue(dr("Customer_add1")) <> "" Then
                            dm.SetValue(int_i, 9, BlankCheckValue(dr("Customer_add1")))
                        End If
                        If BlankCheckValue(dr("Customer_add2")) <> "" Then
                            dm.SetValue(int_i, 10, BlankCheckValue(dr("Customer_add2")))
                        End If
                        If BlankCheckValue(dr("Customer_add3")) <> "" Then
                            dm.SetValue(int_i, 11, BlankCheckValue(dr("Customer_add3")))
                        End If
                        If BlankCheckValue(dr("Customer_tel")) <> "" Then
                            dm.SetValue(int_i, 12, BlankCheckValue(dr("Customer_tel")))
                        End If
                        If BlankCheckValue(dr("Customer_fax")) <> "" Then
                            dm.SetValue(int_i, 13, BlankCheckValue(dr("Customer_fax")))
                        End If

                        ' send, receive and seikyu flags fill checkbox columns 14 to 16 with the
                        ' same "1" rule as the tags.
                        If dr("send_flg").ToString = "1" Then
                            dm.SetValue(int_i, 14, True)
                        Else
                            dm.SetValue(int_i, 14, False)
                        End If

                        If dr("receive_flg").ToString = "1" Then
                            dm.SetValue(int_i, 15, True)
                        Else
                            dm.SetValue(int_i, 15, False)
                        End If

                        If dr("seikyu_flg").ToString = "1" Then
                            dm.SetValue(int_i, 16, True)
                        Else
                            dm.SetValue(int_i, 16, False)
                        End If
                        ' VB treats Nothing as an empty string in this comparison, and a DBNull
                        ' renders as empty, so a null or empty bunrui leaves column 17 unset.
                        If dr("cust_bunrui").ToString <> Nothing Then
                            dm.SetValue(int_i, 17, dr("cust_bunrui").ToString)
                        End If
                        If BlankCheckValue(dr("cust_memo")) <> "" Then
                            dm.SetValue(int_i, 18, BlankCheckValue(dr("cust_memo")))
                        End If
                        If BlankCheckValue(dr("priority_cd")) <> "" Then
                            dm.SetValue(int_i, 19, BlankCheckValue(dr("priority_cd")))
                        End If

                        If BlankCheckValue(dr("priority_comment")) <> "" Then
                            dm.SetValue(int_i, 20, BlankCheckValue(dr("priority_comment")))
                        End If

                        ' Column 21 holds the id zero-padded to at least six digits: 42 becomes
                        ' "000042", while 1234567 stays "1234567". Column 22 keeps the raw id that
                        ' ue_update uses as its key.
                        dm.SetValue(int_i, 21, CLng(dr("Customer_id")).ToString("000000"))


                        dm.SetValue(int_i, 22, dr("Customer_id"))
                        ' Column 23 starts at 0 for every loaded row; ue_update writes 0 back to
                        ' it after saving each row.
                        dm.SetValue(int_i, 23, 0)

                        dm.SetValue(int_i, 24, BlankCheckValue(dr("keisyo")))
                        'コメントの背景色をprioritycdにより変更
                        If BlankCheckValue(dr("colorcd")) <> "" Then
                            Dim strColor As String = ""
                            strColor = dr("colorcd").ToString
                            Try
                                ' colorcd is parsed as an HTML colour string; a value FromHtml
                                ' cannot parse throws, and the empty Catch leaves the row in its
                                ' default colour.
                                fps_list.Rows(int_i).BackColor = System.Drawing.ColorTranslator.FromHtml(strColor)
                            Catch ex As Exception

                            End Try
                        End If
                        int_i = int_i + 1

                    End While
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        ' Runs on success and on error, so the connection is closed and disposed and the wait
        ' cursor is reset either way.
        If dataprocessor.State = ConnectionState.Open Then
            dataprocessor.Close()
        End If
        dataprocessor.Dispose()
        Me.Cursor = Cursors.Default
        End Try
        '件数の設定
        SetSelectKensu()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Save guard: with no rows it shows "There is no data to register." and blocks ue_update.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        ''登録する前の関数
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Return True
    End Function

    Private Sub ue_update()
        If ue_preupdate() = False Then Exit Sub

        Dim ls_sql As String

        Dim intUpdateRow As Integer = 0

        Dim dataprocessor = New OleDb.OleDbConnection
        ' On connection-helper failure the save is abandoned silently, before any transaction
        ' exists.
        If MSSSqlConnect(dataprocessor, True) = False Then Exit Sub

        Dim objTrn As OleDbTransaction
        Try
            ' An Open failure shows "Connection failed." and exits without touching any data.
            dataprocessor.Open()
        Catch ex As Exception
            If dataprocessor.State = ConnectionState.Open Then
                dataprocessor.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        ' One transaction spans every row's UPDATE, so a failure on any row undoes the rows
        ' already written.
        objTrn = dataprocessor.BeginTransaction

        Try
            ' Every grid row is written, whether or not its tags changed; the column 23 value is
            ' not consulted.
            While intUpdateRow < fps_list.RowCount
                Dim strCustomer_id As String = fps_list.Cells(intUpdateRow, 22).Value     '１列目はGridカラムが一つ足らない

                Dim strTag1, strTag2, strTag3 As String

                ' CBool reads the True/False values ue_query placed in the checkbox cells and
                ' converts them to the "1"/"0" strings stored in the table.
                If CBool(fps_list.Cells(intUpdateRow, 0).Value) Then
                    strTag1 = "1"
                Else
                    strTag1 = "0"
                End If
                If CBool(fps_list.Cells(intUpdateRow, 1).Value) Then
                    strTag2 = "1"
                Else
                    strTag2 = "0"
                End If
                If CBool(fps_list.Cells(intUpdateRow, 2).Value) Then
                    strTag3 = "1"
                Else
                    strTag3 = "0"
                End If

                'SQL----------------------------------------------------------
                Dim strParaName1() As String = {"", "", "", "", ""}
                Dim strPara1() As String = {"", "", "", "", ""}

                ' The parameter arrays below are filled in the same order as these five ?
                ' placeholders: three tags, then company, then customer id.
                ls_sql = " Update Customer " & _
                         "Set tag1 = ?, tag2 = ?, tag3 = ? " & _
                         " Where company_cd = ? and " & _
                         "Customer_id = ?"
                '------------------------------------------------------
                '使ったパラメータを束縛

                strParaName1(0) = "@tag1"
                strPara1(0) = strTag1

                strParaName1(1) = "@tag2"
                strPara1(1) = strTag2

                strParaName1(2) = "@tag3"
                strPara1(2) = strTag3

                strParaName1(3) = "@company_cd"
                strPara1(3) = ClsGloval.gs_company

                strParaName1(4) = "@Customer_id"
                strPara1(4) = strCustomer_id
                'SQL-----------------------------------------
                If ParmExecuteTranSaction(ls_sql, strParaName1, strPara1, dataprocessor, objTrn, True) = False Then
                    objTrn.Rollback()
                    If dataprocessor.State = ConnectionState.Open Then
                        dataprocessor.Close()
                    End If

                    Exit Sub
                End If
                fps_list.Cells(intUpdateRow, 23).Value = 0
                intUpdateRow = intUpdateRow + 1
            End While
            ' Commit happens only after every row has been updated without error.
            objTrn.Commit()
        Catch eX As Exception
            ' On an exception the transaction is rolled back and the error text is shown. Finally
            ' still closes the connection, but the Dispose and save notice below are skipped.
            objTrn.Rollback()
            MessageBox.Show(eX.Message)
            Exit Sub

        Finally
            If dataprocessor.State = ConnectionState.Open Then
                dataprocessor.Close()
            End If

        End Try

        dataprocessor.Dispose()

        ' Reached only after a successful commit; it passes 1000 and the text "Saved" to
        ' sWaitTime.
        sWaitTime(1000, "保存しました")
    End Sub

End Class
