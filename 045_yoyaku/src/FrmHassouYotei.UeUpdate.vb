' Saves the edits made in the grid fps_list back to the Buy and Buy_detail tables, and handles the
' grid events that mark rows as edited. The checkbox, color, calendar and cell-change handlers
' each write 1 into column 24 of a row and set mod_flg. ue_update later visits only the rows
' holding that 1. All writes of one save run in a single transaction on one connection, so a
' failure on any row rolls back the rows already written. After a commit the flags and mod_flg are
' reset and the grid and parent are requeried, while detail_dataset keeps the last picked day in
' idt_date for the checkbox column to reuse.
Imports cls.Cls_Str
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports GlovalValiable


Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Frm_kiboの管理

    '------------------------------------
    'データ更新
    '------------------------------------
    Private Function ue_update() As Boolean
        'データ更新
        Dim sql_str As String
        ' Returns True when there is nothing to save or after a successful commit, and False when
        ' validation, connection or any statement fails; on failure the column 24 flags and
        ' mod_flg stay set, so the user can retry.
        Dim cnn As OleDbConnection
        Dim pgf As cmn.progressform
        Dim sql_delstr As String

        Dim transA As OleDbTransaction
        Dim loop_cnt As Integer
        ' Collects the indexes of rows written inside the loop so they can be handled after the
        ' Try block has committed.
        Dim saved_rows As New System.Collections.Generic.List(Of Integer)


        ' Together with the company code, the slip number (column 21), registration date (column
        ' 22, compared as yyyy/MM/dd only) and detail row (column 25) form the keys of every
        ' statement below.
        Dim c_t_date As DateTime
        Dim denpyou_no As Long
        Dim ro_no As Long

        '更新
        'Denno,den_toroku_dt,Row_NO

        If fps_list.RowCount <= 0 Then
            ' An empty grid counts as success: True is returned without opening a connection.
            MessageBox.Show("保存の対象となるデータはありません。")
            Return True
        End If

        ' ue_preupdate runs before any connection is made; a False result aborts with nothing
        ' written.
        If ue_preupdate() = False Then
            Return False
        End If

        '2015/01/09 ↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
        sql_delstr = ""
        '2015/01/09 ↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑

        sql_str = ""
        Dim st_sql As String
        cnn = New OleDbConnection
        ' A False result from MSSSqlConnect ends the save before the connection is opened.
        If MSSSqlConnect(cnn, True) = False Then
            Return False
        End If
        Try
            cnn.Open()
        Catch ex As Exception
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        pgf = New cmn.progressform
        ' The bar runs from 0 to RowCount-1 so loop_cnt can be assigned as its Value directly;
        ' RowCount is at least 1 here because of the earlier check.
        pgf.Pgbar.Maximum = fps_list.RowCount - 1
        pgf.Pgbar.Minimum = 0
        pgf.is_syori = "データを更新中..."
        pgf.Show()
        pgf.Refresh()
        Application.DoEvents()

        ' One transaction covers every row; the product lookups below also receive transA, so they
        ' read on the same connection inside it.
        transA = cnn.BeginTransaction

        Try
            ' Only rows whose column 24 equals 1 are written; the other rows just advance the
            ' progress bar.
            For loop_cnt = 0 To fps_list.RowCount - 1
                sql_str = ""

                '更新するデータのみ更新
                If (fps_list.Cells(loop_cnt, 24).Value.ToString = 1) Then
                    '更新日時取得
                    denpyou_no = Convert.ToInt64(fps_list.Cells(loop_cnt, 21).Value)
                    c_t_date = Convert.ToDateTime(fps_list.Cells(loop_cnt, 22).Value)
                    ' One timestamp per row is written as koshin_dt to both Buy and the Buy_detail
                    ' row, so both carry the same update time.
                    st_sql = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

                    '買上テーブルのカラー設定書き込み
                    Dim color As String
                    ' Column 26 holds the HTML color text set by the color button; single quotes
                    ' are doubled before it is embedded in the literal.
                    color = fps_list.Cells(loop_cnt, 26).Value.ToString
                    sql_str = " Update Buy "
                    sql_str = sql_str & " SET color_number = '" & Replace(color, "'", "''") & "', "
                    sql_str = sql_str & " koshin_dt = '" & st_sql & "' "
                    ' Buy is matched by slip number, registration date and company, not by detail
                    ' row, so this sets the color for the whole slip.
                    sql_str = sql_str & " WHERE ( Buy.Denno = " & denpyou_no.ToString & " ) AND  "
                    sql_str = sql_str & " ( Buy.den_toroku_dt = '" & c_t_date.ToString("yyyy/MM/dd") & "' ) AND  "
                    sql_str = sql_str & " ( Buy.company_cd = '" & ClsGloval.gs_company & "' )   ;"
                    ' On failure the transaction is rolled back, the connection and progress form
                    ' are closed and False is returned; the Finally block below also runs on this
                    ' Return.
                    If MySqlUpdateTransaction(sql_str, cnn, transA, True) = False Then
                        transA.Rollback()
                        If cnn.State = ConnectionState.Open Then
                            cnn.Close()
                        End If
                        pgf.Close()
                        pgf.Dispose()
                        MessageBox.Show("更新に失敗しました。")
                        Return False
                    End If


                    'Buy_detail row_no取得
                    ro_no = Convert.ToInt64(fps_list.Cells(loop_cnt, 25).Value)

                    Dim is_hassoubi As String
                    Dim is_kiboJikan As String
                    Dim is_kiboshuka_jkn As String
                    Dim il_syohin_su1 As Long
                    Dim il_syohin_su2 As Long
                    Dim il_syohin_su3 As Long
                    Dim il_syohin_tan1 As Decimal
                    Dim il_syohin_tan2 As Decimal
                    Dim il_syohin_tan3 As Decimal
                    Dim is_kumiawase_flg1 As String
                    Dim is_kumiawase_flg2 As String
                    Dim is_kumiawase_flg3 As String
                    Dim is_syohin1 As String
                    Dim is_syohin2 As String
                    Dim is_syohin3 As String
                    Dim is_syohin_name1 As String
                    Dim is_syohin_name2 As String
                    Dim is_syohin_name3 As String
                    Dim il_syohin_amount1 As Long
                    Dim il_syohin_amount2 As Long
                    Dim il_syohin_amount3 As Long
                    Dim is_kouhyouji1 As String
                    Dim is_kouhyouji2 As String
                    Dim is_kouhyouji3 As String

                    'cls_syohin使用し、単価計算使用
                    Dim cls_syohin As cls.Cls_syohin

                    '更新データ初期設定
                    is_hassoubi = ""
                    ' These defaults mean that a slot left blank in the grid yields id "", price
                    ' 0, amount 0 and flags "0" if that slot is written.
                    is_kiboJikan = ""
                    is_syohin1 = ""
                    is_syohin2 = ""
                    is_syohin3 = ""
                    il_syohin_su1 = 0
                    il_syohin_su2 = 0
                    il_syohin_su3 = 0
                    il_syohin_tan1 = 0.0
                    il_syohin_tan2 = 0.0
                    il_syohin_tan3 = 0.0
                    is_kouhyouji1 = "0"
                    is_kouhyouji2 = "0"
                    is_kouhyouji3 = "0"
                    is_syohin_name1 = ""
                    is_syohin_name2 = ""
                    is_syohin_name3 = ""
                    il_syohin_amount1 = 0
                    il_syohin_amount2 = 0
                    il_syohin_amount3 = 0
                    is_kumiawase_flg1 = "0"
                    is_kumiawase_flg2 = "0"
                    is_kumiawase_flg3 = "0"

                    Try
                        ' Column 4 becomes a quoted date literal with a trailing space, or the
                        ' bare keyword NULL when the value cannot be converted; an empty cell
                        ' converts to 0001/01/01 instead and is handled further down.
                        is_hassoubi = "'" & Convert.ToDateTime(fps_list.Cells(loop_cnt, 4).Value).ToString("yyyy/MM/dd") & "' "
                    Catch ex As Exception
                        is_hassoubi = "NULL"
                    End Try

                    ' Column 6 passes through BlankCheckValue as a string: an empty result writes
                    ' NULL, otherwise the text is quoted with its single quotes doubled.
                    If BlankCheckValue(fps_list.Cells(loop_cnt, 6).Value, TypeS.Str).ToString = "" Then
                        is_kiboJikan = "NULL"
                    Else
                        is_kiboJikan = "'" & Replace(BlankCheckValue(fps_list.Cells(loop_cnt, 6).Value, TypeS.Str).ToString, "'", "''") & "' "
                    End If

                    ' Slot 1 is always looked up, even with an empty id, whereas slots 2 and 3 are
                    ' skipped when their id cell is Nothing or "".
                    is_syohin1 = fps_list.Cells(loop_cnt, 14).Value

                    Try
                        ' A quantity that cannot be converted becomes 0, which also makes the
                        ' amount 0.
                        il_syohin_su1 = Convert.ToInt64(fps_list.Cells(loop_cnt, 15).Value)
                    Catch ex As Exception
                        il_syohin_su1 = 0
                    End Try

                    '品番が仮登録商品はすべて更新
                    cls_syohin = New cls.Cls_syohin

                    '商品名称取得
                    Call cls_syohin.SearchKeySyohin(is_syohin1, ClsGloval.gs_company, cnn, transA)
                    ' Price, name, syoflg and kumiawase_flg are read from cls_syohin after
                    ' SearchKeySyohin has run for this id and company inside transA; each slot
                    ' uses a fresh instance that is disposed after reading.
                    il_syohin_tan1 = cls_syohin.syohintanka
                    is_syohin_name1 = cls_syohin.syohinname
                    is_kouhyouji1 = cls_syohin.syoflg
                    ' Convert.ToInt64 rounds a Decimal half to even: 2 × 100.25 = 200.5 gives 200,
                    ' while 3 × 100.5 = 301.5 gives 302.
                    il_syohin_amount1 = Convert.ToInt64(il_syohin_su1 * il_syohin_tan1)
                    is_kumiawase_flg1 = cls_syohin.kumiawase_flg
                    cls_syohin.Dispose()

                    ' Slot 2 uses columns 16 (id) and 17 (quantity) and is read only when the id
                    ' cell is neither Nothing nor "".
                    If fps_list.Cells(loop_cnt, 16).Value IsNot Nothing Then
                        If fps_list.Cells(loop_cnt, 16).Value.ToString = "" Then
                        Else
                            is_syohin2 = fps_list.Cells(loop_cnt, 16).Value
                            Try
                                il_syohin_su2 = Convert.ToInt64(fps_list.Cells(loop_cnt, 17).Value)
                            Catch ex As Exception
                                il_syohin_su2 = 0
                            End Try
                            cls_syohin = New cls.Cls_syohin
                            Call cls_syohin.SearchKeySyohin(is_syohin2, ClsGloval.gs_company, cnn, transA)
                            il_syohin_tan2 = cls_syohin.syohintanka
                            is_syohin_name2 = cls_syohin.syohinname
                            is_kouhyouji2 = cls_syohin.syoflg
                            il_syohin_amount2 = Convert.ToInt64(il_syohin_su2 * il_syohin_tan2)
                            is_kumiawase_flg2 = cls_syohin.kumiawase_flg
                            cls_syohin.Dispose()
                        End If
                    End If

                    ' Slot 3 uses columns 18 and 19 under the same rule.
                    If fps_list.Cells(loop_cnt, 18).Value IsNot Nothing Then
                        If fps_list.Cells(loop_cnt, 18).Value.ToString = "" Then
                        Else
                            is_syohin3 = fps_list.Cells(loop_cnt, 18).Value
                            Try
                                il_syohin_su3 = Convert.ToInt64(fps_list.Cells(loop_cnt, 19).Value)
                            Catch ex As Exception
                                il_syohin_su3 = 0
                            End Try
                            cls_syohin = New cls.Cls_syohin
                            Call cls_syohin.SearchKeySyohin(is_syohin3, ClsGloval.gs_company, cnn, transA)
                            il_syohin_tan3 = cls_syohin.syohintanka
                            is_syohin_name3 = cls_syohin.syohinname
                            is_kouhyouji3 = cls_syohin.syoflg
                            il_syohin_amount3 = Convert.ToInt64(il_syohin_su3 * il_syohin_tan3)
                            is_kumiawase_flg3 = cls_syohin.kumiawase_flg
                            cls_syohin.Dispose()
                        End If
                    End If


                    '出荷終了時間取得
                    Try
                        ' Column 2, the shipping date filled by the checkbox and calendar
                        ' handlers, is formatted the same way for yotei_dt.
                        is_kiboshuka_jkn = "'" & Convert.ToDateTime(fps_list.Cells(loop_cnt, 2).Value).ToString("yyyy/MM/dd") & "' "
                    Catch ex As Exception
                        is_kiboshuka_jkn = "NULL"
                    End Try

                    ' Convert.ToDateTime returns DateTime.MinValue for a Nothing cell, which
                    ' formats as '0001/01/01'; the trimmed literals are compared to that text so
                    ' empty cells are stored as NULL rather than as that date.
                    If is_kiboshuka_jkn.Trim = "'0001/01/01'" Then
                        is_kiboshuka_jkn = "NULL"
                    End If
                    If is_hassoubi.Trim = "'0001/01/01'" Then
                        is_hassoubi = "NULL"
                    End If

                    '詳細テーブル更新データ生成
                    sql_str = " Update Buy_detail "
                    ' The three date and time fields are always written; product fields are
                    ' appended only when they differ from the comparison values in columns 29 to
                    ' 34.
                    sql_str = sql_str & " SET yotei_dt = " & is_kiboshuka_jkn & ", "
                    sql_str = sql_str & "  kibo_jikan = " & is_kiboJikan & ", "
                    sql_str = sql_str & "  haitatsu_kibo_dt = " & is_hassoubi & ", "
                    ' st_flg records whether the slot's id or quantity changed, which decides
                    ' whether its amount is rewritten; it is reset before each slot.
                    Dim st_flg As Boolean
                    st_flg = False
                    ' If column 29 still equals the current id, the id, price, flag and name are
                    ' left alone. Example: column 29 holds A and column 14 now holds B, so B's id,
                    ' looked-up price, flag and name are written.
                    If BlankCheckValue(fps_list.Cells(loop_cnt, 29).Value, TypeS.Str).ToString = is_syohin1 Then
                    Else
                        sql_str = sql_str & "  syohin_id1 = '" & Replace(is_syohin1, "'", "''") & "', "
                        sql_str = sql_str & "  syohin_tanka1 = " & il_syohin_tan1.ToString & ", "
                        sql_str = sql_str & "  syo_flg1 = '" & is_kouhyouji1 & "', "
                        '2015/01/09 変更↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
                        sql_str = sql_str & "  syohin_name1 = '" & Replace(is_syohin_name1, "'", "''") & "', "
                        '2015/01/09 変更↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑

                        sql_delstr = "DELETE FROM Buy_detail_utiwake WHERE ( Denno = " & denpyou_no.ToString & " ) AND  "
                        ' When a slot's id changes, its Buy_detail_utiwake rows (kbn '1', '2' or
                        ' '3' for slots 1 to 3) for this slip, date and detail row are deleted at
                        ' once, before the Buy_detail update runs.
                        sql_delstr = sql_delstr & " ( den_toroku_dt = '" & c_t_date.ToString("yyyy/MM/dd") & "' ) AND  "
                        sql_delstr = sql_delstr & " ( row_no = " & ro_no.ToString & " ) AND  "
                        sql_delstr = sql_delstr & " ( company_cd = '" & ClsGloval.gs_company & "' ) and (kbn = '1')  ;"

                        If MySqlUpdateTransaction(sql_delstr, cnn, transA, True) = False Then
                            transA.Rollback()
                            If cnn.State = ConnectionState.Open Then
                                cnn.Close()
                            End If
                            pgf.Close()
                            pgf.Dispose()
                            MessageBox.Show("更新に失敗しました。")
                            Return False
                        End If
                        st_flg = True
                    End If
                    ' The quantity is compared after BlankCheckValue as a number. A changed
                    ' quantity alone rewrites syohin_su1 and syohin_amount1, and that amount uses
                    ' the price just looked up even though syohin_tanka1 is not rewritten.
                    If BlankCheckValue(fps_list.Cells(loop_cnt, 30).Value, TypeS.Num).ToString = il_syohin_su1 Then
                    Else
                        sql_str = sql_str & "  syohin_su1 = " & il_syohin_su1.ToString & ", "
                        st_flg = True
                    End If
                    ' The amount is written when either the id or the quantity of this slot
                    ' changed.
                    If st_flg = True Then
                        sql_str = sql_str & "  syohin_amount1 = " & il_syohin_amount1.ToString & ", "
                    End If


                    st_flg = False
                    ' Slot 2 repeats this with columns 31 and 32. When its grid id is blank,
                    ' is_syohin2 is "", so a non-empty column 31 causes id "", price 0 and name ""
                    ' to be written.
                    If BlankCheckValue(fps_list.Cells(loop_cnt, 31).Value, TypeS.Str).ToString = is_syohin2 Then
                    Else
                        sql_str = sql_str & "  syohin_id2 = '" & Replace(is_syohin2, "'", "''") & "', "
                        sql_str = sql_str & "  syohin_tanka2 = " & il_syohin_tan2.ToString & ", "
                        sql_str = sql_str & "  syo_flg2 = '" & is_kouhyouji2 & "', "
                        '2015/01/09変更 ↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
                        sql_str = sql_str & "  syohin_name2 = '" & Replace(is_syohin_name2, "'", "''") & "', "
                        '2015/01/09変更 ↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑

                        sql_delstr = "DELETE FROM Buy_detail_utiwake WHERE ( Denno = " & denpyou_no.ToString & " ) AND  "
                        sql_delstr = sql_delstr & " ( den_toroku_dt = '" & c_t_date.ToString("yyyy/MM/dd") & "' ) AND  "
                        sql_delstr = sql_delstr & " ( row_no = " & ro_no.ToString & " ) AND  "
                        sql_delstr = sql_delstr & " ( company_cd = '" & ClsGloval.gs_company & "' ) and (kbn = '2')  ;"

                        If MySqlUpdateTransaction(sql_delstr, cnn, transA, True) = False Then
                            transA.Rollback()
                            If cnn.State = ConnectionState.Open Then
                                cnn.Close()
                            End If
                            pgf.Close()
                            pgf.Dispose()
                            MessageBox.Show("更新に失敗しました。")
                            Return False
                        End If
                        st_flg = True
                    End If

                    If BlankCheckValue(fps_list.Cells(loop_cnt, 32).Value, TypeS.Num).ToString = il_syohin_su2 Then
                    Else
                        sql_str = sql_str & "  syohin_su2 = " & il_syohin_su2.ToString & ", "
                        st_flg = True
                    End If
                    If st_flg = True Then
                        sql_str = sql_str & "  syohin_amount2 = " & il_syohin_amount2.ToString & ", "
                    End If

                    st_flg = False
                    ' Slot 3 repeats this with columns 33 and 34.
                    If BlankCheckValue(fps_list.Cells(loop_cnt, 33).Value, TypeS.Str).ToString = is_syohin3 Then
                    Else
                        sql_str = sql_str & "  syohin_id3 = '" & Replace(is_syohin3, "'", "''") & "', "
                        sql_str = sql_str & "  syohin_tanka3 = " & il_syohin_tan3.ToString & ", "
                        sql_str = sql_str & "  Syo_flg3 = '" & is_kouhyouji3 & "', "
                        '2015/01/09変更 ↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
                        sql_str = sql_str & "  Syohin_name3 = '" & Replace(is_syohin_name3, "'", "''") & "', "
                        '2015/01/09変更 ↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑

                        sql_delstr = "DELETE FROM Buy_detail_utiwake WHERE ( Denno = " & denpyou_no.ToString & " ) AND  "
                        sql_delstr = sql_delstr & " ( den_toroku_dt = '" & c_t_date.ToString("yyyy/MM/dd") & "' ) AND  "
                        sql_delstr = sql_delstr & " ( row_no = " & ro_no.ToString & " ) AND  "
                        sql_delstr = sql_delstr & " ( company_cd = '" & ClsGloval.gs_company & "' ) and (kbn = '3')  ;"

                        If MySqlUpdateTransaction(sql_delstr, cnn, transA, True) = False Then
                            transA.Rollback()
                            If cnn.State = ConnectionState.Open Then
                                cnn.Close()
                            End If
                            pgf.Close()
                            pgf.Dispose()
                            MessageBox.Show("更新に失敗しました。")
                            Return False
                        End If
                        st_flg = True
                    End If

                    If BlankCheckValue(fps_list.Cells(loop_cnt, 34).Value, TypeS.Num).ToString = il_syohin_su3 Then
                    Else
                        sql_str = sql_str & "  syohin_su3 = " & il_syohin_su3.ToString & ", "
                        st_flg = True
                    End If
                    If st_flg = True Then
                        sql_str = sql_str & "  Syohin_amount3 = " & il_syohin_amount3.ToString & ", "
                    End If


                    ' koshin_dt comes last without a comma, which is why every clause appended
                    ' above ends with ", ".
                    sql_str = sql_str & " koshin_dt = '" & st_sql & "' "
                    ' Adding row_no to the slip keys limits the update to this one detail row.
                    sql_str = sql_str & " WHERE ( Buy_detail.Denno = " & denpyou_no.ToString & " ) AND  "
                    sql_str = sql_str & " ( Buy_detail.den_toroku_dt = '" & c_t_date.ToString("yyyy/MM/dd") & "' ) AND  "
                    sql_str = sql_str & " ( Buy_detail.row_no = " & ro_no.ToString & " ) AND  "
                    sql_str = sql_str & " ( Buy_detail.company_cd = '" & ClsGloval.gs_company & "' )   ;"

                    If MySqlUpdateTransaction(sql_str, cnn, transA, True) = False Then
                        transA.Rollback()
                        If cnn.State = ConnectionState.Open Then
                            cnn.Close()
                        End If
                        pgf.Close()
                        pgf.Dispose()
                        MessageBox.Show("更新に失敗しました。")
                        Return False
                    End If

                    ' The change flag of this row is cleared once the commit succeeds. Save only visits rows
                    ' whose column 24 is 1, so any edit path that does not set the flag is never
                    ' saved.
                    saved_rows.Add(loop_cnt)
                End If
                ' Progress advances for every row, flagged or not; the form is repainted and
                ' messages are pumped only on rows 0, 20, 40 and so on, to limit the overhead.
                pgf.Pgbar.Value = loop_cnt
                If loop_cnt Mod 20 = 0 Then
                    pgf.Refresh()
                    Application.DoEvents()
                End If
            Next

            ' The GoTo leaves the Try; the Finally block still runs first, so the connection and
            ' progress form are gone before the flags are reset.
            transA.Commit()
            GoTo end_syori

        Catch ex As Exception
            ' Any exception, such as a failed conversion of a cell, rolls back every row of this
            ' save and returns False.
            transA.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
            cnn.Dispose()
            pgf.Close()
            pgf.Dispose()
        End Try
end_syori:

        For Each saved_row As Integer In saved_rows
            fps_list.Cells(saved_row, 24).Value = 0
        Next
        ' mod_flg is cleared only on this path, so the unsaved state survives any failed save.
        mod_flg = False
        sWaitTime(1000, "保存しました")

        ' The grid is requeried and ParentQuery is raised so the parent view shows the saved
        ' values.
        Call ue_query()
        RaiseEvent ParentQuery()
        Return True
    End Function

    ''' <summary>
    ''' Dispatches by column: 0 is the checkbox, 1 the color button, and 3 and 5 open calendars for
    ''' columns 2 and 4; each path flags the row in column 24 and sets mod_flg.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column

                '日付選択（発送年月日）
            Case 0
                'チェックボックス
                If (ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' A Shift-click ticks every row from il_lastclickedrow to the clicked row
                    ' inclusive and gives each one idt_date. The anchor is not moved: with anchor
                    ' 3, clicking 7 sets rows 3 to 7, then clicking 1 counts down 3 to 1.
                    Dim insert_index As Integer
                    Dim row_cnt As Integer
                    insert_index = e.Row
                    '逆行
                    If il_lastclickedrow > insert_index Then
                        For row_cnt = il_lastclickedrow To insert_index Step -1
                            fps_list.Cells(row_cnt, 0).Value = True
                            fps_list.Cells(row_cnt, 2).Value = idt_date
                            fps_list.Cells(row_cnt, 24).Value = 1
                            mod_flg = True
                        Next row_cnt
                    Else
                        '正行
                        For row_cnt = il_lastclickedrow To insert_index
                            fps_list.Cells(row_cnt, 0).Value = True
                            fps_list.Cells(row_cnt, 2).Value = idt_date
                            fps_list.Cells(row_cnt, 24).Value = 1
                            mod_flg = True
                        Next row_cnt
                    End If
                Else
                    ' On a plain click, the checkbox value after the click decides whether column
                    ' 2 receives idt_date or is cleared; this row becomes the new Shift anchor.
                    If Convert.ToBoolean(fps_list.Cells(e.Row, 0).Value) Then
                        fps_list.Cells(e.Row, 2).Value = idt_date

                    Else
                        fps_list.Cells(e.Row, 2).Value = Nothing

                    End If
                    fps_list.Cells(e.Row, 24).Value = 1
                    mod_flg = True
                    il_lastclickedrow = e.Row
                End If
                '色選択
            Case 1

                Dim ref_color As String
                Dim row As Integer
                Dim tougou_denpyo_no As Long
                Dim tougou_denpyo_date As DateTime
                Dim check_denpyo_no As Long
                Dim check_denpyo_date As DateTime

                ref_color = fps_list.Cells(e.Row, 26).Value
                ' The chosen color is shown on the button and stored in column 26 as
                ' ColorTranslator.ToHtml text, which ue_update writes to Buy.color_number.
                Dim dlg1 As New ColorDialog()
                If dlg1.ShowDialog() = DialogResult.OK Then
                    'このまま終わる場合は、次に進む
                    'そうでない場合は、以下に同じ伝票番号を取得し、色替えを行う
                    Dim objButton01 As New ButtonCellType
                    With objButton01
                        .Text = "色選択"
                        .ShadowSize = 3           '影のサイズ指定(doubleタイプ)
                        .ButtonColor = dlg1.Color
                    End With

                    'セルタイプの設定
                    fps_list.Cells(e.Row, e.Column).CellType = objButton01
                    fps_list.Cells(e.Row, 26).Value = ColorTranslator.ToHtml(dlg1.Color)
                    '伝票番号
                    tougou_denpyo_no = fps_list.Cells(e.Row, 21).Value
                    tougou_denpyo_date = fps_list.Cells(e.Row, 22).Value

                    row = 0
                    For row = 0 To fps_list.RowCount - 1
                        check_denpyo_no = fps_list.Cells(row, 21).Value
                        check_denpyo_date = fps_list.Cells(row, 22).Value
                        If (tougou_denpyo_no = check_denpyo_no) And _
                           (tougou_denpyo_date = check_denpyo_date) Then
                            '色替え処理
                            Dim objButton As New ButtonCellType
                            With objButton
                                .Text = "色選択"
                                .ShadowSize = 3           '影のサイズ指定(doubleタイプ)
                                .ButtonColor = dlg1.Color
                            End With

                            'セルタイプの設定
                            fps_list.Cells(row, e.Column).CellType = objButton
                            fps_list.Cells(row, 26).Value = ColorTranslator.ToHtml(dlg1.Color)
                            ' Only the clicked row is flagged; ue_update writes the color to Buy
                            ' by slip key rather than by detail row.
                            fps_list.Cells(e.Row, 24).Value = 1

                        End If
                    Next row
                End If
                ' The row is flagged and mod_flg set even when the dialog is cancelled.
                fps_list.Cells(e.Row, 24).Value = 1
                mod_flg = True

                '出荷日選択（整理番号）
            Case 3

                'グリッド左上座標取得
                Dim p_tau As Rectangle

                ' Viewport 0,0 is used to locate column 2's cell in the clicked row; the calendar
                ' is placed one default row height below the cell's top, so it opens under the
                ' cell.
                p_tau = fp_list.GetCellRectangle(0, 0, e.Row, 2)

                Dim d_calendar As New cmn.Frm_Calendar
                'スプレッド表記箇所にカレンダを表示


                d_calendar.Location = fp_list.PointToScreen(New Point(p_tau.X, p_tau.Y + fps_list.Rows.Default.Height))
                ' An existing column 2 value preselects that day; an empty cell leaves the
                ' calendar at its own default.
                If fps_list.Cells(e.Row, 2).Value Is Nothing Then

                Else
                    d_calendar.idt_selectDate = Convert.ToDateTime(fps_list.Cells(e.Row, 2).Value)
                End If
                ' The calendar is modeless. Its callback writes to the row whose button opened
                ' it, even if another row is active when a day is picked.
                Dim cal_row As Integer = e.Row
                AddHandler d_calendar.Click_day, Sub(dt As DateTime) detail_dataset(dt, cal_row)
                d_calendar.Show()
                '希望納期（日付選択開始時間移動）
            Case 5

                Dim p_tau As Rectangle

                ' Case 5 does the same as case 3 for column 4, but the picked day goes through
                ' detail_dataset2, which also recomputes column 2.
                p_tau = fp_list.GetCellRectangle(0, 0, e.Row, 4)

                Dim d_calendar As New cmn.Frm_Calendar
                'スプレッド表記箇所にカレンダを表示


                d_calendar.Location = fp_list.PointToScreen(New Point(p_tau.X, p_tau.Y + fps_list.Rows.Default.Height))
                If fps_list.Cells(e.Row, 4).Value Is Nothing Then

                Else
                    d_calendar.idt_selectDate = Convert.ToDateTime(fps_list.Cells(e.Row, 4).Value)

                End If
                ' The row index is copied into a local so that the lambda keeps the row of the
                ' button that was pressed.
                Dim cal_row As Integer = e.Row
                AddHandler d_calendar.Click_day, Sub(dt As DateTime) detail_dataset2(dt, cal_row)


                d_calendar.Show()
        End Select


    End Sub
    ''' <summary>
    ''' Writes the picked day into column 2 as yyyy/MM/dd text and keeps it in idt_date, so later
    ''' checkbox ticks in column 0 reuse that date.
    ''' </summary>
    Private Sub detail_dataset(ByVal dt As DateTime, ByVal row As Integer)
        fps_list.Cells(row, 2).Value = dt.ToString("yyyy/MM/dd")
        idt_date = dt
        fps_list.Cells(row, 24).Value = 1

        mod_flg = True
    End Sub
    ''' <summary>
    ''' Writes the picked day into column 4, then derives column 2 as that day plus the day count
    ''' from GetSyoyoNissu for the column 28 value.
    ''' </summary>
    Private Sub detail_dataset2(ByVal dt As DateTime, ByVal row As Integer)
        fps_list.Cells(row, 4).Value = dt.ToString("yyyy/MM/dd")
        fps_list.Cells(row, 24).Value = 1

        '----20191011 -ST- 日付変更した時の出荷予定納期を計算
        Dim l_syohin_nissu As Long = 0
        Dim dtcalc As DateTime

        Try
            ' l_syohin_nissu starts at 0, so column 2 equals the picked day if the count stays 0;
            ' any exception leaves column 2 unchanged, yet the row stays flagged.
            GetSyoyoNissu((CStr(fps_list.Cells(row, 28).Value)), l_syohin_nissu, row)

            dtcalc = CDate(fps_list.Cells(row, 4).Value)
            ' Example: picking the 10th with a count of 3 puts the 13th in column 2, stored here
            ' as a DateTime rather than text; ue_update converts either form.
            fps_list.Cells(row, 2).Value = dtcalc.AddDays(l_syohin_nissu)

        Catch ex As Exception

        End Try
        '-----------------------------------------ED

        mod_flg = True
    End Sub

    ''' <summary>
    ''' Ignores header clicks, makes the clicked row active and, when frm_bikopre is open, passes it
    ''' columns 35 and 36 of that row and has it requery.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then

            '行ヘッダーの時
        Else

            If e.ColumnHeader = True Then
                '列ヘッダーの時
                Exit Sub
            End If
            fps_list.ActiveRowIndex = e.Row

            ' frm_bikopre may be unset or already closed; in either case the refresh is skipped.
            If (frm_bikopre Is Nothing) OrElse (frm_bikopre.IsDisposed = True) Then
            Else
                '希望便
                frm_bikopre.is_kibobiko = BlankCheckValue(fps_list.Cells(e.Row, 35).Value, TypeS.Str).ToString
                frm_bikopre.is_jikanbiko = BlankCheckValue(fps_list.Cells(e.Row, 36).Value, TypeS.Str).ToString
                frm_bikopre.ue_query()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does the same refresh as CellClick for the first row of the new selection range, so
    ''' selection changes not made by a cell click also update frm_bikopre.
    ''' </summary>
    Private Sub fp_list_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp_list.SelectionChanged
        If (frm_bikopre Is Nothing) OrElse (frm_bikopre.IsDisposed = True) Then
        Else
            '希望便
            frm_bikopre.is_kibobiko = BlankCheckValue(fps_list.Cells(e.Range.Row, 35).Value, TypeS.Str).ToString
            frm_bikopre.is_jikanbiko = BlankCheckValue(fps_list.Cells(e.Range.Row, 36).Value, TypeS.Str).ToString
            frm_bikopre.ue_query()
        End If
    End Sub

    ''' <summary>
    ''' Maps Enter with no modifier keys to SpreadActions.None in the map used while focus is inside
    ''' fp_list, so Enter does nothing in the grid.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim key As Keystroke
        Dim inputMap1 As InputMap

        'スプレッド入力時のEnterキー設定無効化
        inputMap1 = New InputMap
        inputMap1 = Me.fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        key = New Keystroke(Keys.Enter, Keys.None)
        '上書き更新を実行
        inputMap1.Put(key, SpreadActions.None)
    End Sub

    '2013/02/22 変更↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    Private Sub fp_list_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change

        ' Any committed cell edit flags its row and sets mod_flg, so typed changes reach ue_update
        ' as well as the button-driven ones.
        fps_list.Cells(e.Row, 24).Value = 1
        mod_flg = True
    End Sub
    '2013/02/22 変更↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
End Class
