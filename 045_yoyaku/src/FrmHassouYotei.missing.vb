Partial Public Class FrmHassouYotei

    ''' <summary>
    ''' The list query: unshipped lines of Buy/Buy_detail, is_querykbn "1" without a planned date,
    ''' "2" with one; slip (ii_parentkbn 1) or registration dates, then the condition of the
    ''' chosen party (is_custkbn) and kind (is_conkbn), the product or product group.
    ''' The reader runs the text as it is, so values are written in as quoted literals.
    ''' </summary>
    Private Function CreateSql(ByRef sql As String) As Boolean
        Dim comp As String = Q(GlovalValiable.ClsGloval.gs_company)
        Dim dts, dte As Date

        sql = "SELECT buy_detail.print_flg as printflg, Buy.Customer_name, Buy.Customer_add1, " & vbCrLf
        sql &= "Buy_detail.Customer_name as todoke_name, Buy_detail.Customer_add1 as todoke_add1, Buy.color_number, Buy.biko, " & vbCrLf
        sql &= "Buy_detail.yotei_dt, Buy_detail.Denno, Buy_detail.sort_no, Buy_detail.haitatsu_kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
        sql &= "Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.syohin_id2, Buy_detail.syohin_su2, Buy_detail.syohin_id3, Buy_detail.syohin_su3, " & vbCrLf
        sql &= "Buy_detail.tekiyo_cd, Buy_detail.den_toroku_dt, Buy_detail.row_no, Buy_detail.dentype, Buy_detail.kibo_biko, Buy_detail.jikan_biko " & vbCrLf
        sql &= "FROM Buy, Buy_detail " & vbCrLf
        sql &= "WHERE Buy_detail.Denno = Buy.Denno and Buy_detail.den_toroku_dt = Buy.den_toroku_dt and Buy_detail.company_cd = Buy.company_cd and " & vbCrLf
        sql &= "Buy.company_cd = '" & comp & "' and Buy_detail.hasou_dt is null "
        If is_querykbn = "2" Then
            sql &= "and Buy_detail.yotei_dt is not null " & vbCrLf
        Else
            sql &= "and Buy_detail.yotei_dt is null " & vbCrLf
        End If

        If ii_parentkbn = 1 Then
            sql &= "and Buy.Denno = " & il_denno.ToString & " and Buy.den_toroku_dt = '" & idt_regdt.ToString("yyyy/MM/dd") & "' " & vbCrLf
        ElseIf rb_dt1.Checked Then
            If Not Date.TryParse(mtb_y.Text & "/" & mtb_ms.Text & "/01", dts) OrElse Not Date.TryParse(mtb_y.Text & "/" & mtb_me.Text & "/01", dte) Then
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Return False
            End If
            sql &= "and Buy.den_toroku_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.AddMonths(1).AddDays(-1).ToString("yyyy/MM/dd") & "' " & vbCrLf
        Else
            If Not Date.TryParse(dtp_s.Text, dts) OrElse Not Date.TryParse(dtp_e.Text, dte) Then
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Return False
            End If
            sql &= "and Buy.den_toroku_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "' " & vbCrLf
        End If

        Dim buff As String = Q(txt_sitei.Text)
        Dim tbl As String = If(is_custkbn = "3", "Buy_detail", "Buy")
        Dim seikyu As String = "and Buy.seikyu_cd in ( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & comp & "' and "
        If is_custkbn <> "1" Then
            Select Case is_conkbn
                Case "1"        '氏名
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "( Customer_name like '%" & buff & "%' or Customer_name2 like '%" & buff & "%' ) ) "
                        Else
                            sql &= "and ( " & tbl & ".Customer_name like '%" & buff & "%' or " & tbl & ".Customer_name2 like '%" & buff & "%' ) "
                        End If
                    End If
                Case "2"        '住所
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "isnull(Customer_add1,'') + isnull(Customer_add2,'') + isnull(Customer_add3,'') like '%" & buff & "%' ) "
                        Else
                            sql &= "and isnull(" & tbl & ".Customer_add1,'') + isnull(" & tbl & ".Customer_add2,'') + isnull(" & tbl & ".Customer_add3,'') like '%" & buff & "%' "
                        End If
                    End If
                Case "3"        '送り状種類
                    If cbo_dentype.SelectedIndex > 0 Then
                        sql &= "and Buy_detail.dentype = '" & Q(DentypeList(cbo_dentype.SelectedIndex)) & "' "
                    End If
                Case "4"        '摘要
                    If cbo_tekiyo.SelectedIndex > 0 Then
                        sql &= "and Buy_detail.tekiyo_cd = '" & Q(TekiyoList(cbo_tekiyo.SelectedIndex)) & "' "
                    End If
                Case "5"        'ｶﾅ
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "Customer_kana like '%" & buff & "%' ) "
                        Else
                            sql &= "and " & tbl & ".Customer_kana like '%" & buff & "%' "
                        End If
                    End If
                Case "6"        '電話番号
                    buff = buff.Replace("-", "")
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "( replace(Customer_tel,'-','') like '%" & buff & "%' or replace(Customer_keitai,'-','') like '%" & buff & "%' ) ) "
                        Else
                            sql &= "and ( replace(" & tbl & ".Customer_tel,'-','') like '%" & buff & "%' or replace(" & tbl & ".Customer_keitai,'-','') like '%" & buff & "%' ) "
                        End If
                    End If
                Case "7", "10"  '配達希望日・発送予定日
                    Dim d1, d2 As Date
                    If Not Date.TryParse(dtp_hidukes.Text, d1) OrElse Not Date.TryParse(dtp_hidukee.Text, d2) Then
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Return False
                    End If
                    sql &= "and Buy_detail." & If(is_conkbn = "7", "haitatsu_kibo_dt", "yotei_dt") & " between '" & d1.ToString("yyyy/MM/dd") & "' and '" & d2.ToString("yyyy/MM/dd") & "' "
                Case "8"        '注文メモ
                    If buff <> "" Then
                        sql &= "and Buy.biko like '%" & buff & "%' "
                    End If
                Case "9"        '受付番号
                    Dim n1 As Long = CLng(Val(txt_no1.Text))
                    Dim n2 As Long = CLng(Val(txt_no2.Text))
                    If n2 = 0 Then n2 = 9999999
                    sql &= "and Buy_detail.Denno between " & n1.ToString & " and " & n2.ToString & " "
            End Select
        End If

        If rb_syohin.Checked AndAlso cmb_syohin.SelectedIndex > 0 Then
            Dim cd As String = Q(SyohinList(cmb_syohin.SelectedIndex))
            sql &= "and '" & cd & "' in ( Buy_detail.syohin_id1, Buy_detail.syohin_id2, Buy_detail.syohin_id3 ) "
        End If
        If rb_syobun.Checked AndAlso cmb_syobun.SelectedIndex > 0 Then
            sql &= "and exists ( SELECT * FROM m_syohin WHERE m_syohin.company_cd = Buy_detail.company_cd and "
            sql &= "m_syohin.syohin_cd in ( Buy_detail.syohin_id1, Buy_detail.syohin_id2, Buy_detail.syohin_id3 ) and "
            sql &= "m_syohin.hinsyu_cd = '" & Q(SyobunList(cmb_syobun.SelectedIndex)) & "' ) "
        End If

        sql &= vbCrLf & "ORDER BY Buy_detail.yotei_dt, Buy.den_toroku_dt, Buy_detail.Denno, Buy_detail.sort_no, Buy_detail.row_no"
        Return True
    End Function

    Private Shared Function Q(ByVal s As String) As String
        Return If(s, "").Replace("'", "''")
    End Function

End Class
