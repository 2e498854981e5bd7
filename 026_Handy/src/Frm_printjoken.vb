' Collects the print conditions for one delivery slip, saves the order and then prints it. On
' Load, InitialSetup wires the Enter key, fills the combo and sets the copy counts. Then ue_new
' either reads defaults from the INI section OKURIJOU, or SetData restores what btn_close saved
' when ReJokenFlg is set. btn_next runs ue_next, which calls GetData to copy the controls into the
' shared PrintJoken and BuyDetail, then ue_print. ue_print checks, clears per-login work tables,
' saves the order in one transaction, builds the print structures and calls the slip printer. The
' form shares Buy, BuyDetail, TotalAmount and ClsGloval with the rest of the program.
Imports cls
Imports cls.Cls_PrintJoken
Imports cmn.cmnModule
Imports cmn.modMSSSql

''' <summary>
''' The host exchanges ClsGloval with this form through the If_plugin members GetValue and SetValue.
''' </summary>
Public Class Frm_printjoken
    Implements cls.If_plugin

    ''' <summary>
    ''' InitialSetup must run first: it binds the combo's DataSource and ValueMember, which ue_new
    ''' and SetData need before they can set SelectedValue. It also fills the date boxes with today,
    ''' which SetData then overwrites with the stored values.
    ''' </summary>
    Private Sub Frm_printjoken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitialSetup()

        ' ReJokenFlg is set by btn_close and cleared by btn_next. So only a form closed without
        ' printing comes back with its previous choices; otherwise INI defaults apply.
        If ReJokenFlg = False Then
            ue_new()
        Else
            SetData()
        End If

        chk_hassou_print.Select()
    End Sub

    ''' <summary>
    ''' Starts a fresh PrintJoken and sets each control from an OKURIJOU key. The keys differ in
    ''' polarity: hassou_print, custno_print, tekiyo_print and nosi_print check their box on "1",
    ''' while uketuke_print, haitatu_print, denno_print and soryo_print check it on "0". A missing
    ''' key, treated as "0", therefore leaves the first four unchecked and the last four checked.
    ''' </summary>
    Private Sub ue_new()
        PrintJoken = New cls.Cls_PrintJoken
        Dim W_code As String = ""

        'ini設定
        GetIniFile("OKURIJOU", "hassou_print", W_code)
        ' An absent or empty key is normalised to "0" here and before every other key except
        ' koguti_print_kbn.
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "1" Then
            chk_hassou_print.Checked = True
        Else
            chk_hassou_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "takuhai_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        ' Example: "2" selects rb_irai_nonprint; any value other than "1" or "2", including a
        ' missing key, selects rb_irai_print.
        Select Case W_code
            Case "1"
                rb_takuhai_print.Checked = True
            Case "2"
                rb_irai_nonprint.Checked = True
            Case Else
                rb_irai_print.Checked = True
        End Select

        W_code = ""
        GetIniFile("OKURIJOU", "uketuke_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        ' uketuke_print "0" means the date is printed, so the date-choice radios and the three
        ' date boxes become editable.
        If W_code = "0" Then
            chk_uketuke_print.Checked = True
            rb_ukedt.Enabled = True
            rb_ukedt_sitei.Enabled = True
            txt_n.Enabled = True
            txt_tuki.Enabled = True
            txt_hi.Enabled = True
        Else
            chk_uketuke_print.Checked = False
            rb_ukedt.Enabled = False
            rb_ukedt_sitei.Enabled = False
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "uketuke_sitei", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        ' This block runs after the uketuke_print block, so the three date boxes end up enabled or
        ' disabled by uketuke_sitei alone, whatever the block above set.
        If W_code = "1" Then
            rb_ukedt_sitei.Checked = True
            txt_n.Enabled = True
            txt_tuki.Enabled = True
            txt_hi.Enabled = True
        Else
            rb_ukedt.Checked = True
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "haitatu_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "0" Then
            chk_haitatu_print.Checked = True
        Else
            chk_haitatu_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "denno_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "0" Then
            chk_denno_print.Checked = True
        Else
            chk_denno_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "custno_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "1" Then
            chk_custno_print.Checked = True
        Else
            chk_custno_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "soryo_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "0" Then
            chk_soryo_print.Checked = True
        Else
            chk_soryo_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "tekiyo_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "1" Then
            chk_tekiyo_print.Checked = True
        Else
            chk_tekiyo_print.Checked = False
        End If

        W_code = ""
        GetIniFile("OKURIJOU", "nosi_print", W_code)
        If W_code = "" Or W_code = Nothing Then W_code = "0"
        If W_code = "1" Then
            chk_nosi_print.Checked = True
        Else
            chk_nosi_print.Checked = False
        End If

        W_code = ""
        ' When ibl_koguti is set, the combo holds only the KogutiOnly entry from SetKogutiKbn, so
        ' no INI value is read and the choice is locked.
        If ibl_koguti = True Then
            cbo_koguti_print.Enabled = False
        Else
            GetIniFile("OKURIJOU", "koguti_print_kbn", W_code)
            ' A missing key defaults to "1", the value SetData uses for OkuriOnly.
            If W_code = "" Or W_code = Nothing Then W_code = "1"

            cbo_koguti_print.SelectedValue = W_code
        End If
    End Sub

    Private Sub ue_next()
        GetData()

        If ue_print() = False Then
            Exit Sub
        End If

        Dim f_after As New Frm_afterprint
        f_after.ShowDialog()
        f_after.Dispose()

        Select Case NextWindowState
            Case WState.Irai, WState.Todoke, WState.Finish
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Inverse of SetData. Four settings are stored as NonPrint flags and so are the negation of
    ''' their checkbox: Uketuke, Haitatu, Denno and Soryo. The others are stored as checked. The
    ''' date texts are copied even when their boxes are disabled.
    ''' </summary>
    Private Sub GetData()
        If chk_hassou_print.Checked = True Then
            PrintJoken.HasouPrint = True
        Else
            PrintJoken.HasouPrint = False
        End If

        If rb_takuhai_print.Checked = True Then
            PrintJoken.TakuhaiPrinting = TakuhaiPrint.TakuhaiPrint
        ElseIf rb_irai_nonprint.Checked = True Then
            PrintJoken.TakuhaiPrinting = TakuhaiPrint.NonPrint
        Else
            PrintJoken.TakuhaiPrinting = TakuhaiPrint.IraiPrint
        End If

        If chk_uketuke_print.Checked = True Then
            PrintJoken.UketukeNonPrint = False
        Else
            PrintJoken.UketukeNonPrint = True
        End If

        If rb_ukedt_sitei.Checked = True Then
            PrintJoken.UketukeSitei = True
        Else
            PrintJoken.UketukeSitei = False
        End If

        PrintJoken.UketukeYear = txt_n.Text

        PrintJoken.UketukeMonth = txt_tuki.Text

        PrintJoken.UketukeDay = txt_hi.Text

        If chk_haitatu_print.Checked = True Then
            PrintJoken.HaitatuNonPrint = False
        Else
            PrintJoken.HaitatuNonPrint = True
        End If

        If chk_denno_print.Checked = True Then
            PrintJoken.DennoNonPrint = False
        Else
            PrintJoken.DennoNonPrint = True
        End If

        If chk_custno_print.Checked = True Then
            PrintJoken.CustNoPrint = True
        Else
            PrintJoken.CustNoPrint = False
        End If

        If chk_soryo_print.Checked = True Then
            PrintJoken.SoryoNonPrint = False
        Else
            PrintJoken.SoryoNonPrint = True
        End If

        If chk_tekiyo_print.Checked = True Then
            PrintJoken.TekiyoPrint = True
        Else
            PrintJoken.TekiyoPrint = False
        End If

        If chk_nosi_print.Checked = True Then
            PrintJoken.NoshiPrint = True
        Else
            PrintJoken.NoshiPrint = False
        End If

        ' The combo's bound strValue goes straight into KogutiPrint, which ue_print later switches
        ' on.
        PrintJoken.KogutiPrint = cbo_koguti_print.SelectedValue

        ' Copy counts go into BuyDetail rather than PrintJoken, and SetData reads them back from
        ' there. BlankCheckValue with TypeS.Num is used so a blank box still yields a numeric
        ' value.
        BuyDetail.print_su = BlankCheckValue(txt_print_su.Text, TypeS.Num)
        BuyDetail.print_su_koguti = BlankCheckValue(txt_koguti_su.Text, TypeS.Num)
    End Sub

    ''' <summary>
    ''' Restores the controls from PrintJoken and BuyDetail when the form is reopened after
    ''' btn_close, mirroring GetData flag by flag.
    ''' </summary>
    Private Sub SetData()
        If PrintJoken.HasouPrint = True Then
            chk_hassou_print.Checked = True
        Else
            chk_hassou_print.Checked = False
        End If

        If PrintJoken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            rb_takuhai_print.Checked = True
        ElseIf PrintJoken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            rb_irai_nonprint.Checked = True
        Else
            rb_irai_print.Checked = True
        End If

        If PrintJoken.UketukeNonPrint = False Then
            chk_uketuke_print.Checked = True
            rb_ukedt.Enabled = True
            rb_ukedt_sitei.Enabled = True
            txt_n.Enabled = True
            txt_tuki.Enabled = True
            txt_hi.Enabled = True
        Else
            chk_uketuke_print.Checked = False
            rb_ukedt.Enabled = False
            rb_ukedt_sitei.Enabled = False
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If

        ' The date boxes follow UketukeSitei here, overriding the Enabled state set by the
        ' UketukeNonPrint block above.
        If PrintJoken.UketukeSitei = True Then
            rb_ukedt_sitei.Checked = True
            txt_n.Enabled = True
            txt_tuki.Enabled = True
            txt_hi.Enabled = True
        Else
            rb_ukedt_sitei.Checked = False
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If

        txt_n.Text = PrintJoken.UketukeYear
        txt_tuki.Text = PrintJoken.UketukeMonth
        txt_hi.Text = PrintJoken.UketukeDay

        If PrintJoken.HaitatuNonPrint = False Then
            chk_haitatu_print.Checked = True
        Else
            chk_haitatu_print.Checked = False
        End If

        If PrintJoken.DennoNonPrint = False Then
            chk_denno_print.Checked = True
        Else
            chk_denno_print.Checked = False
        End If

        If PrintJoken.CustNoPrint = True Then
            chk_custno_print.Checked = True
        Else
            chk_custno_print.Checked = False
        End If

        If PrintJoken.SoryoNonPrint = False Then
            chk_soryo_print.Checked = True
        Else
            chk_soryo_print.Checked = False
        End If

        If PrintJoken.TekiyoPrint = True Then
            chk_tekiyo_print.Checked = True
        Else
            chk_tekiyo_print.Checked = False
        End If

        If PrintJoken.NoshiPrint = True Then
            chk_nosi_print.Checked = True
        Else
            chk_nosi_print.Checked = False
        End If

        ' Any KogutiPrint value outside the three known ones falls back to "1", the same entry as
        ' OkuriOnly.
        Select Case PrintJoken.KogutiPrint
            Case Koguti.OkuriOnly
                cbo_koguti_print.SelectedValue = "1"
            Case Koguti.KogutiOnly
                cbo_koguti_print.SelectedValue = "2"
            Case Koguti.OkuriKogutiBoth
                cbo_koguti_print.SelectedValue = "3"
            Case Else
                cbo_koguti_print.SelectedValue = "1"
        End Select

        ' Counts come from BuyDetail, where GetData stored them, and overwrite the defaults
        ' InitialSetup set.
        txt_print_su.Text = BuyDetail.print_su
        txt_koguti_su.Text = BuyDetail.print_su_koguti
    End Sub

    ''' <summary>
    ''' Runs inside ue_update before the transaction opens. When gs_taiken is set it counts every
    ''' row in buy and refuses to continue past 40. It then adds this slip's fee and three product
    ''' amounts to the running TotalAmount. Example: TotalAmount 1000, Soryo 500, amounts 2000, 0
    ''' and 0 give 3500. A value Convert.ToDecimal cannot parse, such as an empty string, shows a
    ''' message and returns False.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        If ClsGloval.gs_taiken = True Then
            Dim ds_chk As New DataSet
            Dim W_SQL As String
            W_SQL = "Select Count(*) as kensu From buy"
            ' This count query runs on its own, outside the transaction that ue_update opens
            ' afterwards.
            If MySqlSelect(W_SQL, ds_chk, True) = False Then
                Return False
            End If

            Dim W_kensu As Int64
            ' COUNT returns one row, and the loop keeps its value. A value that cannot convert is
            ' treated as 0, which lets the check pass.
            If ds_chk.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds_chk.Tables(0).Rows
                    Try
                        W_kensu = Convert.ToInt64(dr.Item("kensu"))
                    Catch ex As Exception
                        W_kensu = 0
                    End Try
                Next
            End If

            ' The limit is strict: 40 existing rows still pass and 41 block.
            If W_kensu > 40 Then
                MessageBox.Show("体験版のため、これ以上印刷を行うことができません。")
                Return False
            End If
        End If

        Try
            TotalAmount = TotalAmount + Convert.ToDecimal(BuyDetail.Soryo) + Convert.ToDecimal(BuyDetail.Syohin_amount1) + Convert.ToDecimal(BuyDetail.Syohin_amount2) + Convert.ToDecimal(BuyDetail.Syohin_amount3)
        Catch ex As Exception
            MessageBox.Show("合計金額の取得に失敗しました")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Saves the order. ue_preupdate runs first, so TotalAmount is already increased when UpdSeikyu
    ''' reads it. The header is written only for a new row; the detail and the billing update always
    ''' run. Any step returning False or throwing rolls the whole transaction back. ue_print
    ''' restores TotalAmount whenever this returns False.
    ''' </summary>
    Private Function ue_update(ByVal j As Cls_PrintJoken) As Boolean
        If ue_preupdate() = False Then
            Return False
        End If

        Dim con As New OleDb.OleDbConnection
        If MSSSqlConnect(con, True) = False Then
            Return False
        End If

        Try
            con.Open()
        Catch ex As Exception
            ' The open failed, so no transaction exists yet; the connection is closed only if it
            ' somehow reports Open.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' Header, detail and billing all share this transaction, so they are committed together or
        ' not at all.
        Dim tx As OleDb.OleDbTransaction = con.BeginTransaction()

        ' Only a NewRow writes the header through UpdHeader, which also assigns a customer id to a
        ' new sender. For other rows the detail is added under the Buy already held.
        Try
            '更新処理
            If RowStatus = kihon.EnumRowStatus.NewRow Then
                'ヘッダー更新
                If UpdHeader(Buy, con, tx) = False Then
                    tx.Rollback()

                    If con.State = ConnectionState.Open Then
                        con.Close()
                    End If

                    Return False
                End If
            End If

            'サブ更新
            If UpdDetail(Buy, BuyDetail, con, tx, j) = False Then
                tx.Rollback()

                If con.State = ConnectionState.Open Then
                    con.Close()
                End If

                Return False
            End If

            ' Runs after the detail so that the billing update sees the detail written earlier in
            ' the same transaction, along with the already increased TotalAmount.
            If UpdSeikyu(Buy, con, tx) = False Then
                tx.Rollback()

                If con.State = ConnectionState.Open Then
                    con.Close()
                End If

                Return False
            End If

            'コミット
            tx.Commit()

        Catch ex As Exception
            ' An exception from any update lands here, for example an Int16 overflow in GetRowNo.
            ' It is rolled back and shown, and Finally closes the connection.
            tx.Rollback()
            MessageBox.Show(ex.Message)

            Return False
        Finally
            'コネクションクローズ
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

        con.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Returns False at the first failing step. Order: Shift check, the dentype check, clearing the
    ''' per-login work tables, saving via ue_update, building recipient, sender and product data,
    ''' printing by KogutiPrint mode, then the two StartModule runs. Steps that fail after ue_update
    ''' leave the order saved.
    ''' </summary>
    Private Function ue_print() As Boolean
        ' Holding Shift while the button is activated switches every print call below to preview.
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            PrintJoken.PreviewFlg = True
        Else
            PrintJoken.PreviewFlg = False
        End If
        'タクネコチェック
        Dim yp As New Hashtable
        ' And binds tighter than Or, so this is dentype 146–147 or 158–168. The comparisons are on
        ' strings: "160" falls inside and "150" outside.
        If BuyDetail.dentype >= "146" And BuyDetail.dentype <= "147" Or BuyDetail.dentype >= "158" And BuyDetail.dentype <= "168" Then
            ' The copy count is parsed again from the text box and sent with dentype as a
            ' one-entry table. A False result from CheckYpriPrint aborts before any data is
            ' deleted or saved.
            Dim strSu As Int64 = BlankCheckValue(txt_print_su.Text, TypeS.Num).ToString
            yp.Add(BuyDetail.dentype, strSu)
            Dim kp As New DrataVio.Cls_sollatecdentoiawase
            If kp.CheckYpriPrint(ClsGloval.gs_company, yp) = False Then
                kp.Dispose()
                Return False
            End If
            kp.Dispose()
        End If
        'B2とヤマト小口印刷の連携
        Dim str_sql As String
        str_sql = ""
        ' SYSTEM_USER is the SQL Server login name, so only rows left by the current login are
        ' cleared. These deletes run before and outside the save transaction.
        str_sql &= "DELETE FROM PrintKoguti Where UserName = SYSTEM_USER"
        If MySqlDelete(str_sql, True) = False Then
            MessageBox.Show("小口データの初期化に失敗しました。")
            Return False
        End If
        'kurunekoの内部処理作成物
        str_sql = ""
        str_sql &= "DELETE FROM KronekoB2 Where UserName = SYSTEM_USER"
        If MySqlDelete(str_sql, True) = False Then
            MessageBox.Show("B2データの初期化に失敗しました。")
            Return False
        End If

        'Update実行
        Dim W_total As Decimal = TotalAmount
        If ue_update(PrintJoken) = False Then
            TotalAmount = W_total
            Return False
        End If

        ' PrtCustomer, the recipient, is filled from BuyDetail, and PrrSender, the sender, from
        ' Buy. Both run after ue_update, so they see any ids and numbers the save assigned.
        Dim PrtCustomer As New print.str_print
        Dim PrrSender As New print.str_print

        '宅配管理者の設定
        PrtCustomer.address1 = BuyDetail.Customer_add1 & BuyDetail.Customer_add2
        PrtCustomer.address2 = BuyDetail.Customer_add3
        PrtCustomer.fax = BuyDetail.Customer_fax
        ' CustNoPrint governs the id on both the recipient and the sender side.
        If PrintJoken.CustNoPrint = True Then
            PrtCustomer.id = BuyDetail.Customer_id
        Else
            PrtCustomer.id = ""
        End If

        PrtCustomer.kana = BuyDetail.Customer_kana
        PrtCustomer.name1 = BuyDetail.Customer_name
        PrtCustomer.tel = BuyDetail.Customer_tel
        PrtCustomer.yagou = BuyDetail.Customer_name2
        PrtCustomer.zip = BuyDetail.Customer_zip
        '加工伝票用
        PrtCustomer.Denno = BuyDetail.Denno
        PrtCustomer.den_toroku_dt = BuyDetail.den_toroku_dt
        PrtCustomer.row_no = BuyDetail.row_no

        '依頼主は共通情報
        PrrSender.address1 = Buy.Customer_add1 & Buy.Customer_add2
        PrrSender.address2 = Buy.Customer_add3
        PrrSender.fax = Buy.Customer_fax
        If PrintJoken.CustNoPrint = True Then
            PrrSender.id = Buy.Customer_id
        Else
            PrrSender.id = ""
        End If

        PrrSender.kana = Buy.Customer_kana
        PrrSender.name1 = Buy.Customer_name
        PrrSender.tel = Buy.Customer_tel
        PrrSender.yagou = Buy.Customer_name2
        PrrSender.zip = Buy.Customer_zip

        ' Sender substitution applies only when sender and recipient share a customer id. TakuhaiPrint
        ' puts the company's own details in the sender fields, NonPrint blanks them, and IraiPrint
        ' keeps the sender as is.
        If PrintJoken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            '依頼主と届け先が同じ場合は設定をかえる
            If Buy.Customer_id = BuyDetail.Customer_id Then
                ' The sender becomes the company record for gs_company: company_name goes to
                ' yagou, daihyo_name to name1, and id and kana are blanked.
                Dim clc As New Cls_company

                clc.SearchKey(ClsGloval.gs_company)

                PrrSender.address1 = clc.company_add1
                PrrSender.address2 = clc.company_add2
                PrrSender.fax = clc.company_fax
                PrrSender.id = ""
                PrrSender.kana = ""
                PrrSender.name1 = clc.daihyo_name
                PrrSender.tel = clc.company_tel
                PrrSender.yagou = clc.company_name
                PrrSender.zip = clc.company_zip

                clc.Dispose()
            End If
        ElseIf PrintJoken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            If Buy.Customer_id = BuyDetail.Customer_id Then
                PrrSender.address1 = ""
                PrrSender.address2 = ""
                PrrSender.fax = ""
                PrrSender.id = ""
                PrrSender.kana = ""
                PrrSender.name1 = ""
                PrrSender.tel = ""
                PrrSender.yagou = ""
                PrrSender.zip = ""
            End If
        End If

        '商品情報
        Dim prtsyohin As New print.str_syohin_print
        Dim csy As New Cls_syohin
        ' Each of the three product slots is looked up separately. Only a product whose print_flg
        ' is 1 is printed; any other value blanks all five of its fields.
        csy.SearchKeySyohin(BuyDetail.syohin_id1, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        If csy.print_flg = 1 Then
            prtsyohin.hinmei = BuyDetail.syohin_name1
            prtsyohin.syocd = BuyDetail.syohin_id1
            prtsyohin.suryo = BuyDetail.Syohin_su1
            prtsyohin.tanka = BuyDetail.Syohin_tanka1
            prtsyohin.amount1 = BuyDetail.Syohin_amount1
        Else
            prtsyohin.hinmei = ""
            prtsyohin.syocd = ""
            prtsyohin.suryo = ""
            prtsyohin.tanka = ""
            prtsyohin.amount1 = ""
        End If
        csy.Dispose()

        csy = New Cls_syohin
        csy.SearchKeySyohin(BuyDetail.syohin_id2, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        If csy.print_flg = 1 Then
            prtsyohin.syocd2 = BuyDetail.syohin_id2
            prtsyohin.hinmei2 = BuyDetail.syohin_name2
            prtsyohin.suryo2 = BuyDetail.Syohin_su2
            prtsyohin.tanka2 = BuyDetail.Syohin_tanka2
            prtsyohin.amount2 = BuyDetail.Syohin_amount2
        Else
            prtsyohin.syocd2 = ""
            prtsyohin.hinmei2 = ""
            prtsyohin.suryo2 = ""
            prtsyohin.tanka2 = ""
            prtsyohin.amount2 = ""
        End If
        csy.Dispose()


        csy = New Cls_syohin
        csy.SearchKeySyohin(BuyDetail.syohin_id3, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        If csy.print_flg = 1 Then
            prtsyohin.syocd3 = BuyDetail.syohin_id3
            prtsyohin.hinmei3 = BuyDetail.syohin_name3
            prtsyohin.suryo3 = BuyDetail.Syohin_su3
            prtsyohin.tanka3 = BuyDetail.Syohin_tanka3
            prtsyohin.amount3 = BuyDetail.Syohin_amount3
        Else
            prtsyohin.syocd3 = ""
            prtsyohin.hinmei3 = ""
            prtsyohin.suryo3 = ""
            prtsyohin.tanka3 = ""
            prtsyohin.amount3 = ""
        End If
        csy.Dispose()

        '受付日
        If PrintJoken.UketukeNonPrint = True Then
            prtsyohin.ukeyy = ""
            prtsyohin.ukemm = ""
            prtsyohin.ukedd = ""
        Else
            If PrintJoken.UketukeSitei = True Then
                prtsyohin.ukeyy = PrintJoken.UketukeYear
                prtsyohin.ukemm = PrintJoken.UketukeMonth
                prtsyohin.ukedd = PrintJoken.UketukeDay
            Else
                prtsyohin.ukeyy = Convert.ToDateTime(BuyDetail.den_toroku_dt).Year.ToString("0000")
                prtsyohin.ukemm = Convert.ToDateTime(BuyDetail.den_toroku_dt).Month.ToString("00")
                prtsyohin.ukedd = Convert.ToDateTime(BuyDetail.den_toroku_dt).Day.ToString("00")
            End If
        End If

        prtsyohin.juryo = ""
        prtsyohin.kikaku = ""
        prtsyohin.lcd = ""
        ' With TekiyoPrint the memo carries tekiyo_cd, the code itself.
        If PrintJoken.TekiyoPrint = True Then
            prtsyohin.memo = BuyDetail.tekiyo_cd
        Else
            prtsyohin.memo = ""
        End If

        prtsyohin.rcd = ""
        ' The desired time is always passed on; no condition governs it.
        prtsyohin.kiboyotei_time = BuyDetail.kibo_jikan

        '送料関連
        If PrintJoken.SoryoNonPrint = True Then
            ' Hiding the fee only blanks this field; the total computed next still includes
            ' BuyDetail.Soryo.
            prtsyohin.soryo = ""
        Else
            prtsyohin.soryo = BuyDetail.Soryo
        End If
        ' The slip's total: the products' amounts and the fee, as the sheet's 合計 sums them.
        prtsyohin.totalamount = (Convert.ToDecimal(BuyDetail.Soryo) + Convert.ToDecimal(BuyDetail.Syohin_amount1) + Convert.ToDecimal(BuyDetail.Syohin_amount2) + Convert.ToDecimal(BuyDetail.Syohin_amount3)).ToString

        If PrintJoken.DennoNonPrint = True Then
            prtsyohin.denban = ""
        Else
            ' The slip number joins Denno and sort_no, for example Denno 123 with sort_no 2 gives
            ' "123-2".
            prtsyohin.denban = BuyDetail.Denno & "-" & BuyDetail.sort_no
        End If

        If PrintJoken.NoshiPrint = True Then
            prtsyohin.nosi = BuyDetail.noshi_name
        Else
            prtsyohin.nosi = ""
        End If

        '配達日
        If PrintJoken.HaitatuNonPrint = True Then
            'なにもしない
        Else
            ' hasoubi keeps its default when the date is hidden or no desired date exists.
            If BuyDetail.haitatsu_kibo_dt Is Nothing Then
                'なにもしない
            Else
                prtsyohin.hasoubi = Convert.ToDateTime(BuyDetail.haitatsu_kibo_dt)
            End If
        End If

        '印刷処理呼び出し
        Select Case PrintJoken.KogutiPrint
            ' f_get_print_exe reports success only with the exact string "ok"; anything else is
            ' shown after the error text and stops printing.
            Case Cls_PrintJoken.Koguti.OkuriOnly
                Dim w_print As String = ""

                w_print = print.mod_den.f_get_print_exe(BuyDetail.dentype, PrtCustomer, PrrSender, prtsyohin, System.Convert.ToDecimal(BuyDetail.print_su), PrintJoken.HasouPrint, PrintJoken.PreviewFlg, ClsGloval.gs_company, PrintJoken, Nothing, Nothing)

                If w_print <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & w_print)

                    Return False
                End If

            Case Cls_PrintJoken.Koguti.KogutiOnly
                '小口印刷のみ
                Dim w_print As String = ""

                ' With an empty KogutiDentype nothing is printed in this mode, yet ue_print still
                ' goes on and returns True. suryo is replaced by the sum of both counts, for
                ' example print_su 1 and print_su_koguti 2 print as "3".
                If BuyDetail.KogutiDentype <> "" Then
                    prtsyohin.suryo = (Convert.ToInt64(BuyDetail.print_su_koguti) + Convert.ToInt64(BuyDetail.print_su)).ToString
                    w_print = print.mod_den.f_get_print_exe(BuyDetail.KogutiDentype, PrtCustomer, PrrSender, prtsyohin, System.Convert.ToDecimal(BuyDetail.print_su_koguti), PrintJoken.HasouPrint, PrintJoken.PreviewFlg, ClsGloval.gs_company, PrintJoken, Nothing, Nothing)

                    If w_print <> "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & w_print)
                        Return False
                    End If

                End If
            ' The sender slip prints first with the product quantities. suryo is overwritten only
            ' afterwards, for the second slip.
            Case Cls_PrintJoken.Koguti.OkuriKogutiBoth
                '両方印刷するとき
                Dim w_print As String = ""
                'まずは依頼主印刷
                w_print = print.mod_den.f_get_print_exe(BuyDetail.dentype, PrtCustomer, PrrSender, prtsyohin, System.Convert.ToDecimal(BuyDetail.print_su), PrintJoken.HasouPrint, PrintJoken.PreviewFlg, ClsGloval.gs_company, PrintJoken, Nothing, Nothing)

                If w_print <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & w_print)
                    Return False
                End If

                If BuyDetail.KogutiDentype <> "" Then
                    'つぎに小口票
                    prtsyohin.suryo = (Convert.ToInt64(BuyDetail.print_su_koguti) + Convert.ToInt64(BuyDetail.print_su)).ToString
                    w_print = ""
                    w_print = print.mod_den.f_get_print_exe(BuyDetail.KogutiDentype, PrtCustomer, PrrSender, prtsyohin, System.Convert.ToDecimal(BuyDetail.print_su_koguti), PrintJoken.HasouPrint, PrintJoken.PreviewFlg, ClsGloval.gs_company, PrintJoken, Nothing, Nothing)

                    If w_print <> "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & w_print)
                        Return False
                    End If
                End If
        End Select

        'クロネコの内部データをもとにCSVの作成
        Dim sb2 As New DrataVio.StartModule
        ' Both modules run only after every print call has succeeded; the first gets the preview
        ' flag. The "108" passed to KogutiPrint is the same KogutiDentype for which InitialSetup
        ' defaults the count to 2.
        sb2.start("", ClsGloval, False, PrintJoken.PreviewFlg)
        sb2.Dispose()


        Dim str_k As New KogutiPrint.StartModule
        str_k.start("108", ClsGloval)
        str_k.Dispose()


        Return True
    End Function

    ''' <summary>
    ''' Writes the sender and the order header. A sender without a Customer_id gets a new number
    ''' from f_get_denno and is inserted from IraiData; an existing one is updated only if
    ''' IraiModFlg is set. Billing fields come from TYUMONSYO seikyu_print, default "1". buy is
    ''' ByRef so the caller's Buy keeps the new id and fields.
    ''' </summary>
    Public Function UpdHeader(ByRef buy As cls.str_buy, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim w_note As String
        'UpdHeaderでは依頼主の処理を行う
        If buy.Customer_id = Nothing Then
            '新規作成

            'お客様ワーク番号取得
            Dim g_no As Int64

            ' The number is drawn inside the caller's transaction, so a rollback also undoes the
            ' insert that uses it.
            If cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", g_no, ClsGloval.gs_company, "2", con, tx) = False Then
                Return False
            End If

            If IraiData.InsertCustomer(g_no, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) = False Then
                Return False
            End If

            ' Storing the new id lets UpdDetail copy it when the recipient is the same as the
            ' sender.
            buy.Customer_id = g_no.ToString
        Else
            '更新処理
            If IraiModFlg = True Then
                If IraiData.UpdateCustomer(Convert.ToInt64(buy.Customer_id), ClsGloval.gs_company, con, tx) = False Then
                    Return False
                End If
            End If
        End If

        'INIファイル追加分
        w_note = ""
        GetIniFile("TYUMONSYO", "seikyu_print", w_note)
        If w_note = "" Or w_note = Nothing Then w_note = "1"
        ' Without ClsUnit.Seikyu the INI value is ignored, so "0" can only take effect when that
        ' flag is on.
        If ClsGloval.ClsUnit.Seikyu = False Then
            '単価契約なしならば、請求対象外設定
            w_note = "1"
        End If
        ' "0" stores the order as already paid: print flag 1, excluded from billing, payment dated
        ' today with code gs_nyukin and confirmed. Any other value makes it a billing target with
        ' no payment date.
        If w_note = "0" Then
            buy.seikyu_print_flg = "1"
            buy.seikyu_print_dt = Nothing
            buy.seikyu_reg_dt = Nothing
            buy.seikyu_no = Nothing
            buy.seikyu_taisyo_flg = "0"
            buy.snyukindt = Today.ToString("yyyy/MM/dd")
            buy.nyukin_kakutei_flg = "1"
            buy.nyukin_cd = ClsGloval.gs_nyukin
        Else
            buy.seikyu_print_flg = "0"
            buy.seikyu_print_dt = Nothing
            buy.seikyu_reg_dt = Nothing
            buy.seikyu_no = Nothing
            buy.seikyu_taisyo_flg = "1"
            buy.snyukindt = Nothing
        End If


        buy.Denno = Nothing 'センター連携もあるため

        buy.den_toroku_dt = Today.ToString("yyyy/MM/dd")
        buy.company_cd = ClsGloval.gs_company
        '依頼主
        buy.Customer_name = IraiData.Cname
        buy.Customer_kana = IraiData.Ckana
        buy.Customer_zip = IraiData.Czip
        buy.Customer_add1 = IraiData.Cadd1
        buy.Customer_add2 = IraiData.Cadd2
        buy.Customer_add3 = IraiData.Cadd3
        buy.Customer_tel = IraiData.Ctel
        buy.Customer_tel2 = IraiData.Ctel2
        buy.Customer_fax = IraiData.Cfax
        buy.Customer_keitai = IraiData.Ckeitai
        buy.Customer_email = IraiData.Cemail
        buy.Customer_nyukin = IraiData.Cnyukin
        buy.Customer_hurikomi = IraiData.Churikomi
        buy.Customer_tyukai = IraiData.Ctyukai
        buy.Customer_name2 = IraiData.Cname2

        'タクネコなしバージョン
        buy.Customer_koza = ""

        '仮
        buy.seikyu_cd = buy.Customer_id


        ' The remaining fields are fixed defaults for a freshly entered header.
        buy.keisyo = IraiData.Ckeisyo
        buy.nyukin_dt = Nothing   '遠きて 未入金　 着きて 未納品
        buy.print_flg = "0"
        buy.entry_kbn = "1"             ' 入力区分 "1"
        buy.biko = ""
        buy.tyui_flg = "0"

        Dim clc As New Cls_Tyumon

        ' A False result leaves the caller to roll back the transaction.
        If clc.CreateTyumonHeader(buy, con, tx, Nothing) = False Then
            clc.Dispose()
            Return False
        End If

        Return True
    End Function

    Public Function UpdDetail(ByVal buy As cls.str_buy, ByRef buydetail As cls.str_buydetail, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction, ByVal j As Cls_PrintJoken) As Boolean

        If IraiDouFlg = True Then
            '依頼主と同じ場合の処理
            buydetail.Customer_id = buy.Customer_id
            buydetail.Customer_name = IraiData.Cname
            buydetail.Customer_kana = IraiData.Ckana
            buydetail.Customer_zip = IraiData.Czip
            buydetail.Customer_add1 = IraiData.Cadd1
            buydetail.Customer_add2 = IraiData.Cadd2
            buydetail.Customer_add3 = IraiData.Cadd3
            buydetail.Customer_tel = IraiData.Ctel
            buydetail.Customer_tel2 = IraiData.Ctel2
            buydetail.Customer_fax = IraiData.Cfax
            buydetail.Customer_email = IraiData.Cemail
            buydetail.Customer_name2 = IraiData.Cname2
            buydetail.Customer_keitai = IraiData.Ckeitai
            buydetail.keisyo = IraiData.Ckeisyo
        Else
            '依頼主と同じでない場合の処理
            If buydetail.Customer_id = Nothing Then
                '新規作成

                'お客様ワーク番号取得
                Dim g_no As Int64

                ' Drawn from the same 'お客様番号' numbering as UpdHeader, inside the same transaction.
                If cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", g_no, ClsGloval.gs_company, "2", con, tx) = False Then
                    Return False
                End If

                If TodokeData.InsertCustomer(g_no, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) = False Then
                    Return False
                End If

                buydetail.Customer_id = g_no.ToString
            Else
                '更新処理
                If TodokeModFlg = True Then
                    If TodokeData.UpdateCustomer(Convert.ToInt64(buydetail.Customer_id), ClsGloval.gs_company, con, tx) = False Then
                        Return False
                    End If
                End If
            End If
            buydetail.Customer_name = TodokeData.Cname
            buydetail.Customer_kana = TodokeData.Ckana
            buydetail.Customer_zip = TodokeData.Czip
            buydetail.Customer_add1 = TodokeData.Cadd1
            buydetail.Customer_add2 = TodokeData.Cadd2
            buydetail.Customer_add3 = TodokeData.Cadd3
            buydetail.Customer_tel = TodokeData.Ctel
            buydetail.Customer_tel2 = TodokeData.Ctel2
            buydetail.Customer_fax = TodokeData.Cfax
            buydetail.Customer_email = TodokeData.Cemail
            buydetail.Customer_name2 = TodokeData.Cname2
            buydetail.Customer_keitai = TodokeData.Ckeitai
            buydetail.keisyo = TodokeData.Ckeisyo
        End If

        Dim row As Integer
        Dim sort As Integer

        'row_noとsort_noの取得
        If GetRowNo(buy, row, sort, con, tx) = False Then
            Return False
        End If

        ' row_no and sort_no are both one above the current maxima for this Denno, so a slip
        ' number built from sort_no is unique within the order.
        buydetail.row_no = row.ToString
        buydetail.sort_no = sort.ToString


        buydetail.company_cd = ClsGloval.gs_company
        buydetail.print_flg = "1"

        buydetail.nosiprn = "0"
        'デフォルトの出荷日
        If buydetail.dentype = "999" Then
            '加工伝票の時は登録日を出荷日に「物流」2015/04/14
            buydetail.hasou_dt = Today.ToString("yyyy/MM/dd")
        Else
            ' For types other than "999" the gs_autohasou_uke block below always reassigns
            ' hasou_dt. The value set here survives only when gs_autohasou_uke and UketukeSitei
            ' are both set and the typed date fails to parse.
            If ClsGloval.gs_autohasou = True Then
                '自動の場合は受付日を出荷日に設定する。
                buydetail.hasou_dt = Date.Today.AddDays(ClsGloval.gl_relativeday)
            Else
                'nullにする
                buydetail.hasou_dt = Nothing
            End If

            If ClsGloval.gs_autohasou_uke = True Then
                If j.UketukeSitei = True Then
                    '指定印字のとき
                    Try
                        ' Example: with gl_relativeday 2 the shipping date is two days after the
                        ' typed date. A date that fails to parse is ignored silently, leaving
                        ' hasou_dt as it was.
                        Dim dt_uketuke As Date = Date.Parse(j.UketukeYear & "/" & j.UketukeMonth & "/" & j.UketukeDay)
                        buydetail.hasou_dt = dt_uketuke.AddDays(ClsGloval.gl_relativeday)
                    Catch ex As Exception

                    End Try
                Else
                    'nullにする
                    buydetail.hasou_dt = Nothing
                End If
            Else
                'nullにする
                buydetail.hasou_dt = Nothing
            End If
        End If

        ' print_dt is stored in the same yyyy/MM/dd text form as hasou_dt for type "999".
        buydetail.hasou_kaisu = "1"

        '印刷日時
        buydetail.print_dt = Today.ToString("yyyy/MM/dd")

        ' Every non-Nothing breakdown entry gets this detail's row_no and sort_no, so
        ' CreateUtiwake links it to the row written just before.
        If buydetail.utiwake Is Nothing = False Then
            '内訳関連の値を設定する
            For Each wk As cls.buy_detail_utiwake In buydetail.utiwake
                If (wk Is Nothing) Then
                Else
                    wk.row_no = buydetail.row_no
                    wk.sort_no = buydetail.sort_no
                End If
            Next
        End If

        '更新処理
        Dim clc As New Cls_Tyumon
        ' The breakdown is written only after the detail succeeds, and either failure returns
        ' False so ue_update rolls back.
        If clc.CreateTyumonDetail(buy, buydetail, con, tx, Nothing) = True Then
            '詳細の内訳（サブの内訳）
            If clc.CreateUtiwake(buydetail, buydetail.utiwake, con, tx) = False Then
                clc.Dispose()
                Return False
            End If
        Else
            clc.Dispose()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Hands TotalAmount, already increased by ue_preupdate, to seikyu_update inside the save
    ''' transaction.
    ''' </summary>
    Private Function UpdSeikyu(ByRef buy As cls.str_buy, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        Dim clc As New Cls_Tyumon
        If clc.seikyu_update(buy, TotalAmount, con, tx) = False Then
            clc.Dispose()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Finds the next row and sort numbers for this company, Denno and den_toroku_dt by taking each
    ''' MAX and adding 1. Example: existing maxima 3 and 3 give 4 and 4. Because it queries through
    ''' the open transaction it sees a header or detail written earlier in it. Text values are
    ''' quoted with doubled single quotes, while Denno is inserted unquoted as a number.
    ''' </summary>
    Private Function GetRowNo(ByVal buy As cls.str_buy, ByRef rowno As Integer, ByRef sortno As Integer, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim W_SQL As String
        Dim ds_chk As New DataSet

        W_SQL = ""
        W_SQL = "SELECT MAX(row_no) rowno, MAX(sort_no) sortno FROM Buy_detail " & vbCrLf
        W_SQL = W_SQL & "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        W_SQL = W_SQL & "Denno = " & buy.Denno & " and " & vbCrLf
        W_SQL = W_SQL & "den_toroku_dt = '" & Replace(buy.den_toroku_dt, "'", "''") & "'"

        If MySqlSelectTransaction(W_SQL, ds_chk, con, tx, True) = False Then
            Return False
        End If

        ' An empty result gives 1 and 1.
        If ds_chk.Tables(0).Rows.Count <= 0 Then
            '存在しない行値データは１で作成
            rowno = 1
            sortno = 1
        Else
            For Each dr As DataRow In ds_chk.Tables(0).Rows
                ' Convert.ToInt16 overflows beyond 32767; the exception is not caught here and
                ' reaches ue_update's Catch, which rolls back.
                rowno = Convert.ToInt16(BlankCheckValue(dr.Item("rowno"), TypeS.Num)) + 1
                sortno = Convert.ToInt16(BlankCheckValue(dr.Item("sortno"), TypeS.Num)) + 1
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Sets the default date boxes to today, without zero padding, and wires the Enter-key handler.
    ''' Builds the combo, then sets copy counts by slip type: "999" gets 0 and is locked.
    ''' KogutiDentype "108" gets 2, any other non-empty type 1, and an empty type 0 with the box
    ''' disabled.
    ''' </summary>
    Private Sub InitialSetup()
        txt_n.Text = Today.Year.ToString
        txt_tuki.Text = Today.Month.ToString
        txt_hi.Text = Today.Day.ToString

        ' Controls are matched by runtime type name, so only the listed types get the handler;
        ' GroupBox1 is scanned for radio buttons only.
        For Each OBJ As Object In Me.Panel1.Controls
            Select Case OBJ.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(OBJ, ExTextBoxs.ExTextBox).KeyPress, AddressOf Me.conKeyPress
                Case "GcCheckBox"
                    AddHandler CType(OBJ, GrapeCity.Win.Buttons.GcCheckBox).KeyPress, AddressOf Me.conKeyPress
                Case "ComboBox"
                    AddHandler CType(OBJ, ComboBox).KeyPress, AddressOf Me.conKeyPress
                Case "GcRadioButton"
                    AddHandler CType(OBJ, GrapeCity.Win.Buttons.GcRadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else
            End Select
        Next

        For Each OBJ As Object In Me.GroupBox1.Controls
            Select Case OBJ.GetType.Name
                Case "GcRadioButton"
                    AddHandler CType(OBJ, GrapeCity.Win.Buttons.GcRadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else
            End Select
        Next

        SetKogutiKbn()

        '値のセット
        If BuyDetail.dentype = "999" Then
            '加工伝票ならば
            txt_print_su.Text = "0"
            txt_print_su.Enabled = False
        Else
            txt_print_su.Text = "1"
            txt_print_su.Enabled = True
        End If

        If BlankCheckValue(BuyDetail.KogutiDentype, TypeS.Str) <> "" Then
            If BuyDetail.KogutiDentype = "108" Then
                txt_koguti_su.Text = "2"
            Else
                txt_koguti_su.Text = "1"
            End If
            txt_koguti_su.Enabled = True
        Else
            txt_koguti_su.Text = "0"
            txt_koguti_su.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping from the last control to the first. It then
    ''' selects the text of a text box or combo so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Dim ibl_Enter As Boolean

            ' The arguments are forward, tab stops only, nested controls, and wrap. The returned
            ' flag is not used.
            ibl_Enter = SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
                Case "CheckBox"
                    CType(Me.ActiveControl, CheckBox).Select()
                Case Else
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Binds the combo to clsComboList entries through strDisplay and strValue. Index 0 picks
    ''' KogutiOnly when ibl_koguti is set and OkuriOnly otherwise; ue_new and SetData may then
    ''' change the selection.
    ''' </summary>
    Private Sub SetKogutiKbn()

        Dim al As System.Collections.ArrayList = _
            New System.Collections.ArrayList()

        ' In small-parcel mode only KogutiOnly is offered; otherwise the choices are OkuriOnly
        ' and OkuriKogutiBoth.
        If ibl_koguti = True Then
            al.Add(New cmn.clsComboList(Koguti.KogutiOnly, "小口伝票の印刷"))
        Else
            al.Add(New cmn.clsComboList(Koguti.OkuriOnly, "送り状のみ印刷"))
            al.Add(New cmn.clsComboList(Koguti.OkuriKogutiBoth, "送り状と小口伝票を印刷(異なるプリンタの設定が必要です)"))
        End If

        cbo_koguti_print.DataSource = al
        cbo_koguti_print.DisplayMember = "strDisplay"
        cbo_koguti_print.ValueMember = "strValue"

        cbo_koguti_print.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Unchecking forces rb_ukedt, so a specified date is never saved while the date is off.
    ''' Re-checking enables the date boxes only if the specified-date radio is still selected.
    ''' </summary>
    Private Sub chk_uketuke_print_CheckedChanged(sender As Object, e As EventArgs) Handles chk_uketuke_print.CheckedChanged
        If chk_uketuke_print.Checked = True Then
            rb_ukedt.Enabled = True
            rb_ukedt_sitei.Enabled = True
            If rb_ukedt_sitei.Checked = True Then
                txt_n.Enabled = True
                txt_tuki.Enabled = True
                txt_hi.Enabled = True
            End If
        Else
            rb_ukedt.Checked = True
            rb_ukedt.Enabled = False
            rb_ukedt_sitei.Enabled = False
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the year box so the date can be typed at once.
    ''' </summary>
    Private Sub rb_ukedt_sitei_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ukedt_sitei.CheckedChanged
        If rb_ukedt_sitei.Checked = True Then
            txt_n.Enabled = True
            txt_tuki.Enabled = True
            txt_hi.Enabled = True

            txt_n.Select()
        Else
            txt_n.Enabled = False
            txt_tuki.Enabled = False
            txt_hi.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ReJokenFlg is cleared whether or not printing succeeded, so the next open starts from the
    ''' INI defaults.
    ''' </summary>
    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        ue_next()

        ReJokenFlg = False
    End Sub

    ''' <summary>
    ''' Saves the current choices and sets ReJokenFlg, so reopening the form restores them through
    ''' SetData.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        GetData()
        ReJokenFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the same ClsGloval the host passed in through SetValue, including any changes made
    ''' while the form ran.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' If the cast fails a message is shown and ClsGloval keeps its previous value.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = CType(val, cls.Cls_GlovalValiable)
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' Read during Load by SetKogutiKbn and ue_new, so it only takes effect if set before the form
    ''' is shown.
    ''' </summary>
    Public ibl_koguti As Boolean = False
End Class
