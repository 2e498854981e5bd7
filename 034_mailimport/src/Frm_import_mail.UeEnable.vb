' Sets the lock and content state of the rows of fps_import_Sheet1 from the value in column 0 of
' the given row. For each handled row it empties columns 1 and 2, decides which of the two can be
' typed in, and sometimes prefills column 2 with a default or with a value looked up from the
' product lists. It also switches column 5 between bold and regular. Rows are chosen by comparing
' row with ht(...) keys, so the sheet layout and those keys must agree. Some rows also reset a
' block of rows below them or a fixed range of rows, so one row's column 0 value drives the state
' of other rows. The lookups use one index into SyohinList and then the same index into
' SyohinNameList or SyohinTanka.
Imports cmn.cmnModule
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread

Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form

    '***********************************************************
    ' *【機能】emal輸入ps_spread上での場所依存の色付け、編集可の制限などを指定する関数
    ' *【機能説明】
    ' *【備考】
    ' *【履歴】newr0.10　2019/08/19（月）
    ' *【引数】1)row:入力列名　　2)colum:入力行名
    ' *【戻値】1)なし
    '***********************************************************
    Private Sub ue_enable(ByVal row As Long, ByVal column As Long)

        ' Two Select Case blocks run one after the other, and both act only when column is 0, so a
        ' call for any other column changes nothing. The first block handles rows whose column 0
        ' holds a True/False flag. The second handles rows whose column 0 holds a numbered choice.
        ' A row that matches no Case in either block is left untouched.
        Select Case column

            Case 0  'ここがcolum:入力行名
                ' row is matched against the ht keys in order, and the first matching Case wins. A
                ' row that falls into more than one arm is handled only by the earliest one.
                Select Case row '行を指定

                    ' Each X To Y arm matches every row from ht(X) to ht(Y) inclusive, so all rows
                    ' lying between the two keys get this treatment. A range whose start row is
                    ' greater than its end row matches nothing. The single keys, such as
                    ' ht("tekiyo"), match one row each.
                    Case ht("irai_name") To ht("irai_mail"), ht("seikyu_name") To ht("seikyu_tel"), ht("todoke_name") To ht("todoke_mail"), ht("kibo_dt") To ht("kibo_jikan"), ht("tekiyo"), ht("uketuke_dt"), ht("noshi")
                        ' True in column 0 makes column 2 the editable cell and locks column 1;
                        ' any other value does the reverse. Both cells are emptied in either
                        ' branch, so toggling the flag discards anything already typed in them.
                        If fps_import_Sheet1.Cells(row, column).Value = True Then '編集可の時 
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = True
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = False '編集可に

                        Else
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = False
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = True
                        End If

                    ' Uses the same flag pattern as the rows above, plus a default value in column
                    ' 2 and a bold column 5 while the flag is True.
                    Case ht("dentype") '伝票種類

                        If fps_import_Sheet1.Cells(row, column).Value = True Then '編集可の時
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = True
                            ' Column 2 is prefilled with the shared value
                            ' Mod_variable.ClsGloval.gs_inidenpyo instead of being left empty.
                            fps_import_Sheet1.Cells(row, 2).Value = Mod_variable.ClsGloval.gs_inidenpyo
                            fps_import_Sheet1.Cells(row, 2).Locked = False
                            ' Bold in column 5 follows the flag here, and the Else branch sets
                            ' Regular again, so the two states stay paired.
                            fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                        Else
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = False
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = True
                            fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)

                        End If

                    ' Unlike the other flag rows, column 2 receives "0" in both branches. After
                    ' this call it is never empty, even while locked.
                    Case ht("cool_kbn") 'クール区分

                        If fps_import_Sheet1.Cells(row, column).Value = True Then '編集可の時
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = True
                            fps_import_Sheet1.Cells(row, 2).Value = "0"
                            fps_import_Sheet1.Cells(row, 2).Locked = False
                        Else
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = False
                            fps_import_Sheet1.Cells(row, 2).Value = "0"
                            fps_import_Sheet1.Cells(row, 2).Locked = True
                        End If

                    ' Column 2 gets "1" when the flag is True and is emptied otherwise. The
                    ' syohin_amount branch below reads this cell as its multiplier.
                    Case ht("syohin_su") '商品数量

                        If fps_import_Sheet1.Cells(row, column).Value = True Then '編集可の時
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = True
                            fps_import_Sheet1.Cells(row, 2).Value = "1"
                            fps_import_Sheet1.Cells(row, 2).Locked = False
                        Else
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = False
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = True
                        End If

                    ' This is the plain flag pattern with no default. The syohin_amount branch
                    ' below reads this row's column 0 flag and its column 2 code.
                    Case ht("syohin_cd") '商品コード

                        If fps_import_Sheet1.Cells(row, column).Value = True Then '編集可の時
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = True
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = False
                        Else
                            fps_import_Sheet1.Cells(row, 1).Value = ""
                            fps_import_Sheet1.Cells(row, 1).Locked = False
                            fps_import_Sheet1.Cells(row, 2).Value = ""
                            fps_import_Sheet1.Cells(row, 2).Locked = True
                        End If

                End Select

        End Select

        ' In this second pass, column 0 holds a numbered choice that is read into syori, and each
        ' Case value selects a different lock pattern.
        Select Case column

            Case 0 '依頼No、請求ID列の半角色つけ
                Select Case row '行を指定

                    Case ht("irai_id"), ht("todoke_id")
                        ' syori holds the raw column 0 value as an Object. Any value that does not
                        ' equal 1, 2 or 3 takes Case Else.
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value
                        Select Case syori
                            ' Choice 1 makes column 2 of this row editable and locks column 1. The
                            ' ten rows below are cleared and fully locked, so only the single
                            ' value on this row can be entered.
                            Case 1
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = False

                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                ' Resets rows row+1 to row+10: the column 0 marker is set to False
                                ' and locked, and columns 1 and 2 are emptied and locked. For
                                ' example, for a key at row 5 this touches rows 6 through 15.
                                For i As Integer = row + 1 To row + 10
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                Next

                                ' Bold in column 5 moves to this row. Rows row+1, row+4 and row+7
                                ' are set to Regular, which are the same three offsets that choice
                                ' 2 makes bold.
                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                fps_import_Sheet1.Cells(row + 1, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 4, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 7, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)

                            ' Choice 2 locks and empties both cells of this row. It then unlocks
                            ' the ten rows below with column 0 and column 1 editable and column 2
                            ' locked. This is the same state the flag rows above get when their
                            ' flag is not True.
                            Case 2
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True

                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                For i As Integer = row + 1 To row + 10
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    ' Markers are reset to False but left unlocked, so each of the
                                    ' ten rows can then be switched on by its own column 0 cell.
                                    fps_import_Sheet1.Cells(i, 0).Locked = False
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = False
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                Next

                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                ' Column 5 of row+1 becomes bold, and this row drops to Regular.
                                fps_import_Sheet1.Cells(row + 1, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                If is_filter = "WelCart" AndAlso row = ht("irai_id") Then
                                    fps_import_Sheet1.Cells(row + 4, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                    fps_import_Sheet1.Cells(row + 7, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                Else
                                    fps_import_Sheet1.Cells(row + 4, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                    fps_import_Sheet1.Cells(row + 7, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                End If


                            ' Choice 3 clears and locks this row and the ten rows below, and sets
                            ' every affected column 5 font to Regular, so nothing in the block can
                            ' be edited.
                            Case 3
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True

                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                For i As Integer = row + 1 To row + 10
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                Next

                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 1, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 4, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 7, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)

                            ' For any other value, column 1 of this row is editable and column 2
                            ' is locked. The ten rows below are locked as in choice 1, and only
                            ' this row is bold.
                            Case Else
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True

                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False

                                For i As Integer = row + 1 To row + 10
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                Next

                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                fps_import_Sheet1.Cells(row + 1, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 4, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                fps_import_Sheet1.Cells(row + 7, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                        End Select

                    ' seikyu_cd uses the same numbered choices, but its dependent rows are the
                    ' fixed range ht("seikyu_name") to ht("seikyu_tel") rather than the ten rows
                    ' below. Column 5 of those rows is set inside each loop.
                    Case ht("seikyu_cd")
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value

                        Select Case syori
                            ' Choice 1 locks both cells of this row and all the dependent rows and
                            ' clears their markers, so no value is entered anywhere in this group.
                            Case 1
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)

                                For i As Integer = ht("seikyu_name") To ht("seikyu_tel")
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                    fps_import_Sheet1.Cells(i, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                Next

                            ' Choice 2 differs from choice 1 only in that column 2 of this row
                            ' becomes editable and this row turns bold. The dependent rows stay
                            ' locked.
                            Case 2
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = False
                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                For i As Integer = ht("seikyu_name") To ht("seikyu_tel")
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                    fps_import_Sheet1.Cells(i, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                Next

                            ' Choice 3 locks this row and opens the dependent rows: their markers
                            ' and column 1 become editable, column 2 stays locked, and column 5
                            ' turns bold.
                            Case 3
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True

                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                For i As Integer = ht("seikyu_name") To ht("seikyu_tel")
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = False
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = False
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                    fps_import_Sheet1.Cells(i, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                Next

                            ' Any other value leaves column 1 editable on this row only and makes
                            ' this row bold. The dependent rows are cleared and locked.
                            Case Else
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                                fps_import_Sheet1.Cells(row, 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
                                For i As Integer = ht("seikyu_name") To ht("seikyu_tel")
                                    fps_import_Sheet1.Cells(i, 0).Value = False
                                    fps_import_Sheet1.Cells(i, 0).Locked = True
                                    fps_import_Sheet1.Cells(i, 1).Value = ""
                                    fps_import_Sheet1.Cells(i, 1).Locked = True
                                    fps_import_Sheet1.Cells(i, 2).Value = ""
                                    fps_import_Sheet1.Cells(i, 2).Locked = True
                                    fps_import_Sheet1.Cells(i, 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
                                Next
                        End Select

                    ' soryo has no dependent rows, so its choice only decides which of its two
                    ' cells can be typed in.
                    Case ht("soryo")
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value
                        Select Case syori
                            ' Choice 1 opens column 2, choice 2 locks both cells, and any other
                            ' value opens column 1.
                            Case 1
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = False
                            Case 2
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            Case Else
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                        End Select

                    ' syohin_name uses 0 to open column 1, 1 to lock both cells, and 2 to fill
                    ' column 2 from the product lists. Any other value matches no Case and leaves
                    ' the row as it was.
                    Case ht("syohin_name")
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value
                        Select Case syori
                            Case 0
                                '編集可の時
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            Case 1
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            ' Choice 2 reads the product code from column 2 of the row directly
                            ' above (row - 1). It only does so when that row's column 0 value
                            ' converts to True.
                            Case 2
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                If CBool(fps_import_Sheet1.Cells(row - 1, column).Value) Then
                                    Dim shohin_tmp As String = ""
                                    ' The cell value passes through BlankCheckValue with TypeS.Str
                                    ' and then ToString. If the result is the empty string, no
                                    ' lookup is done.
                                    shohin_tmp = BlankCheckValue(fps_import_Sheet1.Cells(row - 1, 2).Value, TypeS.Str).ToString
                                    If Not shohin_tmp = "" Then
                                        ' The code's position in SyohinList is then used as the
                                        ' index into SyohinNameList, so the two lists must be in
                                        ' matching order.
                                        Dim i As Integer = SyohinList.IndexOf(shohin_tmp)
                                        ' Only an index above zero is used. A miss (-1) or a match
                                        ' at index 0 leaves column 2 holding whatever it held
                                        ' before, because this branch never clears it.
                                        If i > 0 Then
                                            ' Any exception in the lookup, for example an index
                                            ' beyond the end of SyohinNameList, is caught with
                                            ' nothing done, which leaves column 2 unchanged.
                                            Try
                                                ' Entries shorter than 7 characters are skipped, and
                                                ' longer ones have their first six characters
                                                ' removed. For example, a 10-character entry puts
                                                ' its last 4 characters into column 2.
                                                If Not (SyohinNameList.Item(i).Length < 7) Then
                                                    fps_import_Sheet1.Cells(row, 2).Value = SyohinNameList.Item(i).Substring(6, SyohinNameList.Item(i).Length - 6)
                                                End If
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                End If

                                ' Column 2 is unlocked whether or not the lookup filled it, so the
                                ' value can always be typed or corrected by hand.
                                fps_import_Sheet1.Cells(row, 2).Locked = False
                        End Select


                    ' syohin_tanka follows the syohin_name pattern, but its choice 2 reads the
                    ' marker and the code from two rows above (row - 2). It copies the entry from
                    ' SyohinTanka at the matching index.
                    Case ht("syohin_tanka")
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value
                        Select Case syori
                            Case 0
                                '編集可の時
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            Case 1
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            Case 2
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                If CBool(fps_import_Sheet1.Cells(row - 2, column).Value) Then
                                    Dim shohin_tmp As String = ""
                                    shohin_tmp = BlankCheckValue(fps_import_Sheet1.Cells(row - 2, 2).Value, TypeS.Str).ToString
                                    If Not shohin_tmp = "" Then
                                        Dim i As Integer = SyohinList.IndexOf(shohin_tmp)
                                        If i > 0 Then
                                            Try
                                                ' The SyohinTanka entry is written to the cell as it
                                                ' is. An exception here is caught, does nothing, and
                                                ' leaves column 2 unchanged.
                                                fps_import_Sheet1.Cells(row, 2).Value = SyohinTanka.Item(i)
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                End If
                                ' As in the name row, column 2 is unlocked even when no price was
                                ' found.
                                fps_import_Sheet1.Cells(row, 2).Locked = False
                        End Select

                    ' Choices 0 and 1 behave as in the syohin_name row. Choice 2 reads the code
                    ' and the quantity from the fixed rows ht("syohin_cd") and ht("syohin_su")
                    ' instead of from offsets from row.
                    Case ht("syohin_amount")
                        Dim syori = fps_import_Sheet1.Cells(row, column).Value
                        Select Case syori
                            Case 0
                                '編集可の時
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = False
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            Case 1
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True
                                fps_import_Sheet1.Cells(row, 2).Value = ""
                                fps_import_Sheet1.Cells(row, 2).Locked = True
                            ' Choice 2 fills column 2 only under the same conditions as the name
                            ' and price rows: the marker converts to True, the code is non-empty,
                            ' and the code is found at an index above zero.
                            Case 2
                                fps_import_Sheet1.Cells(row, 1).Value = ""
                                fps_import_Sheet1.Cells(row, 1).Locked = True

                                ' The product code is read from the syohin_cd row. The multiplier
                                ' below comes from column 2 of the syohin_su row.
                                If CBool(fps_import_Sheet1.Cells(ht("syohin_cd"), column).Value) Then
                                    Dim shohin_tmp As String = ""
                                    shohin_tmp = BlankCheckValue(fps_import_Sheet1.Cells(ht("syohin_cd"), 2).Value, TypeS.Str).ToString
                                    If Not shohin_tmp = "" Then
                                        Dim i As Integer = SyohinList.IndexOf(shohin_tmp)
                                        ' A miss or a match at index 0 leaves column 2 with its
                                        ' previous value.
                                        If i > 0 Then
                                            Try
                                                ' The list price is multiplied by the value in
                                                ' column 2 of the syohin_su row. Example: a price of 500
                                                ' and 3 in that cell gives 1500.
                                                fps_import_Sheet1.Cells(row, 2).Value = SyohinTanka.Item(i) * fps_import_Sheet1.Cells(ht("syohin_su"), 2).Value
                                            Catch ex As Exception
                                                ' If the multiplication throws, for example on
                                                ' non-numeric text in the syohin_su row, the plain list
                                                ' price is written instead. An exception from this
                                                ' line itself is not caught.
                                                fps_import_Sheet1.Cells(row, 2).Value = SyohinTanka.Item(i)
                                            End Try
                                        End If
                                    End If
                                End If
                                ' Column 2 is unlocked whatever the lookup gave, so a computed
                                ' amount can be overwritten by hand.
                                fps_import_Sheet1.Cells(row, 2).Locked = False

                        End Select
                End Select
        End Select
    End Sub

End Class
