' Lists customers of the current company that share duplicate values and merges the chosen
' duplicates into one kept record. ue_query builds a SELECT from the caller-filled arrays
' aryMulti, aryValue and aryGroup, fills gvUnify with one row per customer, and loads the first
' row into Uct_cust_main1 for editing. Grid column 0 marks the single merge target and column 1
' marks rows taking part; ButtonClicked keeps column 0 exclusive. cb_memo copies memos from the
' chosen source rows into the detail control. cb_exe saves that control, then in one transaction
' repoints every related table from each source id to the target, deletes the source customer, and
' re-runs the query.
Option Explicit On
Option Strict Off
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class Frm_nayose_detail
    Implements cls.If_plugin

    ''' <summary>
    ''' Filled together with gs_selectforecolor by GetSelectionColor during Load; the background
    ''' colour is passed as the first argument.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color

    ''' <summary>
    ''' SQL condition fragments joined with AND inside the duplicate-check subquery. Nothing else in
    ''' that subquery refers to the outer alias O, so any link to the listed row has to come from
    ''' these fragments or from aryValue. The arrays must be filled before the form loads, because
    ''' Load runs the query at once.
    ''' </summary>
    Public aryMulti As String()
    ''' <summary>
    ''' Column list used both for GROUP BY in the subquery and for ORDER BY in the outer query, so
    ''' customers sharing those values are grouped and also listed next to each other.
    ''' </summary>
    Public aryGroup As String()
    ''' <summary>
    ''' Further SQL condition fragments, appended with AND after the aryMulti conditions in the
    ''' subquery.
    ''' </summary>
    Public aryValue As String()

    ''' <summary>
    ''' Customer number of the record shown in Uct_cust_main1. It is set from grid column 15 when
    ''' the first row loads and again when a target is picked, and cb_exe saves the control under
    ''' this id.
    ''' </summary>
    Private il_id As Long = 0

    ''' <summary>
    ''' Exposes the shared ClsGloval object through the plugin interface.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' DirectCast raises InvalidCastException when val is not a Cls_GlovalValiable, so the host
    ''' must pass exactly that type.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' The detail control receives ClsGloval before ue_query runs, because ue_query asks that
    ''' control to load the first listed customer.
    ''' </summary>
    Private Sub Frm_nayose_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '画面サイズ変更許可
        '-------------------------------------------------------------
        If ClsGloval.gs_zoom Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        '-------------------------------------------------------------

        '画面を最大化
        '-------------------------------------------------------------
        Me.WindowState = FormWindowState.Maximized
        '-------------------------------------------------------------

        '選択した場合の色を設定（背景）
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        'お客様情報のeventをセット
        Uct_cust_main1.ue_clsGlobal(ClsGloval)
        ue_query()
    End Sub

    ''' <summary>
    ''' Clears and refills gvUnify from the duplicate query. As a side effect it resets il_id and
    ''' reloads Uct_cust_main1 with the first row, so calling it again (as cb_exe does) discards any
    ''' target choice made in the grid.
    ''' </summary>
    Private Sub ue_query()
        Dim sql As String
        Dim ds As New DataSet

        sql = "SELECT "
        sql = sql & "O.[Customer_id] AS お客様番号, O.[Customer_name] AS お客様名, " & vbCrLf
        sql = sql & "O.[Customer_kana] AS お客様ｶﾅ, O.[Customer_zip] AS 郵便番号, O.[Customer_add1] AS 県, " & vbCrLf
        sql = sql & "O.[Customer_add2] AS 住所1, O.[Customer_add3] AS 住所2, O.[Customer_name2] AS 会社様方, " & vbCrLf
        sql = sql & "O.[Customer_tel] AS 電話番号, O.[Customer_fax] AS FAX番号, O.[Customer_keitai] AS 携帯番号, " & vbCrLf
        sql = sql & "O.[send_flg] AS 依頼主区分, O.[receive_flg] AS 届け先区分, O.[seikyu_flg] AS 請求先区分, " & vbCrLf
        sql = sql & "O.[company_cd] AS 会社ＣＤ,dmejectflg as DM拒否, non_search_flg as 検索対象外, O.cust_memo, O.cust_memo2, O.priority_comment " & vbCrLf
        sql = sql & "FROM customer O " & vbCrLf
        ' EXISTS keeps an outer row when the subquery finds at least one grouped set of two or
        ' more matching rows. If the fragments do not tie the subquery to O, every company row
        ' passes as soon as any duplicate group exists.
        sql = sql & " WHERE EXISTS " & vbCrLf
        sql = sql & " (SELECT 1 FROM customer " & vbCrLf
        ' The company filter is applied both here and on the outer row, so rows from other
        ' companies are never counted as duplicates and are never listed.
        sql = sql & " WHERE company_cd = '" & ClsGloval.gs_company & "' AND" & vbCrLf
        sql = sql & " " & Join(aryMulti, " AND ") & vbCrLf
        sql = sql & " AND " & Join(aryValue, " AND ") & vbCrLf
        ' HAVING COUNT(*)>=2 drops values that occur only once. For example, two customers with
        ' the same grouped phone number form a group of 2 and pass; a unique number gives 1 and is
        ' excluded.
        sql = sql & " GROUP BY " & Join(aryGroup, ",") & " HAVING COUNT(*)>=2)" & vbCrLf
        sql = sql & " AND O.company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
        ' The group columns have no alias here, so they resolve against O in the outer query.
        sql = sql & " ORDER BY " & Join(aryGroup, ",")


        ' On failure the statement text is shown and the grid keeps whatever it held before.
        If MySqlSelect(sql, ds, True) = False Then
            MessageBox.Show("検索処理に失敗しました。" & vbCrLf & sql)
            Exit Sub
        End If

        'ｽﾌﾟﾚｯﾄﾞの行数
        gvUnify.RowCount = 0
        ' Grid row index, advanced once per result row, so grid row n always holds result row n.
        Dim rowNo As Integer = 0

        For Each dr As DataRow In ds.Tables(0).Rows
            gvUnify.AddRows(rowNo, 1)

            ' Customers flagged as excluded from search ("1") are tinted light green; every other
            ' row gets the default colour reset explicitly.
            If BlankCheckValue(dr("検索対象外"), TypeS.Str).ToString = "1" Then
                gvUnify.Rows(rowNo).BackColor = Color.LightGreen
            Else
                gvUnify.Rows(rowNo).ResetBackColor()
            End If

            ' Columns 2 to 11 take the text fields and columns 12 to 14 take checkboxes that are
            ' True only when the flag is the string "1". Column 15 holds the customer number used
            ' by every later step, and columns 17 to 19 hold the memo fields read by cb_memo.
            gvUnify.Cells(rowNo, 2).Value = BlankCheckValue(dr("お客様名"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 3).Value = BlankCheckValue(dr("お客様ｶﾅ"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 4).Value = BlankCheckValue(dr("郵便番号"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 5).Value = BlankCheckValue(dr("県"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 6).Value = BlankCheckValue(dr("住所1"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 7).Value = BlankCheckValue(dr("住所2"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 8).Value = BlankCheckValue(dr("会社様方"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 9).Value = BlankCheckValue(dr("電話番号"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 10).Value = BlankCheckValue(dr("FAX番号"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 11).Value = BlankCheckValue(dr("携帯番号"), TypeS.Str).ToString
            If BlankCheckValue(dr("依頼主区分"), TypeS.Str).ToString = "1" Then
                gvUnify.Cells(rowNo, 12).Value = True
            Else
                gvUnify.Cells(rowNo, 12).Value = False
            End If
            If BlankCheckValue(dr("届け先区分"), TypeS.Str).ToString = "1" Then
                gvUnify.Cells(rowNo, 13).Value = True
            Else
                gvUnify.Cells(rowNo, 13).Value = False
            End If
            If BlankCheckValue(dr("請求先区分"), TypeS.Str).ToString = "1" Then
                gvUnify.Cells(rowNo, 14).Value = True
            Else
                gvUnify.Cells(rowNo, 14).Value = False
            End If
            gvUnify.Cells(rowNo, 15).Value = BlankCheckValue(dr("お客様番号"), TypeS.Str).ToString
            ' The company code comes from ClsGloval rather than the result row; both are equal
            ' because the query filters on it.
            gvUnify.Cells(rowNo, 16).Value = BlankCheckValue(ClsGloval.gs_company, TypeS.Str).ToString

            gvUnify.Cells(rowNo, 17).Value = BlankCheckValue(dr("cust_memo"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 18).Value = BlankCheckValue(dr("cust_memo2"), TypeS.Str).ToString
            gvUnify.Cells(rowNo, 19).Value = BlankCheckValue(dr("priority_comment"), TypeS.Str).ToString


            ' Every listed row starts included (column 1), and only row 0 starts as the target
            ' (column 0). With three results, row 0 becomes the target and rows 1 and 2 become
            ' sources until the user changes the ticks.
            gvUnify.Cells(rowNo, 1).Value = True
            If rowNo = 0 Then
                gvUnify.Cells(rowNo, 0).Value = True
                ' The cell value is converted implicitly to Long, which Option Strict Off allows;
                ' a non-numeric customer number would raise an error here.
                il_id = gvUnify.Cells(0, 15).Value
                Uct_cust_main1.ue_query(il_id)
            Else
                gvUnify.Cells(rowNo, 0).Value = False
            End If
            rowNo += 1
        Next
        ' The grid now holds copies of the values, so the DataSet is no longer needed.
        ds.Dispose()


    End Sub

    ''' <summary>
    ''' Keeps the target column single-choice. The handler acts only when the clicked cell is now
    ''' checked; unticking the only target leaves none, which cb_exe later reports.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        Select Case e.Column
            Case 0
                ' Example: row 0 is the target and the user ticks row 2. The loop clears row 0,
                ' il_id becomes row 2's customer number, and the detail control reloads with that
                ' customer.
                If gvUnify.Cells(e.Row, e.Column).Value Then
                    For i As Integer = 0 To gvUnify.RowCount - 1
                        If i <> e.Row And gvUnify.Cells(i, 0).Value = True Then
                            gvUnify.Cells(i, 0).Value = False
                        End If
                    Next

                    il_id = gvUnify.Cells(e.Row, 15).Value
                    Uct_cust_main1.ue_query(il_id)
                End If
        End Select

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Lets the user choose which memo kinds to carry over, then collects them from the rows being
    ''' merged away. The target row (column 0) and unticked rows (column 1 off) are skipped.
    ''' </summary>
    Private Sub cb_memo_Click(sender As Object, e As EventArgs) Handles cb_memo.Click
        Dim flag As New Frm_memo


        flag.ShowDialog()

        ' ib_rt False means the dialog was cancelled; nothing is collected and the dialog is
        ' disposed before leaving.
        If flag.ib_rt = False Then
            flag.Dispose()
            Exit Sub
        End If


        Dim as_memo1_str As String = ""
        Dim as_memo2_str As String = ""
        Dim as_priority_str As String = ""

        For ll_i As Integer = 0 To gvUnify.RowCount - 1
            If gvUnify.Cells(ll_i, 0).Value Then
                Continue For
            End If

            If gvUnify.Cells(ll_i, 1).Value Then

                '重複行でmemo1に記載がある場合
                If flag.ib_memo1 Then
                    '名寄せ先のmemo1が空でない場合で、nullでもmemo1も空でない場合
                    If BlankCheckValue(gvUnify.Cells(ll_i, 17).Value, TypeS.Str).ToString <> "" Then
                        ' Each non-empty value is prefixed with a line break, so the result always
                        ' starts with one. Rows holding "A" and "B" give CRLF & "A" & CRLF & "B".
                        as_memo1_str = as_memo1_str & vbCrLf & BlankCheckValue(gvUnify.Cells(ll_i, 17).Value, TypeS.Str).ToString
                    End If
                End If

                '重複行でmemo2に記載がある場合
                If flag.ib_memo2 Then
                    '名寄せ先のmemo2が空でない場合で、nullでもmemo2も空でない場合
                    If BlankCheckValue(gvUnify.Cells(ll_i, 18).Value, TypeS.Str).ToString <> "" Then
                        as_memo2_str = as_memo2_str & vbCrLf & BlankCheckValue(gvUnify.Cells(ll_i, 18).Value, TypeS.Str).ToString
                    End If
                End If

                '重複行で重要度に記載がある場合
                If flag.ib_priority Then
                    '名寄せ先の重要度が空でない場合で、nullでも重要度も空でない場合
                    If BlankCheckValue(gvUnify.Cells(ll_i, 19).Value, TypeS.Str).ToString <> "" Then
                        as_priority_str = as_priority_str & vbCrLf & BlankCheckValue(gvUnify.Cells(ll_i, 19).Value, TypeS.Str).ToString
                    End If
                End If

            End If
        Next

        ' Setters run only when something was collected, so a memo kind with no source text leaves
        ' the control's field untouched.
        If as_memo1_str <> "" Then
            Uct_cust_main1.Txt_Set_memo1(as_memo1_str)
        End If

        If as_memo2_str <> "" Then
            Uct_cust_main1.Txt_Set_memo2(as_memo2_str)
        End If

        If as_priority_str <> "" Then
            Uct_cust_main1.Txt_Set_priority_comment(as_priority_str)
        End If
        flag.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the merge. The detail control is validated and saved under il_id first, outside the
    ''' transaction below, so that save stays in place even when the merge later stops or rolls
    ''' back.
    ''' </summary>
    Private Sub cb_exe_Click(sender As Object, e As EventArgs) Handles cb_exe.Click

        Dim oTransaction As OleDb.OleDbTransaction

        If Uct_cust_main1.ue_preupdate = False Then
            Exit Sub
        End If

        If Uct_cust_main1.ue_update(il_id) = False Then
            Exit Sub
        End If

        ' -1 means no source collected yet; ln_idx counts up as sources are found and afterwards
        ' holds the last index.
        Dim ln_idx As Integer = -1

        ' Declaring the upper bound as -1 creates a zero-length array that ReDim Preserve grows by
        ' one per source.
        Dim aryNayose(ln_idx) As String
        Dim [aryNayoseTo] As String = ""

        ' The row ticked in column 0 supplies the target id; if several were ticked, the last one
        ' wins. Rows ticked only in column 1 become sources, so the target is never merged into
        ' itself.
        For i As Integer = 0 To gvUnify.RowCount - 1
            If gvUnify.Cells(i, 0).Value Then
                [aryNayoseTo] = gvUnify.Cells(i, 15).Value
            Else
                If gvUnify.Cells(i, 1).Value Then
                    ln_idx = ln_idx + 1
                    ReDim Preserve aryNayose(ln_idx)
                    aryNayose(ln_idx) = gvUnify.Cells(i, 15).Value
                End If
            End If
        Next


        If ln_idx = -1 Then
            MessageBox.Show("名寄せ対象を1人以上選んでください。")
            Exit Sub
        End If

        If [aryNayoseTo] = "" Then
            MessageBox.Show("名寄せ先を選んでください。")
            Exit Sub
        End If

        Dim conNayose As New OleDb.OleDbConnection

        ' MSSSqlConnect prepares the connection; on False the merge stops before any transaction
        ' starts.
        If MSSSqlConnect(conNayose, True) = False Then Exit Sub


        conNayose.Open()

        'トランザクションの開始
        oTransaction = conNayose.BeginTransaction()

        ' Declared outside the Try so the Catch block can show the statement that was running when
        ' the error occurred.
        Dim sql As String = ""

        Try

            ' Each source id goes through the full sequence of updates and then its delete. All
            ' sources share one transaction, so a failure at any step rolls back earlier sources
            ' as well.
            For l As Long = 0 To aryNayose.Length - 1

                '組み合わせテーブル　収容　名寄せ元
                '--------------------------------------------
                sql = "Update [Combination]" & vbCrLf
                sql = sql & "set Irainin_id =  " & [aryNayoseTo] & " " & vbCrLf
                sql = sql & "wHERE Todoke_id iN (" & vbCrLf
                sql = sql & "SELECT [Todoke_id]" & vbCrLf
                sql = sql & "  FROM [Combination]" & vbCrLf
                sql = sql & "  Where Irainin_id in (  " & aryNayose(l) & " ,  " & [aryNayoseTo] & "  ) and company_cd = '" & ClsGloval.gs_company & "'" & vbCrLf
                sql = sql & "  Group by [Todoke_id]" & vbCrLf
                sql = sql & "      ,case Irainin_id when  " & aryNayose(l) & "  then  " & [aryNayoseTo] & "  else Irainin_id end" & vbCrLf
                sql = sql & "      ,[company_cd]" & vbCrLf
                sql = sql & "Having Count(*) < 2 ) And" & vbCrLf
                sql = sql & "Irainin_id =  " & aryNayose(l) & " And company_cd = '" & ClsGloval.gs_company & "' "

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("組み合わせテーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '--------------------------------------------

                '組み合わせテーブル　収容　名寄せ元
                '--------------------------------------------
                sql = "Update [Combination]" & vbCrLf
                ' Same collision rule with the roles swapped: delivery links move to the target
                ' unless the target already has a row for the same requester.
                sql = sql & "set Todoke_id =  " & [aryNayoseTo] & " " & vbCrLf
                sql = sql & "wHERE Irainin_id iN (" & vbCrLf
                sql = sql & "SELECT [Irainin_id]" & vbCrLf
                sql = sql & "  FROM [Combination]" & vbCrLf
                sql = sql & "  Where Todoke_id in (  " & aryNayose(l) & " ,  " & [aryNayoseTo] & "  ) and company_cd = '" & ClsGloval.gs_company & "'" & vbCrLf
                sql = sql & "  Group by [Irainin_id]" & vbCrLf
                sql = sql & "      ,case Todoke_id when  " & aryNayose(l) & "  then  " & [aryNayoseTo] & "  else Todoke_id end" & vbCrLf
                sql = sql & "      ,[company_cd]" & vbCrLf
                sql = sql & "Having Count(*) < 2 ) And" & vbCrLf
                sql = sql & "Todoke_id =  " & aryNayose(l) & " And company_cd = '" & ClsGloval.gs_company & "' "

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("組み合わせテーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------------

                'お客様テーブル　set　名寄せ元
                'お客様テーブル　update　名寄せ先
                '-------------------------------------------
                sql = "UPDATE Customer SET setai_cd = " & [aryNayoseTo] & " WHERE setai_cd = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                ' Customers whose setai_cd pointed at the source now point at the target. Like
                ' every step, a False result rolls back all sources processed so far and leaves
                ' the form.
                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("顧客テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------

                '対応内容　set　名寄せ元
                '-------------------------------------------
                sql = "UPDATE t_taiou_naiyo SET Customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                ' Support-history rows are moved without a collision check, because a customer can
                ' own any number of them.
                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("対応情報テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------

                '注文ヘッダテーブル　set　名寄せ元
                '-------------------------------------------
                sql = "UPDATE BUY SET customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                ' BUY references the customer in two columns, customer_id and seikyu_cd, so each
                ' column gets its own update.
                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("注文ヘッダテーブルの更新に失敗しました。")
                    Exit Sub
                End If

                sql = "UPDATE BUY SET seikyu_cd = " & [aryNayoseTo] & " WHERE seikyu_cd = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("注文ヘッダテーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------


                '注文明細テーブル　set　名寄せ元
                '-------------------------------------------
                sql = "UPDATE BUY_DETAIL SET customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("注文明細テーブルの更新に失敗しました。")
                    Exit Sub
                End If


                '請求テーブル set 名寄せ元
                '-------------------------------------------
                sql = "UPDATE T_SEIKYU SET seikyu_cd = " & [aryNayoseTo] & " WHERE seikyu_cd = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("請求テーブルの更新に失敗しました。")
                    Exit Sub
                End If

                '添付ファイルテーブルset 名寄せ元
                '-------------------------------------------
                sql = "UPDATE cust_document SET Customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("添付ファイルテーブルの更新に失敗しました。")
                    Exit Sub
                End If


                '得意先単価テーブル　収容　名寄せ元
                '--------------------------------------------
                sql = "Update [m_cust_tanka]" & vbCrLf
                ' Customer price rows follow the Combination rule, keyed by syohin_cd. When both
                ' source and target already have a price for the same product, the source's row is
                ' not moved and keeps the source id.
                sql = sql & "set Customer_id =  " & [aryNayoseTo] & " " & vbCrLf
                sql = sql & "wHERE syohin_cd iN (" & vbCrLf
                sql = sql & "SELECT [syohin_cd]" & vbCrLf
                sql = sql & "  FROM [m_cust_tanka]" & vbCrLf
                sql = sql & "  Where Customer_id in (  " & aryNayose(l) & " ,  " & [aryNayoseTo] & "  ) and company_cd = '" & ClsGloval.gs_company & "'" & vbCrLf
                sql = sql & "  Group by [syohin_cd]" & vbCrLf
                sql = sql & "      ,case Customer_id when  " & aryNayose(l) & "  then  " & [aryNayoseTo] & "  else Customer_id end" & vbCrLf
                sql = sql & "      ,[company_cd]" & vbCrLf
                sql = sql & "Having Count(*) < 2 ) And" & vbCrLf
                sql = sql & "Customer_id =  " & aryNayose(l) & " And company_cd = '" & ClsGloval.gs_company & "' "

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("得意先単価テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '--------------------------------------------

                '頒布会テーブル　収容　名寄せ元
                '--------------------------------------------
                sql = "Update [m_hanpukai]" & vbCrLf
                ' Same rule for m_hanpukai, keyed by meibo_id: an entry is moved only when the
                ' target has no row for the same meibo_id.
                sql = sql & "set Customer_id =  " & [aryNayoseTo] & " " & vbCrLf
                sql = sql & "wHERE meibo_id iN (" & vbCrLf
                sql = sql & "SELECT [meibo_id]" & vbCrLf
                sql = sql & "  FROM [m_hanpukai]" & vbCrLf
                sql = sql & "  Where Customer_id in (  " & aryNayose(l) & " ,  " & [aryNayoseTo] & "  ) and company_cd = '" & ClsGloval.gs_company & "'" & vbCrLf
                sql = sql & "  Group by [meibo_id]" & vbCrLf
                sql = sql & "      ,case Customer_id when  " & aryNayose(l) & "  then  " & [aryNayoseTo] & "  else Customer_id end" & vbCrLf
                sql = sql & "      ,[company_cd]" & vbCrLf
                sql = sql & "Having Count(*) < 2 ) And" & vbCrLf
                sql = sql & "Customer_id =  " & aryNayose(l) & " And company_cd = '" & ClsGloval.gs_company & "' "

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("頒布会テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '--------------------------------------------

                '受注テーブル　set　名寄せ元
                '受注テーブル　update　名寄せ先
                '-------------------------------------------
                sql = "UPDATE t_jutyu_h SET Customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("受注テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------

                '見積もりテーブル　set　名寄せ元
                '見積もりテーブル　update　名寄せ先
                '-------------------------------------------
                sql = "UPDATE t_mitumori_h SET Customer_id = " & [aryNayoseTo] & " WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("見積もりテーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------

                '予約テーブル　set　名寄せ元
                '-------------------------------------------
                sql = "UPDATE t_reservation SET seikyu_id = " & [aryNayoseTo] & " WHERE seikyu_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("予約テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------
                sql = "UPDATE t_reservation SET irai_id = " & [aryNayoseTo] & " WHERE irai_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("予約テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------
                sql = "UPDATE t_reservation SET todoke_id = " & [aryNayoseTo] & " WHERE todoke_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("予約テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------

                'お客様テーブル　delete　名寄せ元
                '-------------------------------------------
                sql = "DELETE Customer WHERE Customer_id = " & aryNayose(l) & " and company_cd = '" & ClsGloval.gs_company & "'"

                ' The delete runs last for each source, after every reference the steps above
                ' could move. Rows held back by the collision rules still carry the source id
                ' after the delete.
                If MySqlUpdateTransaction(sql, conNayose, oTransaction, True) = False Then
                    oTransaction.Rollback()
                    MessageBox.Show("お客様テーブルの更新に失敗しました。")
                    Exit Sub
                End If
                '-------------------------------------------


            Next

            ' Committed only once every source has passed every step.
            oTransaction.Commit()

        Catch ex As Exception
            ' Any exception rolls back all work and shows the error together with the last
            ' statement built.
            oTransaction.Rollback()
            MessageBox.Show("処理に失敗しました。" & vbCrLf & ex.Message & vbCrLf & sql)
            Exit Sub
        Finally
            ' Finally also runs on the Exit Sub paths inside the Try, so the connection is closed
            ' on every exit.
            If conNayose.State = ConnectionState.Open Then
                conNayose.Close()
            End If

        End Try

        conNayose.Dispose()

        ' After the message, the list is reloaded: merged sources are gone, and the first
        ' remaining row becomes the new target and detail record.
        Call sWaitTime(1000, "保存しました")
        ue_query()

    End Sub

End Class
