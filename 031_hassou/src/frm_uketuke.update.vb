' Saves the reception form's header into the buy record inside a connection and transaction
' supplied by the caller, and registers new customers entered on detail rows. The header path runs
' in a fixed order: it registers the customer master, copies the screen fields into buy_, then
' creates or updates the order header. For an existing record it may also issue an invoice number,
' create the invoice and write the number back to buy, and it finally updates billing from the
' detail grid's total. Every failure returns False without rolling back, so the caller decides
' what happens to tx.
Imports GrapeCity.Win.MultiRow
Imports cmn

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "1. 参照"
#End Region
#Region "2. DB操作"


#Region "2-1. データ登録"
    ''' <summary>
    ''' ヘッダー データ更新
    ''' </summary>
    Public Function ue_header_update(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        '業者マスタ更新
        If ue_header_insertcustomer(con, tx) = False Then
            ' Stops before buy_ is refilled or any order header is written; nothing is rolled back
            ' here.
            Return False
        End If
        ' Refills buy_ from the header grid, so the create or update calls below write what is
        ' currently on screen.
        ue_header_getdata()
        Dim cls As New cls.Cls_Tyumon
        ' A zero or empty il_no means the order does not exist yet, so it is created; otherwise
        ' the existing header is updated.
        If il_no = 0 OrElse il_no = Nothing Then
            If cls.CreateTyumonHeader(buy_, con, tx, Nothing) = False Then
                cls.Dispose()
                Return False
            End If
        Else
            If cls.UpdateTyumonHeader(buy_, con, tx) = False Then
                cls.Dispose()
                Return False
            End If
            '請求書対象の場合は請求書作成
            If ((BlankCheckValue(buy_.seikyu_taisyo_flg, TypeS.Str)).ToString <> "1") And (((BlankCheckValue(buy_.seikyu_no, TypeS.Str)).ToString.Replace("0", "")) = "") Then
                '請求書番号の採番
                Dim denno As Long
                ' This step runs only when seikyu_taisyo_flg is not "1" and seikyu_no is blank or
                ' all zeros. For example, "000" becomes "" after Replace and gets a new number,
                ' while "0120" becomes "12" and is skipped. The number is issued under the "se"
                ' keys inside the same transaction.
                If calcCommon.f_get_denno(
                    "se", "se", "請求書番号", denno,
                    buy_.company_cd, "2", con, tx) = False Then
                    cls.Dispose()
                    Return False
                End If
                ' The invoice uses den_toroku_dt as its date, together with the header's billing
                ' code and deposit value.
                If cls.CreateSeikyu(denno, buy_.den_toroku_dt, buy_.seikyu_cd, buy_.Customer_nyukin,
                                    buy_.company_cd, con, tx) = False Then
                    MsgBox("請求データの作成に失敗しました。")
                    cls.Dispose()
                    Return False
                End If
                'バイヤー更新
                buy_.seikyu_print_flg = "1"
                ' buy_ is changed in memory first, so the SQL below and the later seikyu_update
                ' both see the newly issued number.
                buy_.seikyu_reg_dt = buy_.den_toroku_dt
                buy_.seikyu_no = denno.ToString
                Dim l_Strsql As String = ""
                Dim sqlItem(6) As String, sqlValue(6) As String

                ' OleDb binds ? markers by position, so sqlValue must follow the order of the
                ' markers: four SET values, then the three key columns. seikyu_print_dt is reset
                ' to null so the invoice reads as not yet printed.
                l_Strsql = "update buy set " &
                    "seikyu_taisyo_flg = ?" &
                    ", seikyu_no = ?" &
                    ", seikyu_reg_dt = ?" &
                    ", seikyu_print_flg = ?" &
                    ", seikyu_print_dt = null " & vbCrLf
                l_Strsql += "where company_cd = ?" &
                    " and denno = ?" &
                    " and den_toroku_dt = ?"
                sqlItem(0) = "@seikyu_taisyo_flg" : sqlValue(0) = buy_.seikyu_taisyo_flg
                sqlItem(1) = "@seikyu_no" : sqlValue(1) = buy_.seikyu_no
                sqlItem(2) = "@seikyu_reg_dt" : sqlValue(2) = buy_.seikyu_reg_dt
                sqlItem(3) = "@seikyu_print_flg" : sqlValue(3) = buy_.seikyu_print_flg
                sqlItem(4) = "@company_cd" : sqlValue(4) = buy_.company_cd
                sqlItem(5) = "@denno" : sqlValue(5) = buy_.Denno
                sqlItem(6) = "@den_toroku_dt" : sqlValue(6) = buy_.den_toroku_dt

                If modMSSSql.ParmExecuteTranSaction(l_Strsql, sqlItem, sqlValue, con, tx, True) = False Then
                    MsgBox("受付ヘッダーの請求更新に失敗しました。")
                    cls.Dispose()
                    Return False
                End If
            End If
        End If

        ' Runs for both new and existing orders; the total comes from the sum_total cell in the
        ' first footer of the detail grid, and a blank value is converted through BlankCheckValue.
        Dim l_total As Long = BlankCheckValue(Uc_detail1.ColumnFooters(0).Cells("sum_total").Value, TypeS.Num)

        If cls.seikyu_update(buy_, l_total, con, tx) = False Then
            cls.Dispose()
            Return False
        End If

        ' cls is disposed on every exit path of this function, the successful one included.
        cls.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Reads only row 0 of the header grid; company_cd comes from the global setting and koshin_dt
    ''' is stored as a formatted string.
    ''' </summary>
    Private Sub ue_header_getdata()
        buy_.company_cd = ClsGloval.gs_company
        buy_.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' A non-blank customer_id is left-padded to six digits, so "123" becomes "000123"; a blank
        ' one is stored as Nothing.
        If (BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str)).ToString <> "" Then
            'ゼロ埋め
            buy_.Customer_id = (BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str)).ToString.PadLeft(6, "0"c)
        Else
            buy_.Customer_id = Nothing
        End If
        buy_.Customer_name = (BlankCheckValue(Uc_header1.GetValue(0, "customer_name"), TypeS.Str)).ToString
        buy_.keisyo = (BlankCheckValue(Uc_header1.GetValue(0, "keisyo"), TypeS.Str)).ToString
        buy_.Customer_name2 = (BlankCheckValue(Uc_header1.GetValue(0, "customer_name2"), TypeS.Str)).ToString
        Try
            ' Removes the hyphen and both long-dash forms, so "123-4567" becomes "1234567"; any
            ' exception leaves the zip empty.
            buy_.Customer_zip = (BlankCheckValue(Uc_header1.GetValue(0, "customer_zip"), TypeS.Str)).ToString.Replace("-", "").Replace("ー", "").Replace("ｰ", "")
        Catch ex As Exception
            buy_.Customer_zip = ""
        End Try
        buy_.Customer_add1 = (BlankCheckValue(Uc_header1.GetValue(0, "customer_add1"), TypeS.Str)).ToString
        buy_.Customer_add2 = (BlankCheckValue(Uc_header1.GetValue(0, "customer_add2"), TypeS.Str)).ToString
        buy_.Customer_add3 = (BlankCheckValue(Uc_header1.GetValue(0, "customer_add3"), TypeS.Str)).ToString
        buy_.Customer_fax = (BlankCheckValue(Uc_header1.GetValue(0, "customer_fax"), TypeS.Str)).ToString
        buy_.Customer_keitai = (BlankCheckValue(Uc_header1.GetValue(0, "customer_keitai"), TypeS.Str)).ToString
        buy_.Customer_tel = (BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str)).ToString

        buy_.biko = (BlankCheckValue(Uc_header1.GetValue(0, "biko"), TypeS.Str)).ToString
        ' The checkbox value is mapped to the "1"/"0" flag used in buy.
        If Uc_header1.GetValue(0, "tyui_flg") = True Then
            buy_.tyui_flg = "1"
        Else
            buy_.tyui_flg = "0"
        End If

        buy_.seikyu_cd = (BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str)).ToString
        buy_.seikyu_taisyo_flg = (BlankCheckValue(Uc_header1.GetValue(0, "seikyu_taisyo_flg"), TypeS.Str)).ToString

        buy_.seikyu_no = (BlankCheckValue(Uc_header1.GetValue(0, "seikyu_no"), TypeS.Str)).ToString

        buy_.snyukindt = (BlankCheckValue(Uc_header1.GetValue(0, "snyukindt"), TypeS.Str)).ToString

        ' Unlike the other fields, this is taken straight from the nyukin_name cell without
        ' BlankCheckValue.
        buy_.nyukin_cd = Uc_header1.GetValue(0, "nyukin_name")
        ' Compares the id plus name with the padded billing code plus billing name. With
        ' customer_id "000123", seikyu_cd "123" and equal names, both sides match and seikyu_cd
        ' becomes "000123". A Nothing id concatenates as empty.
        Dim l_str As String = buy_.Customer_id, l_str2 As String = buy_.seikyu_cd
        l_str2 = l_str2.PadLeft(6, "0"c)
        If (l_str & buy_.Customer_name) = (l_str2 & (BlankCheckValue(Uc_header1.GetValue(0, "seikyu_name"), TypeS.Str)).ToString) Then
            'seikyu_cd
            buy_.seikyu_cd = buy_.Customer_id
        Else
            buy_.seikyu_cd = buy_.seikyu_cd
        End If

    End Sub
    ''' <summary>
    ''' Deletes every breakdown row matching the slip's denno, den_toroku_dt and company_cd inside
    ''' the caller's transaction.
    ''' </summary>
    Public Function deleteutiwake(buy As cls.str_buy, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim l_Strsql As String = ""
        Dim sqlItem(2) As String, sqlValue(2) As String

        l_Strsql = "delete from buy_detail_utiwake where denno = ? and den_toroku_dt = ? and company_cd = ? "
        sqlItem(0) = "@denno" : sqlValue(0) = buy.Denno
        sqlItem(1) = "@den_toroku_dt" : sqlValue(1) = buy.den_toroku_dt
        sqlItem(2) = "@company_cd" : sqlValue(2) = buy.company_cd


        If modMSSSql.ParmExecuteTranSaction(l_Strsql, sqlItem, sqlValue, con, tx, True) = False Then
            Return False
        End If

        Return True
    End Function

#End Region

#End Region
    ''' <summary>
    ''' Registers a customer only for a detail row flagged ib_Newcust_mode, and does nothing when
    ''' the grid is unmodified. The new number is written back to the row.
    ''' </summary>
    Private Function ue_detail_insertcustomer(row As Integer, cust_ As cls.str_buydetail, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim denno As Long
        If Uc_detail1.Modified = False Then
            Return True
        End If
        If Uc_detail1.GetValue(row, "ib_Newcust_mode") Then
            '新規客様の場合

            If ClsGloval.gs_taiken Then
                ' In trial mode the customer table is counted first; with 41 or more rows
                ' registration is refused. If the count cannot be converted, l_kensu becomes 0 and
                ' the check passes.
                Dim l_ds As New DataSet
                Dim l_strsql As String = "select count(*) as kensu from customer"
                If modMSSSql.MySqlSelectTransaction(l_strsql, l_ds, con, tx, True) = False Then
                    Return False
                End If
                Dim l_kensu As Long = 0
                If l_ds.Tables(0).Rows.Count > 0 Then
                    For Each l_row As DataRow In l_ds.Tables(0).Rows
                        Try
                            l_kensu = Convert.ToInt64(l_row("kensu"))
                        Catch ex As Exception
                            l_kensu = Nothing
                        End Try
                    Next
                End If
                If l_kensu > 40 Then
                    MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                    Return False
                End If
            End If

            Dim closcustomer As New cls.Cls_customer
            closcustomer.Cname = (BlankCheckValue(cust_.Customer_name, TypeS.Str)).ToString
            closcustomer.Cname2 = (BlankCheckValue(cust_.Customer_name2, TypeS.Str)).ToString
            closcustomer.Cadd1 = (BlankCheckValue(cust_.Customer_add1, TypeS.Str)).ToString
            closcustomer.Cadd2 = (BlankCheckValue(cust_.Customer_add2, TypeS.Str)).ToString
            closcustomer.Cadd3 = (BlankCheckValue(cust_.Customer_add3, TypeS.Str)).ToString
            closcustomer.Ctel = (BlankCheckValue(cust_.Customer_tel, TypeS.Str)).ToString
            Try
                closcustomer.Czip = (BlankCheckValue(cust_.Customer_zip, TypeS.Str)).ToString.Replace("-", "").Replace("ー", "").Replace("ｰ", "")
            Catch ex As Exception
                closcustomer.Czip = ""
            End Try

            closcustomer.Cfax = (BlankCheckValue(cust_.Customer_fax, TypeS.Str)).ToString
            closcustomer.Ckeitai = (BlankCheckValue(cust_.Customer_keitai, TypeS.Str)).ToString
            closcustomer.Ckeisyo = (BlankCheckValue(cust_.keisyo, TypeS.Str)).ToString


            ' Fields that the detail row does not carry are set to fixed defaults.
            closcustomer.Ckana = ""
            closcustomer.Cmemo = ""
            closcustomer.Ctel2 = ""
            closcustomer.Crecflg = "1"
            closcustomer.Cseikyuflg = "0"
            closcustomer.Csendflg = "0"
            closcustomer.CBun = Nothing

            ' The customer number is issued under the "ok" keys in the same transaction, before
            ' the insert that uses it.
            If calcCommon.f_get_denno(
            "ok", "ok", "お客様番号", denno,
            ClsGloval.gs_company, "2", con, tx) = False Then
                closcustomer.Dispose()
                Return False
            End If
            If closcustomer.InsertCustomer(denno, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) = False Then
                closcustomer.Dispose()
                Return False
            End If


            closcustomer.Dispose()
            cust_.Customer_id = denno.ToString


            ' The grid shows the id padded to six digits, so 57 becomes "000057". Clearing
            ' ib_Newcust_mode afterwards means a later call skips this row instead of registering
            ' it again.
            Uc_detail1.SetValue(row, "customer_id", denno.ToString.PadLeft(6, "0"c))
            '新規モードを解除
            Uc_detail1.SetValue(row, "ib_Newcust_mode", False)
            '顧客コード入力後データを開放
            ue_detail_enableset(True, row)


        End If
        Return True
    End Function

End Class
