Imports cmn.cmnModule

Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Public Sub ue_query()
        Dim from_ymd As Date
        Dim to_ymd As Date
        Dim sql As String = ""
        Dim sqlgen As String
        Dim sqlori$
        Dim sqlwhere As String
        Dim sqlorder As String


        Dim cn As System.Data.OleDb.OleDbConnection
        Dim I%
        Dim wkstr As String
        Dim sqlend As String

        sqlgen = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy.company_cd, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, " & vbCrLf & _
                  "Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.hasou_dt, Buy_detail.syohin_name1, Buy_detail.row_no, " & vbCrLf & _
                  " Customer.Customer_name as seikyu_name, " & vbCrLf & _
                  "Buy_detail.syohin_id2, Buy_detail.Syohin_su2, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, " & vbCrLf & _
                  "Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy.Customer_kana as irai_kana, " & vbCrLf & _
                  "Buy_detail.Customer_kana as todoke_kana, buy_detail.haitatsu_kibo_dt, Buy.biko, " & vbCrLf & _
                  "buy_detail.sort_no, buy.seikyu_no, buy.seikyu_reg_dt, t_seikyu.nyukin_dt, t_seikyu.nyukin_kakutei_flg, " & vbCrLf & _
                  "buy_detail.print_flg, buy.seikyu_print_flg, m_company.company_name, buy.seikyu_taisyo_flg, " & vbCrLf & _
                  "buy.Customer_tel as irai_tel, buy_detail.customer_tel as todoke_tel,  Dentype.Denname, buy_detail.tekiyo_cd "
        sqlgen = sqlgen & "FROM m_company, Buy left outer join t_seikyu on buy.seikyu_no = t_seikyu.seikyu_no and " & vbCrLf & _
                  "buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt and buy.company_cd = t_seikyu.company_cd "
        sqlgen = sqlgen & " left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd"
        sqlgen = sqlgen & " left outer join Buy_detail on " & vbCrLf & _
                  "  Buy_detail.Denno = Buy.Denno and " & vbCrLf & _
                  " Buy_detail.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf & _
                  " Buy_detail.company_cd = Buy.company_cd "
        sqlgen = sqlgen & " Left Outer Join Dentype on Dentype.dentype = buy_detail.dentype and dentype.company_cd = buy_detail.company_cd "

        sqlgen = sqlgen & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and ms1.company_cd = buy_detail.company_cd "
        sqlgen = sqlgen & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and ms2.company_cd = buy_detail.company_cd "
        sqlgen = sqlgen & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and ms3.company_cd = buy_detail.company_cd "

        sqlgen = sqlgen & "WHERE " & vbCrLf

        sqlgen = sqlgen & "( Buy.company_cd = '" & ClsGloval.gs_company & "' ) and " & vbCrLf
        sqlgen = sqlgen & "( m_company.company_cd = '" & ClsGloval.gs_company & "' ) " & vbCrLf

        sqlend = "ORDER BY Buy.Customer_kana, Buy_detail.Customer_kana, Buy.Denno, Buy_detail.sort_no "

        If rb_dt1.Checked Then
            Try
                from_ymd = System.DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            Try
                Dim dt_me As System.DateTime = System.DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < from_ymd Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, to_ymd)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            Try
                to_ymd = System.DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & to_ymd.Day.ToString)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            ' 日付検索（></=）をＢＥＴＷＥＥＮに変更
        Else
            Try
                from_ymd = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Exit Sub
            End Try

            Try
                to_ymd = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Exit Sub
            End Try

        End If

        sqlwhere = ""
        sqlgen = sqlgen & "and ( Buy.den_toroku_dt between '" & from_ymd.ToString & "' and '" & to_ymd.ToString & "' ) "
        sqlwhere = "and ( Buy.den_toroku_dt between '" & from_ymd.ToString & "' and '" & to_ymd.ToString & "' ) "

        Select Case is_custkbn
            Case "1"
            Case Else
                Select Case is_conkbn

                    Case "1"
                        wkstr = txt_sitei.Text.Replace("'", "''")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                sql = "and ( ( Buy.Customer_name like '%" & wkstr & "%') OR ( Buy.Customer_name2 like '%" & wkstr & "%') ) "
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( ( Buy_detail.Customer_name like '%" & wkstr & "%') OR ( Buy_detail.Customer_name2 like '%" & wkstr & "%') ) "
                            Else
                                sql = "and Buy.seikyu_cd in (SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( Customer.Customer_name like '%" & wkstr & "%' OR Customer.Customer_name2 like '%" & wkstr & "%' ) ) "
                            End If
                        End If

                    Case "2"
                        wkstr = txt_sitei.Text.Replace("'", "''")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                sql = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3 like '%" & wkstr & "%') "
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3 like '%" & wkstr & "%') "
                            Else
                                sql = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_add1 + Customer_add2 + Customer_add3 like '%" & wkstr & "%') "
                            End If
                        End If
                    Case "3"
                        wkstr = DentypeList(cbo_dentype.SelectedIndex)

                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                MessageBox.Show("依頼主では指定できません。")
                                Exit Sub
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( Buy_detail.dentype = '" & wkstr & "' ) "
                            Else
                                MessageBox.Show("請求先では指定できません。")
                                Exit Sub
                            End If
                        End If
                    Case "4"
                        wkstr = cbo_tekiyo.Text.Replace("'", "''")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                MessageBox.Show("依頼主では指定できません。")
                                Exit Sub
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( Buy_detail.tekiyo_cd like '%" & wkstr & "%') "
                            Else
                                MessageBox.Show("請求先では指定できません。")
                                Exit Sub
                            End If
                        End If

                    Case "5"
                        wkstr = txt_sitei.Text.Replace("'", "''")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                sql = "and ( buy.Customer_kana like '%" & wkstr & "%') "
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( Buy_detail.Customer_kana like '%" & wkstr & "%') "
                            Else
                                sql = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer_kana like '%" & wkstr & "%') "
                            End If
                        End If
                    Case "6"
                        wkstr = txt_sitei.Text.Replace("'", "''")
                        wkstr = wkstr.Replace("-", "")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                sql = "and ( (replace( buy.Customer_tel, '-','') like '%" & wkstr & "%') or (replace(buy.Customer_keitai, '-','') like '%" & wkstr & "%') or "
                                sql = sql & "(replace(buy.Customer_tel2, '-','') like '%" & wkstr & "%') ) "
                            ElseIf is_custkbn = "3" Then
                                sql = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%" & wkstr & "%') or ( replace( Buy_detail.Customer_keitai, '-','') like '%" & wkstr & "%') or "
                                sql = sql & "(replace(Buy_detail.Customer_tel2, '-','') like '%" & wkstr & "%') ) "
                            Else
                                sql = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and ( replace(Customer_tel,'-','') like '%" & wkstr & "%' or replace( Customer_keitai,'-','' ) like '%" & wkstr & "%' or "
                                sql = sql & "replace( Customer_tel2,'-','' ) like '%" & wkstr & "%' ) ) "
                            End If

                        End If
                    Case "7"
                        If dtp_hidukes.Text = "" Then
                            from_ymd = Date.Parse("1900/01/01")
                        Else
                            Try
                                from_ymd = Convert.ToDateTime(dtp_hidukes.Text)
                            Catch ex As Exception
                                MessageBox.Show("配達希望日の指定が間違っています。")
                                dtp_hidukes.Focus()
                                Exit Sub
                            End Try
                        End If
                        If dtp_hidukee.Text = "" Then
                            to_ymd = Date.Today.Date
                        Else
                            Try
                                to_ymd = Convert.ToDateTime(dtp_hidukee.Text)
                            Catch ex As Exception
                                MessageBox.Show("配達希望日の指定が間違っています。")
                                dtp_hidukee.Focus()
                                Exit Sub
                            End Try
                        End If
                        If is_custkbn = "2" Then
                            MessageBox.Show("依頼主では指定できません。")
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            sql = "and ( Buy_detail.haitatsu_kibo_dt between '" & from_ymd.ToString("yyyy/MM/dd") & "' and  '" & to_ymd.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            MessageBox.Show("請求先では指定できません。")
                            Exit Sub
                        End If
                    Case "8"
                        wkstr = txt_sitei.Text.Replace("'", "''")
                        If wkstr <> "" Then
                            If is_custkbn = "2" Then
                                sql = "and ( buy.biko like '%" & wkstr & "%') "
                            ElseIf is_custkbn = "3" Then
                                MessageBox.Show("届け先では指定できません。")
                                Exit Sub
                            Else
                                MessageBox.Show("請求先では指定できません。")
                                Exit Sub
                            End If
                        End If
                        '******* Add Start 2007/12/20 発送予定日検索追加
                    Case "9"
                        If dtp_hidukes.Text = "" Then
                            from_ymd = Date.Parse("1900/01/01")
                        Else
                            Try
                                from_ymd = Convert.ToDateTime(dtp_hidukes.Text)
                            Catch ex As Exception
                                MessageBox.Show("発送予定日の指定が間違っています。")
                                dtp_hidukes.Focus()
                                Exit Sub
                            End Try
                        End If
                        If dtp_hidukee.Text = "" Then
                            to_ymd = Date.Today.Date
                        Else
                            Try
                                to_ymd = Convert.ToDateTime(dtp_hidukee.Text)
                            Catch ex As Exception
                                MessageBox.Show("発送予定日の指定が間違っています。")
                                dtp_hidukee.Focus()
                                Exit Sub
                            End Try
                        End If
                        If is_custkbn = "2" Then
                            MessageBox.Show("依頼主では指定できません。")
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            sql = "and ( Buy_detail.yotei_dt between '" & from_ymd.ToString("yyyy/MM/dd") & "' and  '" & to_ymd.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            MessageBox.Show("請求先では指定できません。")
                            Exit Sub
                        End If
                        '******* Add End 2007/12/20 発送予定日検索追加
                    Case Else
                End Select
        End Select

        '*** ADD Start 2013/03/04 検索条件に商品、品種追加 *********************************************************
        If rb_syohin.Checked = True Then
            Dim wksyohin As String = ""
            If (cmb_syohin.SelectedIndex >= 0) Then
                wksyohin = SyohinList(cmb_syohin.SelectedIndex)
                If wksyohin <> "" Then
                    sql = sql & " AND ( buy_detail.syohin_id1 = '" & wksyohin & "' or buy_detail.syohin_id2 = '" & wksyohin & "' or buy_detail.syohin_id3 = '" & wksyohin & "')"
                End If
            End If

        End If
        If rb_syobun.Checked = True Then

            Dim wksyobun As String = ""
            If (cmb_syobun.SelectedIndex >= 0) Then
                wksyobun = SyobunList(cmb_syobun.SelectedIndex)
                If wksyobun <> "" Then
                sql = sql & " AND ( ms1.hinsyu_cd = '" & wksyobun & "' or ms2.hinsyu_cd = '" & wksyobun & "' or ms3.hinsyu_cd = '" & wksyobun & "')"
                End If
            End If

        End If
        '*** ADD End 2013/03/04 検索条件に商品、品種追加 *********************************************************

        sqlgen = sqlgen & sql & sqlend

        ' SQL文、エクスポート用作成
        sqlori = CreateExportSQL()
        exportsql = sqlori & sqlwhere & sql & sqlend

        ' SQL文、ヤマトB2エクスポート用作成
        sqlori = CreateExportSQL_B2()
        exportsqlb2 = sqlori & sqlwhere & sql & sqlend

        cn = New System.Data.OleDb.OleDbConnection
        If Not cmn.modMSSSql.MSSSqlConnect(cn, True) Then
            Exit Sub
        End If

        Try
        Using s_cmd As New System.Data.OleDb.OleDbCommand
            s_cmd.Connection = cn
            cn.Open()

            s_cmd.CommandText = sqlgen

            '表示クリア
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            CheckSortList.Clear()

            Using s_dr As System.Data.OleDb.OleDbDataReader = s_cmd.ExecuteReader()

                fp_list.SuspendLayout()                             ' //2021/05/12 画像チラつき対応
                Me.Cursor = Cursors.WaitCursor

                I = 0
                If s_dr.HasRows = True Then

                    With CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

                        While (s_dr.Read)

                            .AddRows(I, 1)
                            .SetValue(I, 2, s_dr.Item("Denno").ToString.PadLeft(6, CChar("0")) & "-" & s_dr.Item("sort_no").ToString.PadLeft(3, CChar("0")))
                            .SetValue(I, 3, s_dr.Item("den_toroku_dt"))  '2006.11.28    登録日追加
                            Dim wkstr2 As String

                            If s_dr.Item("print_flg").ToString = "0" And s_dr.Item("hasou_dt").ToString = Nothing Then
                                wkstr2 = "送り状印刷前"
                            ElseIf s_dr.Item("print_flg").ToString = "1" And s_dr.Item("hasou_dt").ToString = Nothing And s_dr.Item("seikyu_print_flg").ToString = "0" Then
                                wkstr2 = "送り状印刷済"
                            ElseIf s_dr.Item("hasou_dt").ToString <> Nothing And s_dr.Item("seikyu_print_flg").ToString = "0" Then
                                wkstr2 = "発送済"
                            ElseIf s_dr.Item("seikyu_print_flg").ToString <> "0" And s_dr.Item("nyukin_kakutei_flg").ToString = "0" Then
                                wkstr2 = "請求済"
                            ElseIf s_dr.Item("nyukin_kakutei_flg").ToString = "1" Then
                                wkstr2 = "入金済"
                            Else
                                wkstr2 = ""
                            End If
                            .SetValue(I, 4, wkstr2)
                            .SetValue(I, 5, BlankCheckValue(s_dr.Item("irai_name"), TypeS.Str))
                            .SetValue(I, 6, BlankCheckValue(s_dr.Item("todoke_name"), TypeS.Str))
                            .SetValue(I, 7, BlankCheckValue(s_dr.Item("syohin_name1"), TypeS.Str))
                            .SetValue(I, 8, BlankCheckValue(s_dr.Item("Syohin_su1"), TypeS.Num))
                            If s_dr.Item("hasou_dt").ToString <> Nothing Then
                                .SetValue(I, 9, s_dr.Item("hasou_dt"))
                            End If

                            If s_dr.Item("haitatsu_kibo_dt").ToString <> Nothing Then
                                .SetValue(I, 10, s_dr.Item("haitatsu_kibo_dt"))
                            End If
                            '>>>>>>>>>>2006.06.18
                            .SetValue(I, 11, BlankCheckValue(s_dr.Item("syohin_name2"), TypeS.Str))
                            .SetValue(I, 12, BlankCheckValue(s_dr.Item("Syohin_su2"), TypeS.Num))
                            .SetValue(I, 13, BlankCheckValue(s_dr.Item("syohin_name3"), TypeS.Str))
                            .SetValue(I, 14, BlankCheckValue(s_dr.Item("Syohin_su3"), TypeS.Num))
                            '<<<<<<<<<<<<<<<<<<
                            .SetValue(I, 15, BlankCheckValue(s_dr.Item("biko"), TypeS.Str))
                            .SetValue(I, 16, s_dr.Item("den_toroku_dt"))
                            .SetValue(I, 17, s_dr.Item("Denno"))
                            '>>>>>>>>>2006.06.18
                            Try
                                .SetValue(I, 18, Convert.ToInt64(s_dr.Item("sort_no")))
                            Catch ex As Exception
                                .SetValue(I, 18, 0)
                                fps_list.Rows(I).BackColor = Color.Red '***Add End 2008/07/02
                            End Try
                            If s_dr.Item("seikyu_taisyo_flg") = "1" Then
                                .SetValue(I, 19, "する")
                            Else
                                .SetValue(I, 19, "しない")
                            End If

                            .SetValue(I, 20, BlankCheckValue(s_dr.Item("irai_tel"), TypeS.Str))
                            .SetValue(I, 21, BlankCheckValue(s_dr.Item("todoke_tel"), TypeS.Str))
                            .SetValue(I, 22, BlankCheckValue(s_dr.Item("seikyu_name"), TypeS.Str))
                            .SetValue(I, 23, BlankCheckValue(s_dr.Item("print_flg"), TypeS.Str))
                            .SetValue(I, 24, BlankCheckValue(s_dr.Item("seikyu_print_flg"), TypeS.Str))
                            .SetValue(I, 25, BlankCheckValue(s_dr.Item("nyukin_kakutei_flg"), TypeS.Str))
                            .SetValue(I, 26, BlankCheckValue(s_dr.Item("company_name"), TypeS.Str))
                            .SetValue(I, 27, BlankCheckValue(s_dr.Item("denname"), TypeS.Str))
                            .SetValue(I, 28, BlankCheckValue(s_dr.Item("tekiyo_cd"), TypeS.Str))
                            '<<<<<<<<<<

                            I = I + 1

                        End While
                        fps_list.ActiveRowIndex = 0
                        fps_list.SetActiveCell(0, 0)

                        '２００８／１／２１　Add Start　1件目に戻る
                        fp_list.Select()    '２００８／３／１３ Add
                        '２００８／１／２１　Add End　
                    End With
                End If
            End Using
        End Using
        Finally

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        fp_list.ResumeLayout(True)          ' //2021/05/12 画像チラつき対応
        Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
