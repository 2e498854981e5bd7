' Handles the deletion side of the order-entry form: removing a whole slip, removing one detail
' row, and turning one grid row into a detail record. ue_delete asks the user to confirm. It then
' calls ue_header_delete, which runs ue_deleteseikyu to check and clear any billing record before
' deleting the buy header, and afterwards resets the screen and the shared lists. ue_row_delete
' deletes a single row from buy_detail and removes the same index from buydetail_ and the three
' utiwakedata lists, so they stay aligned with the grid rows. ue_detail_getdata copies a grid row
' into a str_buydetail and writes the result back into buydetail_. Database work happens only when
' il_no is nonzero; when il_no is zero, both delete paths only touch the screen and the in-memory
' lists.
Option Strict On
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '  キー情報。行は複数ありうるが、すべての行に同じものが入る

    '
    ' 前回保存・呼び出し時のデータを保持する変数
    '

    Private Sub ue_detail_getdata(ByRef buydetail As cls.str_buydetail, ByVal row As Integer)
        ' Starts from the stored record for this row when one exists. Fields the grid does not
        ' hold, such as Denno, den_toroku_dt and row_no, therefore carry over from what was
        ' loaded; otherwise the caller's record is filled as it came in.
        If buydetail_.Count - 1 >= row Then
            buydetail = buydetail_(row)
        End If
        ' sort_no is the one-based position, so grid row 0 becomes "1". koshin_dt records the
        ' moment of this call.
        buydetail.company_cd = Mod_variable.ClsGloval.gs_company
        buydetail.sort_no = (row + 1).ToString
        buydetail.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' Example: a cell holding "123" becomes "000123"; an ID already six or more characters
        ' long is left as is by PadLeft.
        buydetail.Customer_id = BlankCheckValue(Uc_detail1.GetValue(row, "customer_id"), TypeS.Str).ToString.PadLeft(6, "0"c)            '顧客ID
        buydetail.Customer_name = BlankCheckValue(Uc_detail1.GetValue(row, "customer_name"), TypeS.Str).ToString                           '顧客名1
        buydetail.keisyo = BlankCheckValue(Uc_detail1.GetValue(row, "keisyo"), TypeS.Str).ToString
        buydetail.Customer_name2 = BlankCheckValue(Uc_detail1.GetValue(row, "customer_name2"), TypeS.Str).ToString                         '顧客名2
        Dim ob_nosi As cls.Cls_nosi
        Try
            ' Strips the ASCII hyphen, the long vowel mark and the half-width dash, so "123-4567"
            ' is stored as "1234567". Any exception leaves the zip empty instead of aborting the
            ' whole row.
            buydetail.Customer_zip = (BlankCheckValue(Uc_detail1.GetValue(row, "customer_zip"), TypeS.Str).ToString.Replace("-", "").Replace("ー", "").Replace("ｰ", ""))            '顧客郵便番号
        Catch ex As Exception
            buydetail.Customer_zip = ""
        End Try
        buydetail.Customer_add1 = BlankCheckValue(Uc_detail1.GetValue(row, "customer_add1"), TypeS.Str).ToString                         '顧客住所1
        buydetail.Customer_add2 = BlankCheckValue(Uc_detail1.GetValue(row, "customer_add2"), TypeS.Str).ToString                         '顧客住所2
        buydetail.Customer_add3 = BlankCheckValue(Uc_detail1.GetValue(row, "customer_add3"), TypeS.Str).ToString                         '顧客住所3
        buydetail.Customer_fax = BlankCheckValue(Uc_detail1.GetValue(row, "customer_fax"), TypeS.Str).ToString                           '顧客FAX
        buydetail.Customer_keitai = BlankCheckValue(Uc_detail1.GetValue(row, "customer_keitai"), TypeS.Str).ToString                     '顧客携帯
        buydetail.Customer_tel = BlankCheckValue(Uc_detail1.GetValue(row, "customer_tel"), TypeS.Str).ToString                           '顧客TEL
        buydetail.yprisize = BlankCheckValue(Uc_detail1.GetValue(row, "yprisize"), TypeS.Str).ToString

        buydetail.syohin_id1 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id1"), TypeS.Str).ToString                               '商品ID1
        buydetail.syohin_name1 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_name1"), TypeS.Str).ToString                           '商品名1
        buydetail.Syohin_tanka1 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_tanka1"), TypeS.Num).ToString                         '商品単価1
        buydetail.Syohin_su1 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su1"), TypeS.Num).ToString                               '商品数量1
        buydetail.Syohin_amount1 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_amount1"), TypeS.Num).ToString                       '商品金額1
        ' syo_flg1 has no grid column, so it is taken from the stored record for this row.
        buydetail.syo_flg1 = buydetail_(row).syo_flg1
        ' An empty product-name cell is written back as "" so later reads of the cell return a
        ' string rather than Nothing; items 2 and 3 get the same treatment below.
        If Uc_detail1.GetValue(row, "syohin_name1") Is Nothing Then
            Uc_detail1.SetValue(row, "syohin_name1", "")
        End If
        buydetail.syohin_id2 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id2"), TypeS.Str).ToString                               '商品ID2
        buydetail.syohin_name2 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_name2"), TypeS.Str).ToString                           '商品名2
        buydetail.Syohin_tanka2 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_tanka2"), TypeS.Num).ToString                         '商品単価2
        buydetail.Syohin_su2 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su2"), TypeS.Num).ToString                               '商品数量2
        buydetail.Syohin_amount2 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_amount2"), TypeS.Num).ToString    '商品金額2
        If Uc_detail1.GetValue(row, "syohin_name2") Is Nothing Then
            Uc_detail1.SetValue(row, "syohin_name2", "")
        End If

        '商品ID3
        buydetail.syohin_id3 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_id3"), TypeS.Str).ToString                               '商品ID3
        buydetail.syohin_name3 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_name3"), TypeS.Str).ToString                           '商品名3
        buydetail.Syohin_tanka3 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_tanka3"), TypeS.Num).ToString                         '商品単価3
        buydetail.Syohin_su3 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su3"), TypeS.Num).ToString                               '商品数量3
        buydetail.Syohin_amount3 = BlankCheckValue(Uc_detail1.GetValue(row, "syohin_amount3"), TypeS.Num).ToString                       '商品金額3
        If Uc_detail1.GetValue(row, "syohin_name3") Is Nothing Then
            Uc_detail1.SetValue(row, "syohin_name3", "")
        End If

        Try
            ' Only the date part is kept. Convert.ToDateTime returns 0001/01/01 for Nothing, so
            ' either placeholder date, like a value that fails to convert, is stored as Nothing.
            buydetail.haitatsu_kibo_dt = Convert.ToDateTime(Uc_detail1.GetValue(row, "haitatsu_kibo_dt")).ToString("yyyy/MM/dd")                     '配達希望日時日付
            If buydetail.haitatsu_kibo_dt = "1900/01/01" Or buydetail.haitatsu_kibo_dt = "0001/01/01" Then
                buydetail.haitatsu_kibo_dt = Nothing
            End If
        Catch ex As Exception
            buydetail.haitatsu_kibo_dt = Nothing
        End Try
        Try
            buydetail.kibo_jikan = BlankCheckValue(Uc_detail1.GetValue(row, "kibo_jikan"), TypeS.Num).ToString                           '配達予定時間
        Catch ex As Exception
            buydetail.kibo_jikan = ""
        End Try
        ' The default "0" is written into the grid before the read, so an empty cool cell never
        ' reaches coolsoryo as Nothing.
        If Uc_detail1.GetValue(row, "coolsoryo") Is Nothing Then
            Uc_detail1.SetValue(row, "coolsoryo", "0")
        End If

        buydetail.coolsoryo = CType(Uc_detail1.GetValue(row, "coolsoryo"), String)                                          'クール

        ' An empty print-flag cell is set to False first, so the conversion below always yields
        ' "1" or "0".
        If Uc_detail1.GetValue(row, "print_flg") Is Nothing Then
            Uc_detail1.SetValue(row, "print_flg", False)
        End If
        If Convert.ToBoolean(Uc_detail1.GetValue(row, "print_flg")) Then
            buydetail.print_flg = "1"       '出力フラグ
        Else
            buydetail.print_flg = "0"       '出力フラグ
        End If


        buydetail.Soryo = BlankCheckValue(Uc_detail1.GetValue(row, "soryo"), TypeS.Num).ToString                                '送料
        buydetail.print_su = BlankCheckValue(Uc_detail1.GetValue(row, "print_su"), TypeS.Num).ToString                          '出力枚数
        buydetail.print_su_koguti = BlankCheckValue(Uc_detail1.GetValue(row, "print_su_koguti"), TypeS.Num).ToString            '出力枚数小口
        buydetail.tekiyo_cd = BlankCheckValue(Uc_detail1.GetValue(row, "tekiyo_cd"), TypeS.Str).ToString                      '摘要コード
        ' The slip name is copied into the is_okurijo column and dentype is read back from there,
        ' so dentype always equals the denname cell.
        Uc_detail1.SetValue(row, "is_okurijo", Uc_detail1.GetValue(row, "denname"))
        buydetail.dentype = CType(Uc_detail1.GetValue(row, "is_okurijo"), String)
        ' Slip type "999" forces the printed state, dated today. A print flag already "1" keeps
        ' the existing hasou_dt and print_dt. Otherwise the shipping date, flag and print date are
        ' all cleared. Example: dentype "100" with the print box unchecked gives print_flg "0" and
        ' Nothing for hasou_dt and print_dt.
        If buydetail.dentype = "999" Then
            buydetail.print_flg = "1"
            buydetail.print_dt = Date.Today.ToString("yyyy/MM/dd")
        ElseIf buydetail.print_flg = "1" Then
        Else
            buydetail.hasou_dt = Nothing
            buydetail.print_flg = "0"
            buydetail.print_dt = Nothing
        End If

        ' The noshi_name cell holds the code stored in nosi. The lookup by that code and the
        ' company fills noshi_name from Cls_nosi, and the object is disposed straight after.
        Uc_detail1.SetValue(row, "is_Noshi", Uc_detail1.GetValue(row, "noshi_name"))
        buydetail.nosi = CType(Uc_detail1.GetValue(row, "noshi_name"), String)                                      '熨斗
        ' denname is only overwritten when the cell has a value; an empty cell leaves the stored
        ' value in place.
        If Uc_detail1.GetValue(row, "denname") Is Nothing Then
        Else
            buydetail.denname = CType(Uc_detail1.GetValue(row, "denname"), String)                                  '伝票名
        End If

        ob_nosi = New cls.Cls_nosi
        Call ob_nosi.SearchKeyNosi(buydetail.nosi, Mod_variable.ClsGloval.gs_company)
        buydetail.noshi_name = ob_nosi.nosi_name
        ob_nosi.Dispose()

        ' CType of Nothing to Boolean gives False, so an empty check cell counts as "0".
        If CType(Uc_detail1.GetValue(row, "is_kumi1"), Boolean) Then
            buydetail.is_kumi1 = "1"
        Else
            buydetail.is_kumi1 = "0"
        End If
        If CType(Uc_detail1.GetValue(row, "is_kumi2"), Boolean) Then
            buydetail.is_kumi2 = "1"
        Else
            buydetail.is_kumi2 = "0"
        End If
        If CType(Uc_detail1.GetValue(row, "is_kumi3"), Boolean) Then
            buydetail.is_kumi3 = "1"
        Else
            buydetail.is_kumi3 = "0"
        End If

        buydetail.juryo1 = BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo1"), TypeS.Num).ToString
        buydetail.juryo2 = BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo2"), TypeS.Num).ToString
        buydetail.juryo3 = BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo3"), TypeS.Num).ToString

        buydetail.group1 = BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup1"), TypeS.Str).ToString               'グループ
        buydetail.group2 = BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup2"), TypeS.Str).ToString               'グループ
        buydetail.group3 = BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup3"), TypeS.Str).ToString               'グループ

        buydetail.KogutiDentype = BlankCheckValue(Uc_detail1.GetValue(row, "is_koguti"), TypeS.Str).ToString              '伝票区分(小口の場合は1)

        ' This row's breakdown entries are joined in the order list 1, 2, 3. Each list is indexed
        ' by grid row, and a list shorter than row + 1 adds nothing.
        Dim utiwake As New List(Of cls.buy_detail_utiwake)
        If utiwakedata1_.Count - 1 >= row Then
            For Each ut1 As cls.buy_detail_utiwake In utiwakedata1_(row)
                utiwake.Add(ut1)
            Next
        End If
        If utiwakedata2_.Count - 1 >= row Then
            For Each ut2 As cls.buy_detail_utiwake In utiwakedata2_(row)
                utiwake.Add(ut2)
            Next
        End If
        If utiwakedata3_.Count - 1 >= row Then
            For Each ut3 As cls.buy_detail_utiwake In utiwakedata3_(row)
                utiwake.Add(ut3)
            Next
        End If

        ' ReDim to Count - 1 gives a zero-length array when there are no entries, so utiwake is
        ' never left Nothing. Example: 2 + 0 + 1 entries give an array of 3.
        ReDim buydetail.utiwake(utiwake.Count - 1)
        Dim index As Long = 0
        For Each ut As cls.buy_detail_utiwake In utiwake
            buydetail.utiwake(CInt(index)) = ut
            index += 1
        Next
        ' Writes the result back into buydetail_, so calling this method also refreshes the stored
        ' record for the row.
        buydetail_(row) = buydetail
    End Sub

    '------------------------------------------------------------------------------------------------------------------
    'Function   : ue_delete  画面表示の削除部分
    '------------------------------------------------------------------------------------------------------------------
    Private Function ue_delete() As Boolean
        'タグ情報からキーを得る
        'キーが取れるならその情報を削除する
        'データの有効性をチェックする
        '削除動作をとる
        '画面をクリアする

        Dim dr_delete As DialogResult
        ' A slip with il_no zero gets only a screen-clear warning, while a stored slip gets a
        ' warning that deletion cannot be undone. In both cases the default button is No.
        If il_no = 0 OrElse il_no = Nothing Then
            dr_delete = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Else
            dr_delete = MessageBox.Show("現在表示しているデータをデータベースから削除します。よろしいですか？" & vbCrLf &
                                     "※１度削除したデータは元に戻すことは出来ないので注意して下さい！", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If

        If dr_delete = System.Windows.Forms.DialogResult.No Then
            Return False
        Else
            ' With no slip number there is nothing in the database to remove, so the screen is
            ' only reset.
            If txt_no.Text = "" Then
                Call ue_new()
            Else
                '前提：伝票番号・元帳区分はある
                If ue_header_delete(CType(txt_no.Text, Long), CType(txt_uke_dt.Text, Date), Mod_variable.ClsGloval.gs_company) = False Then            'DELETE
                    ' When the header delete fails, including a refusal from the billing check,
                    ' the screen, checksortlist and all lists stay untouched.
                    Return False
                End If

                Try
                    Dim dex As Integer = 0
                    ' Removes the first entry of checksortlist that matches both date and number.
                    ' Exit For right after RemoveAt is required, because continuing a For Each
                    ' over a List after removing from it throws. Any exception here is swallowed
                    ' so the screen reset still runs.
                    For Each buyx As cls.str_buy In checksortlist
                        If buyx.den_toroku_dt = txt_uke_dt.Text And buyx.Denno = txt_no.Text Then
                            checksortlist.RemoveAt(dex)
                            Exit For
                        End If
                        dex += 1
                    Next
                    ' The renzoku counter restarts after every delete, and the flag is turned off
                    ' once no entries remain.
                    il_renzokucounter = 0
                    If checksortlist.Count <= 0 Then
                        il_renzokuflg = False
                    End If
                Catch ex As Exception
                End Try

                ' Resetting il_no to zero makes later saves and deletes treat the screen as a new,
                ' unstored slip.
                txt_no.Text = ""                                        '伝票番号
                il_no = 0
                txt_uke_dt.Text = Date.Today.ToString("yyyy/MM/dd")      '伝票日付
                txt_uke_dt.Enabled = True                               '伝票日付
                cb_ukedt.Enabled = True                               '伝票日付
                ' The header record and all three breakdown lists are emptied before ue_new, so no
                ' data from the deleted slip is carried into the next entry.
                buy_ = New cls.str_buy
                utiwakedata1_.Clear()
                utiwakedata2_.Clear()
                utiwakedata3_.Clear()

                Call ue_new()
            End If
            ' Reached on both the reset-only path and the database path.
            Call sWaitTime(1000, "削除しました")
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns True when nothing had to be deleted or the delete succeeded. Returns False when the
    ''' billing check refuses or the SQL fails. no, dt and com form the key for buy, while il_no
    ''' only decides whether the database is touched.
    ''' </summary>
    Public Function ue_header_delete(ByVal no As Long, dt As Date, ByVal com As String) As Boolean
        '既存データがない
        If il_no = 0 OrElse il_no = Nothing Then
            Return True
        End If

        ' ue_deleteseikyu reads its billing fields from buy_, so it runs after ue_header_getdata.
        ue_header_getdata()

        '請求データが作成されている場合は削除不可
        If ue_deleteseikyu() = False Then
            ' ue_deleteseikyu may already have deleted a t_seikyu row by this point. If the header
            ' delete below then fails, that deletion is not undone here.
            Return False
        End If

        '削除データの作成
        Dim str_sql As String = ""
        ' The key is company, slip number and registration date formatted yyyy/MM/dd, with quotes
        ' in the company code doubled. Only the buy table is touched here.
        str_sql = "delete from buy where company_cd = '" & Replace(com, "'", "''") & "' and denno = " & no.ToString & " and den_toroku_dt = '" & dt.ToString("yyyy/MM/dd") & "' "

        If MySqlDelete(str_sql, True) = False Then
            Return False
        End If
        Return True
    End Function

    '------------------------------------------------------------------------------------------------------------------
    'Function   : (ue_deleteseikyu)請求データが作成されている場合は削除不可
    '------------------------------------------------------------------------------------------------------------------
    Private Function ue_deleteseikyu() As Boolean
        ' True means the order may be deleted. In the cases it allows, the method itself also
        ' deletes the matching t_seikyu row.
        Dim ErrRtn As Boolean
        Dim seikyu_taisyou_str As String
        Dim seikyu_reg_dt_str As String
        Dim nyukin_amount_dec As Decimal
        Dim seikyu_print_flg_str As String
        Dim seikyu_no_lng As Long
        Dim sbSQL As String

        Dim dsSeikyu As DataSet

        nyukin_amount_dec = 0
        seikyu_no_lng = 0

        seikyu_taisyou_str = buy_.seikyu_taisyo_flg

        Try
            ' A seikyu_no that fails conversion to Int64 is taken to mean there is no billing
            ' record, so deletion is allowed with no further check.
            seikyu_no_lng = Convert.ToInt64(buy_.seikyu_no)
        Catch ex As Exception
            ErrRtn = True   'データなし
            Return ErrRtn
        End Try

        seikyu_reg_dt_str = buy_.seikyu_reg_dt
        seikyu_print_flg_str = buy_.seikyu_print_flg

        '請求対象フラグ（誰でもは1　業者の場合0）
        If buy_.seikyu_taisyo_flg = "1" Then

            ' For billing target "1", a print flag that is Nothing or "0" returns True at once,
            ' without querying or deleting t_seikyu.
            If seikyu_print_flg_str Is Nothing Then
                ErrRtn = True   'データなし
                Return ErrRtn
            End If
            If seikyu_print_flg_str = "0" Then
                ErrRtn = True   'データなし
                Return ErrRtn
            End If

        End If

        sbSQL = ""
        sbSQL = " select " &
                "t_seikyu.nyukin_amount"

        ' Looks up the invoice by company, seikyu_no and seikyu_reg_dt, with quotes in the text
        ' values doubled.
        sbSQL = sbSQL & " from t_seikyu " &
                " where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  " &
                " ( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  " &
                " ( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

        dsSeikyu = New DataSet
        ' A failed query blocks the order delete.
        If MySqlSelect(sbSQL, dsSeikyu, True) = False Then

            Return False

        Else

            ' If several rows match, the last row's amount is kept. No rows, or a value that does
            ' not convert, leaves the amount at 0.
            For Each Row As DataRow In dsSeikyu.Tables(0).Rows
                Try
                    nyukin_amount_dec = Convert.ToDecimal(Row("nyukin_amount"))
                Catch ex As Exception
                    nyukin_amount_dec = 0
                End Try
            Next

            ' For target "0", a nonzero deposit requires the user's confirmation before the
            ' invoice is removed, while a zero deposit removes it without asking. Either way the
            ' result is whether the t_seikyu delete succeeded.
            Select Case seikyu_taisyou_str
                Case "0"
                    If nyukin_amount_dec <> 0 Then              '集金あり
                        Dim dr_delete As DialogResult = MessageBox.Show("入金額が入力されています。注文データを削除すると入金も削除されますが、よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If dr_delete <> System.Windows.Forms.DialogResult.Yes Then
                            Return False
                        Else
                            '請求データの削除
                            sbSQL = vbTab & "delete from t_seikyu"

                            sbSQL = sbSQL & " where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  " &
                                    " ( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  " &
                                    " ( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

                            If MySqlDelete(sbSQL, True) = False Then
                                ErrRtn = False
                                Return ErrRtn
                            Else
                                ErrRtn = True
                                Return ErrRtn
                            End If
                        End If
                    Else
                        If nyukin_amount_dec = 0 Then  '集金なし

                            '請求データの削除
                            sbSQL = vbTab & "delete from t_seikyu  "
                            sbSQL = sbSQL & "where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  "
                            sbSQL = sbSQL & "( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  "
                            sbSQL = sbSQL & "( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

                            If MySqlDelete(sbSQL, True) = False Then
                                ErrRtn = False
                                Return ErrRtn
                            Else
                                ErrRtn = True
                                Return ErrRtn
                            End If
                        End If
                    End If

                ' Under target "1", print flag "1" deletes the invoice, asking first when a
                ' deposit exists, and flag "2" refuses. Example: flag "1", deposit 5000, user
                ' answers Yes; the t_seikyu row is deleted, True is returned, and the caller goes
                ' on to delete buy.
                Case "1"
                    If seikyu_print_flg_str = "0" Then
                        '請求データの削除
                        sbSQL = "delete from t_seikyu  "

                        sbSQL = sbSQL & " where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  " &
                                " ( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  " &
                                " ( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

                        If MySqlDelete(sbSQL, True) = False Then
                            ErrRtn = False
                            Return ErrRtn
                        Else
                            ErrRtn = True
                            Return ErrRtn
                        End If
                    ElseIf seikyu_print_flg_str = "1" And nyukin_amount_dec <> 0 Then              '集金あり
                        Dim dr_delete As DialogResult = MessageBox.Show("入金額が入力されています。注文データを削除すると入金も削除されますが、よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If dr_delete <> System.Windows.Forms.DialogResult.Yes Then
                            Return False
                        Else

                            '請求データの削除
                            sbSQL = " delete from t_seikyu  "

                            sbSQL = sbSQL & " where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  " &
                                    " ( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  " &
                                    " ( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

                            If MySqlDelete(sbSQL, True) = False Then
                                ErrRtn = False
                                Return ErrRtn
                            Else
                                ErrRtn = True
                                Return ErrRtn
                            End If
                        End If
                    ElseIf seikyu_print_flg_str = "1" And nyukin_amount_dec = 0 Then              '集金なし

                        sbSQL = " delete from t_seikyu  "
                        sbSQL = sbSQL & " where ( t_seikyu.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and  " &
                                        " ( t_seikyu.seikyu_no = " & seikyu_no_lng.ToString & " ) and  " &
                                        " ( t_seikyu.seikyu_reg_dt = '" & Replace(seikyu_reg_dt_str, "'", "''") & "' )   "

                        If MySqlDelete(sbSQL, True) = False Then
                            ErrRtn = False
                            Return ErrRtn
                        Else
                            ErrRtn = True
                            Return ErrRtn
                        End If
                    ElseIf seikyu_print_flg_str = "2" Then
                        '２重請求
                        ErrRtn = False
                        ' Print flag "2" blocks the order delete outright, and nothing is deleted.
                        MessageBox.Show("請求データが作成されています。請求データを削除後に注文データを削除してください。")
                        Return ErrRtn
                    End If
            End Select
        End If

        ' Any other target or print flag combination falls through to here, allowing deletion and
        ' leaving t_seikyu untouched.
        ErrRtn = True
        Return ErrRtn

    End Function

    ''' <summary>
    ''' Returns False when the user declines or the database delete fails. Returns True when the row
    ''' is removed or the grid is already empty.
    ''' </summary>
    Private Function ue_row_delete() As Boolean
        If Uc_detail1.RowCount <= 0 Then
            Return True
        End If
        ' The index is captured once and used for the grid and all four parallel lists.
        Dim r_no As Integer = Uc_detail1.CurrentRow.Index   '削除する行番号を控える

        ' Highlights the row the dialog refers to; the selection is cleared again if the user
        ' answers No.
        Uc_detail1.Rows(r_no).Selected = True
        '削除の確認をする
        Dim dr_delete As DialogResult = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dr_delete = System.Windows.Forms.DialogResult.No Then
            Uc_detail1.Rows(r_no).Selected = False
            Return False
        End If

        '伝票キーが取れて、かつ行数もある
        If il_no = 0 OrElse il_no = Nothing Then
            'データベース処理は無し
        Else
            ' ue_detail_getdata supplies the keys, which come from the stored buydetail_ entry. As
            ' a side effect it writes grid defaults and refreshes buydetail_(r_no) just before
            ' that entry is removed.
            Dim buydetail As New cls.str_buydetail
            Call ue_detail_getdata(buydetail, r_no)

            Dim str_delete As String = ""
            '行番号があるデータは削除。ないデータはそのまま
            If buydetail.row_no <> "" Then
                ' Denno and row_no are concatenated without quotes as numbers, while the company
                ' and date are quoted with single quotes doubled.
                str_delete = "delete from buy_detail where company_cd = '" & Replace(buydetail.company_cd, "'", "''") &
                             "' and denno = " & buydetail.Denno &
                             " and den_toroku_dt = '" & Replace(buydetail.den_toroku_dt, "'", "''") & "' and row_no = " & buydetail.row_no

                ' A failure returns before any list or grid change, so the screen still matches
                ' the database.
                If MySqlDelete(str_delete, True) = False Then
                    Return False
                End If
            End If
        End If

        ' The four lists are indexed by grid row, so the same index is removed from each before
        ' the grid row goes, keeping later rows aligned. A list shorter than r_no + 1 is skipped.
        If buydetail_.Count - 1 >= r_no Then
            '画面上は行がなくても、変数にデータが残っている場合は削除
            buydetail_.RemoveAt(r_no)
        End If
        If utiwakedata1_.Count - 1 >= r_no Then
            utiwakedata1_.RemoveAt(r_no)
        End If
        If utiwakedata2_.Count - 1 >= r_no Then
            utiwakedata2_.RemoveAt(r_no)
        End If
        If utiwakedata3_.Count - 1 >= r_no Then
            utiwakedata3_.RemoveAt(r_no)
        End If
        Uc_detail1.Rows.RemoveAt(r_no)
        'データをDBから削除した後、画面上の行も削除する

        If Uc_detail1.Rows.Count <= 0 Then
            ' The grid is never left empty: a blank row is added after the last one is deleted.
            Call ue_add_row()

        End If
        ' Sets Visible to False on the cb_tenki element that the control returns for row 0.
        Uc_detail1(0, "cb_tenki").Visible = False
        Call sWaitTime(1000, "削除しました")
        Return True
    End Function

End Class
