' Validates and saves the rows of the Uc_detail1 multi-row grid on frm_uketuke.
' ue_detail_preupdate walks the rows in order and stops at the first failed check: it shows a
' message with the one-based row number, often moves the grid to that row, and returns False. It
' returns True only after every row passes. ue_detail_update takes an open OleDb connection and
' transaction and calls deleteUtiwake for buy_ once. Then, for each row, it fills a str_buydetail,
' may copy buy_'s customer fields into it, calls ue_detail_insertcustomer, and creates or updates
' the detail through Cls_Tyumon. Nothing in ue_detail_update repeats the checks, so the caller
' decides whether ue_detail_preupdate runs first.
Option Strict Off
Imports cmn.cmnModule
Imports cls.ClsSystemJoho
Imports cmn.modMSSSql
Imports GrapeCity.Win.MultiRow
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports FarPoint.Win.SpreadJ
Imports FarPoint.Win

Imports DrataVio
Imports cls


Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


    ''' <summary>
    ''' Every message adds 1 to row_No, so grid index 0 is reported to the user as row 1 and index 4
    ''' as row 5.
    ''' </summary>
    Public Function ue_detail_preupdate() As Boolean

        Dim row_No As Integer

        ' With zero rows the loop body never runs and the function returns True at once.
        For row_No = 0 To Uc_detail1.RowCount - 1
            ' A row that Section reports as Modified is checked by customer mode. A row that is
            ' not modified always needs a customer_id, plus the product and denname checks.
            If CType(Uc_detail1.Rows(row_No), Section).Modified Then
                ' When ib_Newcust_mode is set, the row carries a customer typed in by hand, so
                ' only a customer name is required. Otherwise an existing customer_id must be
                ' present.
                If Uc_detail1.GetValue(row_No, "ib_Newcust_mode") Then
                    ' Nothing and an empty string are caught in two branches with the same
                    ' message, cursor move and False result.
                    If Uc_detail1.GetValue(row_No, "customer_name") Is Nothing Then
                        MessageBox.Show((row_No + 1).ToString & "行目のお客様名が入力されていません。")
                        Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "customer_name")
                        ' FirstDisplayedCellPosition scrolls the grid so that the failing row's
                        ' cb_row column is in view as well as focused.
                        Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                        Return False
                    ElseIf (Uc_detail1.GetValue(row_No, "customer_name") = "") Then
                        MessageBox.Show((row_No + 1).ToString & "行目のお客様名が入力されていません。")
                        Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "customer_name")
                        Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                        Return False
                    End If
                Else
                    If Uc_detail1.GetValue(row_No, "customer_id") Is Nothing Then
                        MessageBox.Show((row_No + 1).ToString & "行目のお客様が指定されていません。")
                        Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                        Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "customer_id")
                        Return False
                    End If
                End If

                ' The Nothing test comes first. The next test uses blankcheckvalue with TypeS.Str
                ' to also reject values that become an empty string.
                If Uc_detail1.GetValue(row_No, "syohin_id1") Is Nothing Then
                    MessageBox.Show((row_No + 1).ToString & "行目の商品1が指定されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "syohin_id1")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                If blankcheckvalue(Uc_detail1.GetValue(row_No, "syohin_id1"), TypeS.Str) = "" Then
                    MessageBox.Show((row_No + 1).ToString & "行目の商品1が指定されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "syohin_id1")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                ' A non-empty denname is required here. It matters later because the zip rules and
                ' the amount rules both branch on its numeric value.
                If blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str) = "" Then
                    MessageBox.Show((row_No + 1).ToString & "行目の送り状種類が選択されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "denname")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If
            Else
                ' For rows that are not modified, the same customer_id, product and denname checks
                ' apply regardless of ib_Newcust_mode.
                If Uc_detail1.GetValue(row_No, "customer_id") Is Nothing Then
                    MessageBox.Show((row_No + 1).ToString & "行目のお客様が指定されていません。")
                    Uc_detail1.GetValue(row_No, "customer_id")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                If Uc_detail1.GetValue(row_No, "customer_id") Is Nothing Then
                    MessageBox.Show((row_No + 1).ToString & "行目のお客様が指定されていません。")
                    Uc_detail1.GetValue(row_No, "customer_id")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                If Uc_detail1.GetValue(row_No, "syohin_id1") Is Nothing Then
                    MessageBox.Show((row_No + 1).ToString & "行目の商品1が指定されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "syohin_id1")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                If blankcheckvalue(Uc_detail1.GetValue(row_No, "syohin_id1"), TypeS.Str) = "" Then
                    MessageBox.Show((row_No + 1).ToString & "行目の商品1が指定されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "syohin_id1")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If

                If blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str) = "" Then
                    MessageBox.Show((row_No + 1).ToString & "行目の送り状種類が選択されていません。")
                    Uc_detail1.CurrentCellPosition = New CellPosition(row_No, "okurijo_name")
                    Uc_detail1.FirstDisplayedCellPosition = New CellPosition(row_No, "cb_row")
                    Return False
                End If
            End If

            'い郵便番号と住所が一致しているか確認
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\addresscheck.dll") Then
                ' The address comparison runs only when a zip is entered. An empty zip skips it
                ' and leaves the decision to the zip-required rules further down.
                If blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str) <> "" Then
                    Dim sKen As String = ""

                    Dim sSQL As String
                    sSQL = ""
                    ' Hyphens are removed and single quotes doubled before the zip goes into the
                    ' SQL literal, so a zip typed as 123-4567 is looked up as 1234567.
                    sSQL = " SELECT zip, ken, city, town FROM ZIP where zip = '" & blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str).ToString.Replace("-", "").Replace("'", "''") & "'"

                    Dim ds As New DataSet
                    ' If the lookup fails, or no ZIP row matches below, the row fails validation
                    ' rather than being treated as unchecked.
                    If MySqlSelect(sSQL, ds, True) = False Then
                        MessageBox.Show((row_No + 1).ToString & "行目の郵便番号データの検索に失敗しました。")
                        Return False
                    End If
                    ' When several ZIP rows match, the loop leaves sKen holding the ken value of
                    ' the last row read.
                    If ds.Tables(0).Rows.Count > 0 Then
                        For Each r As DataRow In ds.Tables(0).Rows
                            sKen = blankcheckvalue(r("ken"), TypeS.Str)
                        Next
                    Else
                        MessageBox.Show((row_No + 1).ToString & "行目の郵便番号が見つかりませんでした。")
                        Return False
                    End If

                    ds.Dispose()
                    Dim sAdd As String
                    sAdd = blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_add1"), TypeS.Str) + blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_add2"), TypeS.Str) + blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_add3"), TypeS.Str)
                    ' Like with sKen followed by "*" requires the joined add1, add2 and add3 text
                    ' to begin with sKen. For example, with sKen ABC, the address ABC 1-2 passes
                    ' and X ABC fails.
                    If sAdd Like sKen & "*" = False Then
                        MessageBox.Show((row_No + 1).ToString & "行目の郵便番号と入力されている都道府県が違う可能性があります。")
                        Return False
                    End If
                End If
            End If

            'い郵便番号チェック
            Select Case Convert.ToInt64(blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str))
                ' denname is converted with Convert.ToInt64 to choose a range. A value outside
                ' both Case groups skips the zip and lookup checks, and a failing conversion
                ' throws out of the function, since no Try surrounds it. In this group a trimmed
                ' zip must be present.
                Case 143 To 145, 148 To 157, 237 To 336
                    'い郵便番号必須対応 2019-03-04 ADDSTR
                    If blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str).Trim = "" Then
                        MessageBox.Show((row_No + 1).ToString & "行目の郵便番号が指定されていません。" + vbNewLine + "B2タイプの送り状は、郵便番号が必要です。")
                        Return False
                    End If
                    'い郵便番号必須対応 2019-03-04 ADDEND

                    Dim cSiwake As New DrataVio.Cls_siwake
                    ' Cls_siwake.SearchKey is given the trimmed zip and the denname string. A
                    ' False result stops validation with a message asking the user to check the
                    ' zip or the lookup data.
                    If Not cSiwake.SearchKey(blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str).Trim, blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str), Nothing, Nothing) Then
                        MessageBox.Show((row_No + 1).ToString & "行目の該当郵便番号の仕訳データが見つかりません。" + vbNewLine + "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
                        Return False
                    Else
                        cSiwake.Dispose()
                        'い和歌山対応 2019-05-20 ADDSTR
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") Then
                            ' The size check applies only when wakayama.dll exists in the
                            ' application folder. In that case a blank yprisize fails the row.
                            If blankcheckvalue(blankcheckvalue(Uc_detail1.GetValue(row_No, "yprisize"), TypeS.Str), TypeS.Str).ToString = "" Then
                                MessageBox.Show((row_No + 1).ToString & "行目のｻｲｽﾞが指定されていません。")
                                Return False
                            End If
                        End If
                        'い和歌山対応 2019-05-20 ADDEND
                    End If
                ' This group applies the same rules as the first: zip required, SearchKey lookup,
                ' and the optional size check. Only the zip-missing message text differs.
                Case 146 To 147, 158 To 168, 337 To 436
                    If blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str).Trim = "" Then
                        MessageBox.Show((row_No + 1).ToString & "行目の郵便番号が指定されていません。" + vbNewLine + "シールタイプの送り状は、郵便番号が必要です。")
                        Return False
                    End If
                    Dim cSiwake As New DrataVio.Cls_siwake
                    If Not cSiwake.SearchKey(blankcheckvalue(Uc_detail1.GetValue(row_No, "customer_zip"), TypeS.Str).Trim, blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str), Nothing, Nothing) Then
                        MessageBox.Show((row_No + 1).ToString & "行目の該当郵便番号の仕訳データが見つかりません。" + vbNewLine + "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
                        Return False
                    Else
                        cSiwake.Dispose()
                        'い和歌山対応 2019-05-20 ADDSTR
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") Then
                            If blankcheckvalue(Uc_detail1.GetValue(row_No, "yprisize"), TypeS.Str).ToString = "" Then
                                MessageBox.Show((row_No + 1).ToString & "行目のｻｲｽﾞが指定されていません。")
                                Return False
                            End If
                        End If
                        'い和歌山対応 2019-05-20 ADDEND
                    End If
            End Select

            ' Here the denname string is matched against numeric Case values. Under Option Strict
            ' Off, the string is converted for each comparison.
            Select Case blankcheckvalue(Uc_detail1.GetValue(row_No, "denname"), TypeS.Str)
                Case 148 To 150, 152, 154, 238, 240, 250, 251, 252, 253
                    ' The four amounts are parsed separately. Any value that Convert.ToInt64
                    ' rejects, including an empty string, counts as 0 instead of stopping
                    ' validation.
                    Dim imvakei As Long = 0
                    Dim imvakei2 As Long = 0
                    Dim imvakei3 As Long = 0
                    Dim imvakei4 As Long = 0
                    Try
                        imvakei = Convert.ToInt64(blankcheckvalue(Uc_detail1.GetValue(row_No, "soryo"), TypeS.Str))
                    Catch ex As Exception
                        imvakei = 0
                    End Try

                    Try
                        imvakei2 = Convert.ToInt64(blankcheckvalue(Uc_detail1.GetValue(row_No, "syohin_amount1"), TypeS.Str))
                    Catch ex As Exception
                        imvakei2 = 0
                    End Try

                    Try
                        imvakei3 = Convert.ToInt64(blankcheckvalue(Uc_detail1.GetValue(row_No, "syohin_amount2"), TypeS.Str))
                    Catch ex As Exception
                        imvakei3 = 0
                    End Try
                    Try
                        imvakei4 = Convert.ToInt64(blankcheckvalue(Uc_detail1.GetValue(row_No, "syohin_amount3"), TypeS.Str))
                    Catch ex As Exception
                        imvakei4 = 0
                    End Try

                    ' Worked example: soryo 500, amount1 1000, amount2 blank and amount3 -1500 sum
                    ' to 0 and fail here. A sum of 300000 passes both tests, and 300001 fails the
                    ' next one.
                    If imvakei + imvakei2 + imvakei3 + imvakei4 <= 0 Then
                        MessageBox.Show((row_No + 1).ToString & "行目の合計金額が0円以下です。" + vbNewLine + "コレクトの伝票は、1円以上であることが必要です。")
                        Return False
                    End If
                    If imvakei + imvakei2 + imvakei3 + imvakei4 > 300000 Then
                        MessageBox.Show((row_No + 1).ToString & "行目の合計金額が30万円を超えています。" + vbNewLine + "コレクトの伝票は、30万円以下であることが必要です。")
                        Return False
                    End If
            End Select

        Next row_No
        ' Reached only after every row has passed every check that applies to it.
        Return True
    End Function

    ''' <summary>
    ''' con and tx are passed to every database helper, so all writes share one transaction. On any
    ''' False return this function neither commits nor rolls back.
    ''' </summary>
    Public Function ue_detail_update(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        Dim i As Integer
        ' deleteUtiwake runs once for buy_ before any row is written. Each row below then calls
        ' CreateUtiwake with the same connection and transaction.
        If deleteUtiwake(buy_, con, tx) = False Then
            Return False
        End If

        'い内訳 ここまで

        For i = 0 To Uc_detail1.RowCount - 1

            ' A new str_buydetail is made on each pass, and ue_detail_getdata fills it from grid
            ' row i.
            Dim details As New str_buydetail

            ue_detail_getdata(details, i)

            'い動荷主対応 2019-04-22 ADDSTR
            If Uc_detail1.GetValue(i, "ib_iraidou") Then
                ' When the row's ib_iraidou flag is set, the customer fields read from the grid
                ' are overwritten with those held in buy_.
                details.Customer_id = buy_.Customer_id
                details.Customer_name = blankcheckvalue(buy_.Customer_name, TypeS.Str).ToString
                details.keisyo = blankcheckvalue(buy_.keisyo, TypeS.Str).ToString
                details.Customer_name2 = blankcheckvalue(buy_.Customer_name2, TypeS.Str).ToString
                ' Both the full-width ー and the half-width ｰ characters are removed from buy_'s
                ' zip before it is stored on the detail.
                details.Customer_zip = blankcheckvalue(buy_.Customer_zip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString
                details.Customer_add1 = blankcheckvalue(buy_.Customer_add1, TypeS.Str).ToString
                details.Customer_add2 = blankcheckvalue(buy_.Customer_add2, TypeS.Str).ToString
                details.Customer_add3 = blankcheckvalue(buy_.Customer_add3, TypeS.Str).ToString
                details.Customer_fax = blankcheckvalue(buy_.Customer_fax, TypeS.Str).ToString
                details.Customer_keitai = blankcheckvalue(buy_.Customer_keitai, TypeS.Str).ToString
                details.Customer_tel = blankcheckvalue(buy_.Customer_tel, TypeS.Str).ToString
                details.Customer_kana = blankcheckvalue(buy_.Customer_kana, TypeS.Str).ToString
                details.Customer_email = blankcheckvalue(buy_.Customer_email, TypeS.Str).ToString
                details.Customer_tel2 = blankcheckvalue(buy_.Customer_tel2, TypeS.Str).ToString
            End If
            'い動荷主対応 2019-04-22 ADDEND

            If Not ue_detail_insertcustomer(i, details, con, tx) Then
                ' Customer handling for the row comes before the detail write. A False result ends
                ' the whole update, and rows already written are left in tx.
                Return False
            End If

            'い新規注文背
            Dim c As New cls.Cls_Tyumon
            ' An empty row_no marks a detail with no stored row yet, so it is created. Any other
            ' value sends the detail to UpdateTyumonDetail instead.
            If blankcheckvalue(details.row_no, TypeS.Str).ToString = "" Then
                If Not c.CreateTyumonDetail(buy_, details, con, tx, Nothing) Then
                    c.Dispose()
                    Return False
                Else
                    ' After a successful create, the row's utiwake entries are written with the
                    ' same connection and transaction as the detail.
                    c.CreateUtiwake(details, details.utiwake, con, tx)
                End If
            Else
                '注文明細を更新
                If Not c.UpdateTyumonDetail(buy_, details, con, tx, Nothing) Then
                    c.Dispose()
                    Return False
                Else
                    ' The update path also writes utiwake afterwards, which matches the single
                    ' deleteUtiwake call made before the loop.
                    c.CreateUtiwake(details, details.utiwake, con, tx)
                End If
            End If

            ' Each Cls_Tyumon instance is disposed at the end of its iteration, and also before
            ' each early False return from the create or update branch.
            c.Dispose()

        Next i
        ' True means every row went through customer handling and a create or update. Committing
        ' tx is not done here.
        Return True

    End Function

End Class
