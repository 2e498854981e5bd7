Partial Public Class FrmHassouYotei

    ''' <summary>
    ''' The list query: unshipped lines of Buy/Buy_detail, is_querykbn "1" without a planned date,
    ''' "2" with one; slip (ii_parentkbn 1) or registration dates, then the condition of the
    ''' chosen party (is_custkbn) and kind (is_conkbn), the product or product group.
    ''' Values go in as ? markers; SetParms hands them to the command.
    ''' </summary>
    Private Function CreateSql(ByRef sql As String) As Boolean
        Dim dts, dte As Date
        sql_parms.Clear()

        sql = "SELECT buy_detail.print_flg as printflg, Buy.Customer_name, Buy.Customer_add1, " & vbCrLf
        sql &= "Buy_detail.Customer_name as todoke_name, Buy_detail.Customer_add1 as todoke_add1, Buy.color_number, Buy.biko, " & vbCrLf
        sql &= "Buy_detail.yotei_dt, Buy_detail.Denno, Buy_detail.sort_no, Buy_detail.haitatsu_kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
        sql &= "Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.syohin_id2, Buy_detail.syohin_su2, Buy_detail.syohin_id3, Buy_detail.syohin_su3, " & vbCrLf
        sql &= "Buy_detail.tekiyo_cd, Buy_detail.den_toroku_dt, Buy_detail.row_no, Buy_detail.dentype, Buy_detail.kibo_biko, Buy_detail.jikan_biko " & vbCrLf
        sql &= "FROM Buy, Buy_detail " & vbCrLf
        sql &= "WHERE Buy_detail.Denno = Buy.Denno and Buy_detail.den_toroku_dt = Buy.den_toroku_dt and Buy_detail.company_cd = Buy.company_cd and " & vbCrLf
        sql &= "Buy.company_cd = " & P(GlovalValiable.ClsGloval.gs_company) & " and Buy_detail.hasou_dt is null "
        If is_querykbn = "2" Then
            sql &= "and Buy_detail.yotei_dt is not null " & vbCrLf
        Else
            sql &= "and Buy_detail.yotei_dt is null " & vbCrLf
        End If

        If ii_parentkbn = 1 Then
            sql &= "and Buy.Denno = " & P(il_denno.ToString) & " and Buy.den_toroku_dt = " & P(idt_regdt.ToString("yyyy/MM/dd")) & " " & vbCrLf
        ElseIf rb_dt1.Checked Then
            If Not Date.TryParse(mtb_y.Text & "/" & mtb_ms.Text & "/01", dts) OrElse Not Date.TryParse(mtb_y.Text & "/" & mtb_me.Text & "/01", dte) Then
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Return False
            End If
            If dte < dts Then dte = dte.AddYears(1)
            sql &= "and Buy.den_toroku_dt between " & P(dts.ToString("yyyy/MM/dd")) & " and " & P(dte.AddMonths(1).AddDays(-1).ToString("yyyy/MM/dd")) & " " & vbCrLf
        Else
            If Not Date.TryParse(dtp_s.Text, dts) OrElse Not Date.TryParse(dtp_e.Text, dte) Then
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Return False
            End If
            sql &= "and Buy.den_toroku_dt between " & P(dts.ToString("yyyy/MM/dd")) & " and " & P(dte.ToString("yyyy/MM/dd")) & " " & vbCrLf
        End If

        Dim buff As String = txt_sitei.Text
        Dim tbl As String = If(is_custkbn = "3", "Buy_detail", "Buy")
        Dim seikyu As String = "and Buy.seikyu_cd in ( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = Buy.company_cd and "
        If is_custkbn <> "1" Then
            Select Case is_conkbn
                Case "1"        '氏名
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "( Customer_name like " & P("%" & buff & "%") & " or Customer_name2 like " & P("%" & buff & "%") & " ) ) "
                        Else
                            sql &= "and ( " & tbl & ".Customer_name like " & P("%" & buff & "%") & " or " & tbl & ".Customer_name2 like " & P("%" & buff & "%") & " ) "
                        End If
                    End If
                Case "2"        '住所
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "isnull(Customer_add1,'') + isnull(Customer_add2,'') + isnull(Customer_add3,'') like " & P("%" & buff & "%") & " ) "
                        Else
                            sql &= "and isnull(" & tbl & ".Customer_add1,'') + isnull(" & tbl & ".Customer_add2,'') + isnull(" & tbl & ".Customer_add3,'') like " & P("%" & buff & "%") & " "
                        End If
                    End If
                Case "3"        '送り状種類
                    If cbo_dentype.SelectedIndex > 0 Then
                        sql &= "and Buy_detail.dentype = " & P(DentypeList(cbo_dentype.SelectedIndex)) & " "
                    End If
                Case "4"        '摘要
                    If cbo_tekiyo.SelectedIndex > 0 Then
                        sql &= "and Buy_detail.tekiyo_cd = " & P(TekiyoList(cbo_tekiyo.SelectedIndex)) & " "
                    End If
                Case "5"        'ｶﾅ
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "Customer_kana like " & P("%" & buff & "%") & " ) "
                        Else
                            sql &= "and " & tbl & ".Customer_kana like " & P("%" & buff & "%") & " "
                        End If
                    End If
                Case "6"        '電話番号
                    buff = buff.Replace("-", "")
                    If buff <> "" Then
                        If is_custkbn = "4" Then
                            sql &= seikyu & "( replace(Customer_tel,'-','') like " & P("%" & buff & "%") & " or replace(Customer_keitai,'-','') like " & P("%" & buff & "%") & " ) ) "
                        Else
                            sql &= "and ( replace(" & tbl & ".Customer_tel,'-','') like " & P("%" & buff & "%") & " or replace(" & tbl & ".Customer_keitai,'-','') like " & P("%" & buff & "%") & " ) "
                        End If
                    End If
                Case "7", "10"  '配達希望日・発送予定日
                    Dim d1, d2 As Date
                    If Not Date.TryParse(dtp_hidukes.Text, d1) OrElse Not Date.TryParse(dtp_hidukee.Text, d2) Then
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Return False
                    End If
                    sql &= "and Buy_detail." & If(is_conkbn = "7", "haitatsu_kibo_dt", "yotei_dt") & " between " & P(d1.ToString("yyyy/MM/dd")) & " and " & P(d2.ToString("yyyy/MM/dd")) & " "
                Case "8"        '注文メモ
                    If buff <> "" Then
                        sql &= "and Buy.biko like " & P("%" & buff & "%") & " "
                    End If
                Case "9"        '受付番号
                    Dim n1 As Long = CLng(Val(txt_no1.Text))
                    Dim n2 As Long = CLng(Val(txt_no2.Text))
                    If n2 = 0 Then n2 = 9999999
                    sql &= "and Buy_detail.Denno between " & P(n1.ToString) & " and " & P(n2.ToString) & " "
            End Select
        End If

        If rb_syohin.Checked AndAlso cmb_syohin.SelectedIndex > 0 Then
            sql &= "and " & P(SyohinList(cmb_syohin.SelectedIndex)) & " in ( Buy_detail.syohin_id1, Buy_detail.syohin_id2, Buy_detail.syohin_id3 ) "
        End If
        If rb_syobun.Checked AndAlso cmb_syobun.SelectedIndex > 0 Then
            sql &= "and exists ( SELECT * FROM m_syohin WHERE m_syohin.company_cd = Buy_detail.company_cd and "
            sql &= "m_syohin.syohin_cd in ( Buy_detail.syohin_id1, Buy_detail.syohin_id2, Buy_detail.syohin_id3 ) and "
            sql &= "m_syohin.hinsyu_cd = " & P(SyobunList(cmb_syobun.SelectedIndex)) & " ) "
        End If

        sql &= vbCrLf & "ORDER BY Buy_detail.yotei_dt, Buy.den_toroku_dt, Buy_detail.Denno, Buy_detail.sort_no, Buy_detail.row_no"
        Return True
    End Function

    Private sql_parms As New List(Of String)

    Private Function P(ByVal value As String) As String
        sql_parms.Add(value)
        Return "?"
    End Function

    Private Sub SetParms(ByVal cmd As System.Data.OleDb.OleDbCommand)
        For i As Integer = 0 To sql_parms.Count - 1
            cmd.Parameters.AddWithValue("@p" & i.ToString, sql_parms(i))
        Next
    End Sub

    '行削除
    Private Sub cb_delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    '配達希望の備考を開く
    Private Sub cb_bikoopen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_bikoopen.Click
        If frm_bikopre Is Nothing OrElse frm_bikopre.IsDisposed Then frm_bikopre = New Frm_kibo_preview
        frm_bikopre.Show(Me)
        If fps_list.ActiveRowIndex < 0 OrElse fps_list.RowCount = 0 Then Exit Sub
        frm_bikopre.is_kibobiko = BlankCheckValue(fps_list.Cells(fps_list.ActiveRowIndex, 35).Value, TypeS.Str).ToString
        frm_bikopre.is_jikanbiko = BlankCheckValue(fps_list.Cells(fps_list.ActiveRowIndex, 36).Value, TypeS.Str).ToString
        frm_bikopre.ue_query()
    End Sub

    ''' <summary>
    ''' A product chosen in the list (columns 14, 16, 18) marks the line for saving.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        If e.Column = 14 OrElse e.Column = 16 OrElse e.Column = 18 Then
            fps_list.Cells(e.Row, 24).Value = 1
            mod_flg = True
        End If
    End Sub

End Class
