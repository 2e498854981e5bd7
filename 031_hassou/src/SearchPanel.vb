Imports ExTextBoxs
Imports ExTextBoxs.Cls_Cmn

''' <summary>
''' The search panel of frm_hassou and frm_koguti_print (frm_denprint's conditions): the order-line query under its conditions.
''' </summary>
Friend Module SearchPanel

    ''' <summary>
    ''' The query for the panel's controls on f, with filter added to the base conditions; Nothing when a date is wrong or the condition does not fit the customer kind.
    ''' </summary>
    Function OrderLineQuery(f As Form, filter As String, is_custkbn As String, is_conkbn As String, DentypeList As List(Of String), SyohinList As List(Of String), SyobunList As List(Of String)) As String
        Dim dt As DateTime
        Dim dts As Date, dte As Date
        Dim dts2 As Date, dte2 As Date
        Dim buff As String
        Dim query As String
        Dim order As String
        Dim textConditional As String = ""
        Dim kensumode As String = ""
        Dim is_queryomode As String = "1"
        Dim cls As New Cls_Cmn

        Dim rb_dt1 As RadioButton = f.Controls.Find("rb_dt1", True)(0)
        Dim rb_syohin As RadioButton = f.Controls.Find("rb_syohin", True)(0)
        Dim rb_syobun As RadioButton = f.Controls.Find("rb_syobun", True)(0)
        Dim cbo_dentype As ComboBox = f.Controls.Find("cbo_dentype", True)(0)
        Dim cmb_syohin As ComboBox = f.Controls.Find("cmb_syohin", True)(0)
        Dim cmb_syobun As ComboBox = f.Controls.Find("cmb_syobun", True)(0)
        Dim mtb_y As Control = f.Controls.Find("mtb_y", True)(0)
        Dim mtb_ms As Control = f.Controls.Find("mtb_ms", True)(0)
        Dim mtb_me As Control = f.Controls.Find("mtb_me", True)(0)
        Dim dtp_s As Control = f.Controls.Find("dtp_s", True)(0)
        Dim dtp_e As Control = f.Controls.Find("dtp_e", True)(0)
        Dim txt_sitei As Control = f.Controls.Find("txt_sitei", True)(0)
        Dim cbo_tekiyo As Control = f.Controls.Find("cbo_tekiyo", True)(0)
        Dim dtp_hidukes As Control = f.Controls.Find("dtp_hidukes", True)(0)
        Dim dtp_hidukee As Control = f.Controls.Find("dtp_hidukee", True)(0)
        Dim txt_no1 As Control = f.Controls.Find("txt_no1", True)(0)
        Dim txt_no2 As Control = f.Controls.Find("txt_no2", True)(0)

        query = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, Buy_detail.row_no, Buy_detail.sort_no, " & vbCrLf
        query = query & "Buy_detail.syohin_id1, Buy_detail.syohin_name1, Buy_detail.Syohin_tanka1, Buy_detail.Syohin_su1, Buy_detail.Syohin_amount1, " & vbCrLf
        query = query & "Buy_detail.syohin_id2, Buy_detail.syohin_name2, Buy_detail.Syohin_tanka2, Buy_detail.Syohin_su2, Buy_detail.Syohin_amount2, " & vbCrLf
        query = query & "Buy_detail.syohin_id3, Buy_detail.syohin_name3, Buy_detail.Syohin_tanka3, Buy_detail.Syohin_su3, Buy_detail.Syohin_amount3, " & vbCrLf
        query = query & "Buy_detail.hasou_dt, Buy_detail.haitatsu_kibo_dt, Buy_detail.print_su, Buy_detail.print_su_koguti, dentype.dentype_koguti KogutiDentype, Buy_detail.tekiyo_cd, " & vbCrLf
        query = query & "denname den_name, Buy.seikyu_cd, Customer.Customer_name as seikyu_name " & vbCrLf
        query = query & "FROM Buy left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd, buy_detail " & vbCrLf
        query = query & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype "
        query = query & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and ms1.company_cd = buy_detail.company_cd "
        query = query & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and ms2.company_cd = buy_detail.company_cd "
        query = query & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and ms3.company_cd = buy_detail.company_cd "
        query = query & "WHERE ( Buy_detail.Denno = Buy.Denno ) and ( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and ( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        query = query & "( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and Buy_detail.dentype <> 999 "
        query &= filter
        order = "ORDER BY Buy.Denno DESC, buy.den_toroku_dt DESC, Buy_detail.sort_no "

        '登録日付

        If rb_dt1.Checked = True Then
            Try
                dts = DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Return Nothing
            End Try

            Try
                Dim dt_me As DateTime = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < dts Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, dt)

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Return Nothing
            End Try

            Try
                dte = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & dt.Day.ToString)

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Return Nothing
            End Try
        Else
            Try
                dts = Convert.ToDateTime(cls.RestoreFormatText(dtp_s.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Return Nothing
            End Try

            Try
                dte = Convert.ToDateTime(cls.RestoreFormatText(dtp_e.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Return Nothing
            End Try
        End If

        If is_queryomode = "1" Then     '締め後のみ

            query = query & "and ( Buy.den_toroku_dt between '" & dts.ToString & "' and '" & dte.ToString & "' ) "

        End If


        '区分別絞込条件

        If is_custkbn <> "1" Then
            Select Case is_conkbn
                Case "1"        '依頼人
                    buff = txt_sitei.Text.Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( ( Buy.Customer_name like '%" & buff & "%') OR ( Buy.Customer_name2 like '%" & buff & "%') ) "
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( ( Buy_detail.Customer_name like '%" & buff & "%') OR ( Buy_detail.Customer_name2 like '%" & buff & "%') ) "
                        Else
                            textConditional = "and Buy.seikyu_cd in (" &
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( Customer.Customer_name like '%" & buff & "%' OR Customer.Customer_name2 like '%" & buff & "%' ) ) "
                        End If
                    End If
                Case "2"        '住所
                    buff = txt_sitei.Text.Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3 like '%" & buff & "%') "
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3 like '%" & buff & "%') "

                        Else
                            textConditional = "and Buy.seikyu_cd in ( " &
                                " SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_add1 + Customer_add2 + Customer_add3 like '%" & buff & "%') "
                        End If
                    End If
                Case "3"    '伝区
                    buff = DentypeList(cbo_dentype.SelectedIndex)
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            Return Nothing
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( Buy_detail.dentype = '" & buff & "' ) "
                        Else
                            Return Nothing
                        End If
                    End If

                Case "4"    '摘要

                    buff = cbo_tekiyo.Text.Replace("'", "''")
                    If buff <> "" Or kensumode <> "" Then
                        If is_custkbn = "2" Then
                            Return Nothing
                        ElseIf is_custkbn = "3" Then
                            If kensumode = "" Then
                                textConditional = "and ( Buy_detail.tekiyo_cd like '%" & buff & "%') "
                            Else
                                textConditional = "and ( " & kensumode & " ) "
                            End If
                        Else
                            Return Nothing
                        End If
                    End If


                Case "5"        'かな
                    buff = txt_sitei.Text.Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( buy.Customer_kana like '%" & buff & "%') "
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( Buy_detail.Customer_kana like '%" & buff & "%') "
                        Else
                            textConditional = "and Buy.seikyu_cd in (  " &
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_kana like '%" & buff & "%') "
                        End If
                    End If

                Case "6"        'TEL
                    buff = txt_sitei.Text
                    buff = buff.Replace("-", "").Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( (replace( Buy.Customer_tel, '-','') like '%" & buff & "%') or (replace(Buy.Customer_keitai, '-','') like '%" & buff & "%') or "
                            textConditional &= "(replace(Buy.Customer_tel2, '-','') like '%" & buff & "%') ) "
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%" & buff & "%') or ( replace( Buy_detail.Customer_keitai, '-','' ) like '%" & buff & "%') or "
                            textConditional &= "( replace(Buy_detail.Customer_tel2, '-','' ) like '%" & buff & "%') ) "
                        Else
                            textConditional = "and Buy.seikyu_cd in (  " &
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( replace(Customer_tel,'-','') like '%" & buff & "%' or replace( Customer_keitai,'-','' ) like '%" & buff & "%' or "
                            textConditional = textConditional & "replace( Customer_tel2,'-','' ) like '%" & buff & "%' ) ) "
                        End If
                    End If

                Case "7"        '配達日
                    If kensumode = "" Then
                        Try
                            dts2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukes.Focus()
                            Return Nothing
                        End Try

                        Try
                            dte2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukee.Focus()
                            Return Nothing
                        End Try
                    End If
                    If is_custkbn = "2" Then
                        Return Nothing
                    ElseIf is_custkbn = "3" Then
                        If kensumode = "" Then
                            textConditional = "and ( Buy_detail.haitatsu_kibo_dt between '" & dts2.ToString("yyyy/MM/dd") & "' and  '" & dte2.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            textConditional = "and ( " & kensumode & " ) "
                        End If
                    Else
                        Return Nothing
                    End If
                Case "8"        '備考
                    buff = txt_sitei.Text.Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( buy.biko like '%" & buff & "%') "
                        ElseIf is_custkbn = "3" Then
                            Return Nothing
                        Else
                            Return Nothing
                        End If
                    End If

                Case "9"       '伝票番号
                    Dim snum As Long = 0
                    Dim enum2 As Long = 9999999
                    Dim buff2 As String

                    Try
                        snum = Convert.ToInt64(txt_no1.Text)

                    Catch ex As Exception
                        snum = 0

                    End Try

                    Try
                        enum2 = Convert.ToInt64(txt_no2.Text)

                    Catch ex As Exception
                        If enum2 = 0 Then enum2 = 9999999
                    End Try
                    If is_custkbn = "2" Or is_custkbn = "4" Then
                        textConditional = " and ( buy.Denno between " & snum.ToString & " and  " & enum2.ToString & " )"
                    Else
                        textConditional = " and ( Buy_detail.Denno between " & snum.ToString & " and  " & enum2.ToString & " )"
                    End If

                Case "10"
                    '予定日
                    If kensumode = "" Then
                        Try
                            dts2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukes.Focus()
                            Return Nothing
                        End Try

                        Try
                            dte2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukee.Focus()
                            Return Nothing
                        End Try
                    End If
                    If is_custkbn = "2" Then
                        Return Nothing
                    ElseIf is_custkbn = "3" Then
                        If kensumode = "" Then
                            textConditional = "and ( Buy_detail.yotei_dt between '" & dts2.ToString("yyyy/MM/dd") & "' and  '" & dte2.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            textConditional = "and ( " & kensumode & " ) "
                        End If
                    Else
                        Return Nothing
                    End If

            End Select
        End If


        If rb_syohin.Checked = True Then
            Dim Syohin As String = ""
            If Not cmb_syohin.SelectedIndex < 0 Then
                Syohin = SyohinList(cmb_syohin.SelectedIndex)
                If Syohin <> "" Then
                    textConditional = textConditional & " AND ( buy_detail.syohin_id1 = '" & Syohin & "' or buy_detail.syohin_id2 = '" & Syohin & "' or buy_detail.syohin_id3 = '" & Syohin & "')"
                End If
            End If

        End If

        If rb_syobun.Checked Then
            Dim Syobun As String = ""
            If Not cmb_syobun.SelectedIndex < 0 Then
                Syobun = SyobunList(cmb_syobun.SelectedIndex)
                If Syobun <> "" Then
                    textConditional = textConditional & " AND ( ms1.hinsyu_cd = '" & Syobun & "' or ms2.hinsyu_cd = '" & Syobun & "' or ms3.hinsyu_cd = '" & Syobun & "')"
                End If
            End If
        End If

        '3151-1
        query &= textConditional
        query &= order
        Return query
    End Function

End Module
