' Turns the current user's rows in the w_yoteisakusei work table, joined to customer, into order
' slips, all inside one OleDb transaction. First the requester is looked up if one is specified,
' the slip type and its Koguti value are read, and the work rows are queried. Then a connection is
' opened and a transaction begun. For each row the code writes a header through
' Cls_Tyumon.CreateTyumonHeader, posts the billing total with seikyu_update, may stamp meibo_id on
' BUY, and writes one detail row and its breakdown rows. Radio buttons choose whose name and
' address go on the header and which code is billed. The commit comes only after the last row.
Imports cls
Imports cmn
Imports GlovalValiable
Imports ExTextBox.EX
Imports GrapeCity.Win.Calendar
Imports GrapeCity.Win.Calendar.Configuration


Partial Public Class FrmCreateCondition
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
    ''' <summary>
    ''' Returns True when the query finds no rows or when every row was written and committed, and
    ''' False when any lookup, query, connection or write step fails.
    ''' </summary>
    Private Function CreateTyumon() As Boolean
        ' Created before the branch so that, when rb_irai_sitei is checked, the properties filled
        ' by SearchKeyCustomer can be copied into every header inside the loop.
        Dim cls_customer As New Cls_customer
        Dim cls_dentype As Cls_dentype

        Dim dentype As String
        Dim dtT As DataSet
        Dim il_Denno As Long
        Dim kibo_jikan As String
        Dim kosu As Short
        Dim iCustomerID As Long
        Dim iNousaki As Long
        Dim sKoguti As String
        Dim cust_chumon_cd As String
        Dim sNosi As String
        Dim sNosiPrn As String
        Dim sSQL As String
        Dim rc As Cls_Tyumon
        Dim rowT As DataRow
        Dim csS As System.Data.OleDb.OleDbConnection
        Dim tsT As System.Data.OleDb.OleDbTransaction
        Dim il_kei_su As Long

        Dim il_cnt As Long    '回数またぎ用
        Dim il_kura_id As String    '回数またぎ用

        Dim cls_cmn As cls.Cls_cmnV3
        Dim ls_meiboid As String

        Dim in_str_buy As str_buy
        Dim in_str_buy_add As str_buy_add
        Dim in_str_buydetail As str_buydetail
        Dim in_str_buydetail_add As str_buydetail_add

        Dim il_kumiawase_amount As Long

        Dim in_syohinUtiwake As List(Of cls.buy_detail_utiwake)


        If rb_irai_sitei.Checked = True Then
            '依頼主が指定の場合
            Try
                ' A non-numeric lbl_irai_id makes CLng throw. The lookup is skipped and the
                ' function returns False.
                iCustomerID = CLng(lbl_irai_id.Text)
                ' A False result means no customer matched the id for the current company. Slips
                ' are not built for an unknown requester.
                If cls_customer.SearchKeyCustomer(iCustomerID, ClsGloval.gs_company) = False Then
                    cls_customer.Dispose()
                    Return False
                End If
            Catch ex As Exception
                cls_customer.Dispose()
                Return False
            End Try
        End If

        'デフォルト　付票を印刷する
        cust_chumon_cd = "1"
        ' With print_off checked the code becomes "0". That value is later copied to
        ' seikyu_taisyo_flg and marks each slip's payment as settled today.
        If print_off.Checked = True Then
            cust_chumon_cd = "0"
        Else
            cust_chumon_cd = "1"
        End If

        ' The combo index picks the slip type code from ListDentype. SearchKeyDenpyo then supplies
        ' that type's Koguti value, and a failed lookup leaves it Nothing.
        dentype = ListDentype(cmb_dentype.SelectedIndex)
        kosu = 0
        cls_dentype = New Cls_dentype
        If cls_dentype.SearchKeyDenpyo(dentype, ClsGloval.gs_company) = True Then
            sKoguti = cls_dentype.Koguti
        Else
            sKoguti = Nothing
        End If
        ' kosu becomes 1 only when the slip type has a non-blank Koguti value. It is written to
        ' each detail's print_su_koguti, so it is "0" otherwise.
        If BlankCheckValue(sKoguti).ToString <> "" Then
            kosu = 1
        End If
        cls_dentype.Dispose()

        '時間指定
        kibo_jikan = "0"
        ' Because kibo_jikan is set to "0" just above, this branch is taken and every detail row
        ' gets Nothing as its requested time.
        If Trim(kibo_jikan) = "0" Then
            kibo_jikan = Nothing
        End If

        '納品書
        sNosi = "0"
        ' These are crossed when written: the detail's nosi receives sNosiPrn (Nothing) and its
        ' nosiprn receives sNosi ("0").
        sNosiPrn = Nothing

        'データベースを開く
        dtT = New DataSet
        il_Denno = 1



        ' Each work row carries up to three product slots (id, quantity, unit price, amount, name,
        ' flag, combination flag), plus postage, dates and the joined customer's contact fields.
        sSQL = "SELECT w_yoteisakusei.syohin_id1, w_yoteisakusei.syohin_su1, w_yoteisakusei.syohin_tanka1, w_yoteisakusei.syohin_amount1, w_yoteisakusei.syohin_name1, w_yoteisakusei.syo_flg1, " & vbCrLf
        sSQL += "w_yoteisakusei.syohin_id2, w_yoteisakusei.syohin_su2, w_yoteisakusei.syohin_tanka2, w_yoteisakusei.syohin_amount2, w_yoteisakusei.syohin_name2, w_yoteisakusei.syo_flg2, " & vbCrLf
        sSQL += "w_yoteisakusei.syohin_id3, w_yoteisakusei.syohin_su3, w_yoteisakusei.syohin_tanka3, w_yoteisakusei.syohin_amount3, w_yoteisakusei.syohin_name3, w_yoteisakusei.syo_flg3, " & vbCrLf
        sSQL += "customer.Customer_id , customer.Customer_name ,customer.Customer_kana" & vbCrLf        'ふりがな
        sSQL += ",customer.Customer_zip, customer.Customer_add1 ,customer.Customer_add2 " & vbCrLf
        sSQL += ",customer.Customer_add3 ,customer.Customer_tel ,customer.Customer_fax " & vbCrLf
        sSQL += ",customer.Customer_keitai, customer.Customer_email, customer.Customer_nyukin " & vbCrLf
        sSQL += ",customer.Customer_hurikomi ,customer.Customer_tyukai ,customer.customer_tel2 " & vbCrLf
        sSQL += ",w_yoteisakusei.kumiawase_flg1 ,w_yoteisakusei.kumiawase_flg2 ,w_yoteisakusei.kumiawase_flg3 " & vbCrLf
        sSQL += ",customer.Customer_name2 , customer.keisyo, w_yoteisakusei.reserve_no, w_yoteisakusei.kanrino, " & vbCrLf
        sSQL += "w_yoteisakusei.haitatsu_kibo_dt, w_yoteisakusei.soryo, w_yoteisakusei.yotei_dt, w_yoteisakusei.den_toroku_dt FROM w_yoteisakusei inner join customer on customer.company_cd = w_yoteisakusei.company_cd and " & vbCrLf
        sSQL += " w_yoteisakusei.customer_id = customer.customer_id " & vbCrLf
        ' SYSTEM_USER is evaluated by the database, so only work rows tagged with the current
        ' login's name are read, and only for the current company.
        sSQL += "WHERE sysuser = SYSTEM_USER and " & " w_yoteisakusei.company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
        ' Sorting by sort_no and then customer_id keeps one customer's rows adjacent within a sort
        ' group. The run counter in the loop depends on this, and yotei_dt orders the rows inside
        ' a run.
        sSQL += "ORDER BY sort_no,  customer.Customer_id, w_yoteisakusei.yotei_dt "

        ' MySqlSelect fills dtT. A failed query ends the method before any connection or
        ' transaction exists.
        If MySqlSelect(sSQL, dtT, True) = False Then
            Return False
        End If

        ' With zero work rows nothing is opened or written, and the method falls through to return
        ' True.
        If dtT.Tables(0).Rows.Count > 0 Then
            rc = New Cls_Tyumon

            'データベースを開く
            csS = New System.Data.OleDb.OleDbConnection
            ' MSSSqlConnect prepares csS, and the connection is opened in the next step. A False
            ' result returns before Open is attempted.
            If MSSSqlConnect(csS, True) = False Then
                Return False
            End If

            Try
                ' If Open fails, the cursor is reset and a message is shown before returning
                ' False. No transaction has started yet.
                csS.Open()

            Catch ex As Exception
                If csS.State = ConnectionState.Open Then
                    csS.Close()
                End If
                Me.Cursor = Cursors.Default

                MessageBox.Show("接続に失敗しました。")
                Return False
            End Try

            '仮発事由トランザクション開始
            tsT = csS.BeginTransaction

            ' Any exception thrown inside the loop, including a DBNull date conversion, reaches
            ' the outer Catch. It rolls back the whole batch and shows the message, and Finally
            ' closes the connection on every exit path.
            Try

                il_cnt = 0
                il_kura_id = ""

                For Each rowT In dtT.Tables(0).Rows

                    ' il_cnt counts how many consecutive rows share a customer_id. For rows with
                    ' customers 10, 10, 20 it takes the values 1, 2 and 1.
                    If il_kura_id = BlankCheckValue(rowT("customer_id")).ToString Then
                        il_cnt = il_cnt + 1
                    Else
                        il_cnt = 1
                        il_kura_id = BlankCheckValue(rowT("customer_id")).ToString
                    End If

                    '伝票ヘッダの作成
                    in_str_buy = New str_buy
                    ' Denno starts as Nothing. The meibo UPDATE below reads in_str_buy.Denno after
                    ' CreateTyumonHeader has run with this structure.
                    in_str_buy.company_cd = ClsGloval.gs_company
                    in_str_buy.Denno = Nothing
                    '届け主　は一件
                    If rb_todoke_dou_irai.Checked = True Then
                        in_str_buy.Customer_id = BlankCheckValue(rowT("customer_id")).ToString
                        in_str_buy.Customer_name = BlankCheckValue(rowT("Customer_name"))
                        in_str_buy.Customer_kana = BlankCheckValue(rowT("Customer_kana"))
                        in_str_buy.Customer_zip = BlankCheckValue(rowT("Customer_zip"))
                        in_str_buy.Customer_add1 = BlankCheckValue(rowT("Customer_add1"))
                        in_str_buy.Customer_add2 = BlankCheckValue(rowT("Customer_add2"))
                        in_str_buy.Customer_add3 = BlankCheckValue(rowT("Customer_add3"))
                        in_str_buy.Customer_tel = BlankCheckValue(rowT("Customer_tel"))
                        in_str_buy.Customer_fax = BlankCheckValue(rowT("Customer_fax"))
                        in_str_buy.Customer_keitai = BlankCheckValue(rowT("Customer_keitai"))
                        in_str_buy.Customer_email = BlankCheckValue(rowT("Customer_email"))
                        in_str_buy.Customer_nyukin = BlankCheckValue(rowT("Customer_nyukin"))
                        in_str_buy.Customer_hurikomi = BlankCheckValue(rowT("Customer_hurikomi"))
                        in_str_buy.Customer_tyukai = BlankCheckValue(rowT("Customer_tyukai"))
                        in_str_buy.Customer_tel2 = BlankCheckValue(rowT("Customer_tel2"))
                        in_str_buy.Customer_name2 = BlankCheckValue(rowT("Customer_name2"))
                        in_str_buy.keisyo = BlankCheckValue(rowT("keisyo"))
                    End If
                    ' This block runs after the one above, so when both options are checked the
                    ' looked-up requester's fields replace the row's customer fields.
                    If rb_irai_sitei.Checked = True Then
                        '依頼主が指定
                        in_str_buy.Customer_id = lbl_irai_id.Text
                        in_str_buy.Customer_name = BlankCheckValue(cls_customer.Cname)
                        in_str_buy.Customer_kana = BlankCheckValue(cls_customer.Ckana)
                        in_str_buy.Customer_zip = BlankCheckValue(cls_customer.Czip)
                        in_str_buy.Customer_add1 = BlankCheckValue(cls_customer.Cadd1)
                        in_str_buy.Customer_add2 = BlankCheckValue(cls_customer.Cadd2)
                        in_str_buy.Customer_add3 = BlankCheckValue(cls_customer.Cadd3)
                        in_str_buy.Customer_tel = BlankCheckValue(cls_customer.Ctel)
                        in_str_buy.Customer_fax = BlankCheckValue(cls_customer.Cfax)
                        in_str_buy.Customer_keitai = BlankCheckValue(cls_customer.Ckeitai)
                        in_str_buy.Customer_email = BlankCheckValue(cls_customer.Cemail)
                        in_str_buy.Customer_nyukin = BlankCheckValue(cls_customer.Cnyukin)
                        in_str_buy.Customer_hurikomi = BlankCheckValue(cls_customer.Churikomi)
                        in_str_buy.Customer_tyukai = BlankCheckValue(cls_customer.Ctyukai)
                        in_str_buy.Customer_tel2 = BlankCheckValue(cls_customer.Ctel2)

                        ' Nyukin_Status is set only in this branch. Payment code "001" gives
                        ' status "1", any other code gives "2".
                        If cls_customer.Cnyukin = "001" Then
                            in_str_buy.Nyukin_Status = "1"
                        Else
                            in_str_buy.Nyukin_Status = "2"
                        End If
                        in_str_buy.Customer_name2 = BlankCheckValue(cls_customer.Cname2)
                        in_str_buy.keisyo = BlankCheckValue(cls_customer.Ckeisyo)
                    End If


                    If rb_seikyu_sitei.Checked = True Then
                        '請求先指定
                        Try
                            ' A non-numeric lbl_seikyu_id rolls back the batch and returns False.
                            iNousaki = CLng(lbl_seikyu_id.Text)
                            in_str_buy.seikyu_cd = iNousaki.ToString
                        Catch ex As Exception
                            tsT.Rollback()
                            Return False
                        End Try
                    End If
                    in_str_buy.biko = BlankCheckValue(txb_memo.Text)
                    ' With index 1 selected, the run number is appended to the memo. For example,
                    ' memo "abc" on a customer's second row becomes "abc(2回目)".
                    If cmb_huka.SelectedIndex = 1 Then
                        '振分なしの場合　備考に追加
                        Try
                            in_str_buy.biko = in_str_buy.biko & "(" & il_cnt.ToString & "回目)"
                        Catch ex As Exception
                        End Try
                    End If
                    in_str_buy.seikyu_taisyo_flg = cust_chumon_cd
                    in_str_buy.seikyu_print_flg = "0"
                    ' A print-off slip is recorded as paid: the confirmed flag is "1", the payment
                    ' date is today and the company's default payment code is used. Otherwise the
                    ' flag is "0" and no code is set.
                    If cust_chumon_cd = "0" Then
                        in_str_buy.nyukin_kakutei_flg = "1"
                        in_str_buy.snyukindt = Date.Today.ToString("yyyy/MM/dd")
                        in_str_buy.nyukin_cd = ClsGloval.gs_nyukin
                    Else
                        in_str_buy.nyukin_kakutei_flg = "0"
                        in_str_buy.nyukin_cd = Nothing
                    End If
                    ' This runs after the rb_seikyu_sitei block. When rb_todoke_dou_sei is
                    ' checked, the row's customer becomes the billing code.
                    If rb_todoke_dou_sei.Checked = True Then
                        '届け先が請求の場合
                        in_str_buy.seikyu_cd = BlankCheckValue(rowT("customer_id")).ToString
                    End If

                    ' Convert.ToDateTime throws on a DBNull registration date. The outer Catch
                    ' then rolls back every slip in the batch.
                    in_str_buy.den_toroku_dt = (Convert.ToDateTime(rowT("den_toroku_dt"))).ToString("yyyy/MM/dd")
                    in_str_buy.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    in_str_buy.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    in_str_buy.tyui_flg = "0"
                    in_str_buy_add = New str_buy_add
                    in_str_buy_add.reserve_no = Nothing
                    in_str_buy_add.kanri_no = Nothing
                    ' The color comes from one of two form fields, depending on whether the spot
                    ' option is checked.
                    If rb_spot.Checked = True Then
                        in_str_buy_add.color_number = is_color_spot
                    Else
                        in_str_buy_add.color_number = is_color
                    End If
                    ' A header failure rolls back everything written so far and closes the
                    ' connection before returning False.
                    If rc.CreateTyumonHeader(in_str_buy, csS, tsT, in_str_buy_add) = False Then
                        tsT.Rollback()
                        If csS.State = ConnectionState.Open Then
                            csS.Close()
                        End If
                        Return False

                    End If
                    '請求update　金額計算の為
                    il_kei_su = 0
                    Try
                        il_kei_su = il_kei_su + Convert.ToInt64(rowT("syohin_amount1"))
                    Catch ex As Exception
                    End Try
                    Try
                        il_kei_su = il_kei_su + Convert.ToInt64(rowT("syohin_amount2"))
                    Catch ex As Exception
                    End Try
                    Try
                        il_kei_su = il_kei_su + Convert.ToInt64(rowT("syohin_amount3"))
                    Catch ex As Exception
                    End Try
                    Try
                        il_kei_su = il_kei_su + Convert.ToInt64(rowT("soryo"))
                    Catch ex As Exception
                    End Try
                    ' The total comes from the work-table amounts, so it is computed before any
                    ' combination-product recalculation below. On failure rc is disposed and False
                    ' is returned, and Finally closes the connection.
                    If rc.seikyu_update(in_str_buy, il_kei_su, csS, tsT) = False Then
                        rc.Dispose()
                        Return False
                    End If

                    'ヘッダに名簿idをUPDATE
                    If il_meiboid = 0 Then
                        ls_meiboid = ""
                    Else
                        ls_meiboid = il_meiboid.ToString
                        Dim up_sSQL As String = "UPDATE BUY SET meibo_id = '" & ls_meiboid & "' WHere denno = " & in_str_buy.Denno _
                            & " and den_toroku_dt = '" & in_str_buy.den_toroku_dt & "' and company_cd = '" & ClsGloval.gs_company & "'"

                        If MySqlUpdateTransaction(up_sSQL, csS, tsT, True) = False Then
                            tsT.Rollback()
                            Return False
                        End If

                    End If

                    '伝票明細を作成
                    in_str_buydetail = New str_buydetail
                    ' Each slip gets a single detail row numbered "1", which holds all three
                    ' product slots of the work row.
                    in_str_buydetail.row_no = "1"
                    in_str_buydetail.Customer_id = BlankCheckValue(rowT("customer_id")).ToString
                    in_str_buydetail.Customer_name = BlankCheckValue(rowT("Customer_name"))
                    in_str_buydetail.Customer_kana = BlankCheckValue(rowT("Customer_kana"))
                    in_str_buydetail.Customer_zip = BlankCheckValue(rowT("Customer_zip"))
                    in_str_buydetail.Customer_add1 = BlankCheckValue(rowT("Customer_add1"))
                    in_str_buydetail.Customer_add2 = BlankCheckValue(rowT("Customer_add2"))
                    in_str_buydetail.Customer_add3 = BlankCheckValue(rowT("Customer_add3"))
                    in_str_buydetail.Customer_tel = BlankCheckValue(rowT("Customer_tel"))
                    in_str_buydetail.Customer_fax = BlankCheckValue(rowT("Customer_fax"))
                    in_str_buydetail.Customer_keitai = BlankCheckValue(rowT("Customer_keitai"))
                    in_str_buydetail.Customer_email = BlankCheckValue(rowT("Customer_email"))
                    in_str_buydetail.Customer_tel2 = BlankCheckValue(rowT("Customer_tel2"))
                    in_str_buydetail.Customer_name2 = BlankCheckValue(rowT("Customer_name2"))
                    in_str_buydetail.keisyo = BlankCheckValue(rowT("keisyo"))
                    in_str_buydetail.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    in_str_buydetail.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    in_str_buydetail.syohin_id1 = rowT("syohin_id1").ToString
                    in_str_buydetail.Syohin_su1 = rowT("syohin_su1").ToString
                    in_str_buydetail.Syohin_tanka1 = rowT("syohin_tanka1").ToString
                    in_str_buydetail.Syohin_amount1 = rowT("syohin_amount1").ToString
                    in_str_buydetail.dentype = dentype
                    in_str_buydetail.Soryo = rowT("soryo").ToString
                    in_str_buydetail.kibo_jikan = kibo_jikan
                    in_str_buydetail.syohin_id2 = rowT("syohin_id2").ToString
                    in_str_buydetail.Syohin_su2 = rowT("syohin_su2").ToString
                    in_str_buydetail.Syohin_tanka2 = rowT("syohin_tanka2").ToString
                    in_str_buydetail.Syohin_amount2 = rowT("syohin_amount2").ToString
                    in_str_buydetail.nosi = sNosiPrn
                    in_str_buydetail.nosiprn = sNosi
                    in_str_buydetail.company_cd = ClsGloval.gs_company
                    ' DataRow values of DBNull convert to "", and in VB "" compares equal to
                    ' Nothing. So a null or empty date is stored as Nothing instead of an empty
                    ' string.
                    If rowT("haitatsu_kibo_dt").ToString = Nothing Then
                        in_str_buydetail.haitatsu_kibo_dt = Nothing
                    Else
                        in_str_buydetail.haitatsu_kibo_dt = rowT("haitatsu_kibo_dt").ToString
                    End If
                    in_str_buydetail.syohin_id3 = rowT("syohin_id3").ToString
                    in_str_buydetail.Syohin_su3 = rowT("syohin_su3").ToString
                    in_str_buydetail.Syohin_tanka3 = rowT("syohin_tanka3").ToString
                    in_str_buydetail.Syohin_amount3 = rowT("syohin_amount3").ToString
                    in_str_buydetail.syohin_name1 = rowT("syohin_name1").ToString
                    in_str_buydetail.syohin_name2 = rowT("syohin_name2").ToString
                    in_str_buydetail.syohin_name3 = rowT("syohin_name3").ToString
                    in_str_buydetail.syo_flg1 = rowT("syo_flg1").ToString
                    in_str_buydetail.syo_flg2 = rowT("syo_flg2").ToString
                    in_str_buydetail.syo_flg3 = rowT("syo_flg3").ToString
                    in_str_buydetail.KogutiDentype = sKoguti
                    in_str_buydetail.print_su_koguti = kosu.ToString
                    ' A blank copies field prints one copy. Any other text is passed through
                    ' unchanged as the print count.
                    Try
                        If txt_maisu.Text = "" Then
                            in_str_buydetail.print_su = "1"
                        Else
                            in_str_buydetail.print_su = txt_maisu.Text
                        End If
                    Catch ex As Exception
                        in_str_buydetail.print_su = "1"
                    End Try
                    in_str_buydetail_add = New str_buydetail_add
                    in_str_buydetail_add.reserve_no = Nothing
                    in_str_buydetail_add.kanri_no = Nothing
                    If rowT("yotei_dt").ToString = Nothing Then
                        in_str_buydetail_add.yotei_dt = Nothing
                    Else
                        in_str_buydetail_add.yotei_dt = rowT("yotei_dt").ToString
                    End If

                    '内訳登録
                    in_syohinUtiwake = New List(Of cls.buy_detail_utiwake)

                    cls_cmn = New cls.Cls_cmnV3
                    il_kumiawase_amount = 0
                    in_syohinUtiwake.Clear()
                    '組み合わせ商品 1個目
                    If BlankCheckValue(rowT("kumiawase_flg1")).ToString = "1" Then
                        '組み合わせ商品
                        il_kumiawase_amount = 0
                        ' il_kumiawase_amount is reset to 0 and read back after the call as the
                        ' combination product's amount. A failed lookup rolls back the batch,
                        ' closes the connection and shows a message.
                        If cls_cmn.GetSyohinUtiwake(in_str_buydetail.syohin_id1, in_str_buydetail.row_no, "1", _
                                                    in_syohinUtiwake, il_kumiawase_amount, ClsGloval.gs_company) = False Then
                            tsT.Rollback()
                            If csS.State = ConnectionState.Open Then
                                csS.Close()
                            End If
                            Me.Cursor = Cursors.Default

                            MessageBox.Show("商品内訳データの取得に失敗しました。")
                            Return False
                        End If
                        ' For the period option, the combination amount is multiplied by the slot
                        ' quantity and the unit price is cleared to "0". For example, 1200 × 3
                        ' gives "3600".
                        If rb_period.Checked = True Then
                            il_kumiawase_amount = il_kumiawase_amount * CDec(BlankCheckValue(rowT("syohin_su1"), TypeS.Num))
                            in_str_buydetail.Syohin_amount1 = il_kumiawase_amount.ToString
                            in_str_buydetail.Syohin_tanka1 = "0"
                        End If
                    End If
                    '組み合わせ商品 2個目
                    If BlankCheckValue(rowT("kumiawase_flg2")).ToString = "1" Then
                        '組み合わせ商品
                        il_kumiawase_amount = 0
                        ' Same handling as the first slot, applied to slot 2 with its own message.
                        If cls_cmn.GetSyohinUtiwake(in_str_buydetail.syohin_id2, in_str_buydetail.row_no, "2", _
                                                    in_syohinUtiwake, il_kumiawase_amount, ClsGloval.gs_company) = False Then
                            tsT.Rollback()
                            If csS.State = ConnectionState.Open Then
                                csS.Close()
                            End If
                            Me.Cursor = Cursors.Default
                            MessageBox.Show("商品内訳2データの取得に失敗しました。")
                            Return False
                        End If
                        If rb_period.Checked = True Then
                            il_kumiawase_amount = il_kumiawase_amount * CDec(BlankCheckValue(rowT("syohin_su2"), TypeS.Num))
                            in_str_buydetail.Syohin_amount2 = il_kumiawase_amount.ToString
                            in_str_buydetail.Syohin_tanka2 = "0"
                        End If
                    End If
                    '組み合わせ商品 3個目
                    If BlankCheckValue(rowT("kumiawase_flg3")).ToString = "1" Then
                        '組み合わせ商品
                        il_kumiawase_amount = 0
                        ' Same handling as the first slot, applied to slot 3 with its own message.
                        If cls_cmn.GetSyohinUtiwake(in_str_buydetail.syohin_id3, in_str_buydetail.row_no, "3", _
                                                    in_syohinUtiwake, il_kumiawase_amount, ClsGloval.gs_company) = False Then
                            tsT.Rollback()
                            If csS.State = ConnectionState.Open Then
                                csS.Close()
                            End If
                            Me.Cursor = Cursors.Default
                            MessageBox.Show("商品内訳3データの取得に失敗しました。")
                            Return False
                        End If
                        If rb_period.Checked = True Then
                            il_kumiawase_amount = il_kumiawase_amount * CDec(BlankCheckValue(rowT("syohin_su3"), TypeS.Num))
                            in_str_buydetail.Syohin_amount3 = il_kumiawase_amount.ToString
                            in_str_buydetail.Syohin_tanka3 = "0"
                        End If
                    End If

                    ' The detail row is written only after any combination recalculation, so it
                    ' holds the adjusted amounts and unit prices.
                    If rc.CreateTyumonDetail(in_str_buy, in_str_buydetail, csS, tsT, in_str_buydetail_add) = False Then
                        tsT.Rollback()
                        If csS.State = ConnectionState.Open Then
                            csS.Close()
                        End If
                        Return False

                    End If
                    'UPDATE UTIWAKE LIST
                    ReDim in_str_buydetail.utiwake(in_syohinUtiwake.Count - 1)
                    Dim il_utiwakeCnt As Long = 0
                    ' Nothing entries are skipped without advancing the index, so any slots left
                    ' at the end of the array stay Nothing.
                    For Each itUtiwake As cls.buy_detail_utiwake In in_syohinUtiwake
                        If itUtiwake Is Nothing Then
                            Continue For
                        End If
                        in_str_buydetail.utiwake(il_utiwakeCnt) = itUtiwake
                        il_utiwakeCnt = il_utiwakeCnt + 1
                    Next
                    ' Breakdown rows are written for this detail inside the same transaction. A
                    ' failure rolls back and closes the connection like the other write steps.
                    If rc.CreateUtiwake(in_str_buydetail, in_str_buydetail.utiwake, csS, tsT) = False Then
                        tsT.Rollback()
                        If csS.State = ConnectionState.Open Then
                            csS.Close()
                        End If
                        Return False
                    End If
                    il_Denno = il_Denno + 1

                Next
                ' The commit is reached only after every work row has gone through all its writes,
                ' so those slips become visible together.
                tsT.Commit()
            Catch ex As Exception
                tsT.Rollback()
                MessageBox.Show(ex.Message)
                Return False
            Finally
                If csS.State = ConnectionState.Open Then
                    csS.Close()
                End If
            End Try
            ' Dispose runs only on the success path after Finally has closed the connection. The
            ' early Return paths inside the Try leave before this line.
            csS.Dispose()

        End If

        ' Reached both after a committed batch and when the query returned no rows.
        Return True

    End Function

End Class
