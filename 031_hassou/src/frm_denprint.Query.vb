Imports hassou.Mod_variable
Imports ExTextBoxs.Cls_Cmn
Imports cls.cls_print
Imports ExTextBoxs
Imports cmn

Imports System.Drawing.Printing
Imports Microsoft.StdFormat
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.CallType
Imports GrapeCity.Framework.Win.Design.ServerControls.DesignTime
Imports System.Security.Cryptography
Imports cls
Imports cls.com_function
Imports print
Imports OfficeOpenXml
Imports FarPoint.Win.Spread.CellType

Imports FarPoint.Win.Spread.Model

Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form

    Private Sub ue_query()
        Dim dt2 As Date
        Dim dt As DateTime
        Dim e_dt As Date
        Dim s_dt As Date
        Dim dts As Date, dte As Date
        Dim dts2 As Date, dte2 As Date
        Dim buff As String
        Dim i As Integer, j As Long
        Dim ds As New DataSet
        Dim query As String
        Dim order As String




        Dim textConditional As String = ""





        Dim cls As New Cls_Cmn

        'SQL文

        query = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy.company_cd, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, " & vbCrLf

        query = query & "Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.hasou_dt, Buy_detail.syohin_name1, Buy_detail.row_no, " & vbCrLf
        query = query & "Customer.Customer_name as seikyu_name, " & vbCrLf
        query = query & "Buy_detail.syohin_id2, Buy_detail.Syohin_su2, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, " & vbCrLf
        query = query & "Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy.Customer_kana as irai_kana, " & vbCrLf
        query = query & "Buy_detail.Customer_kana as todoke_kana, buy_detail.haitatsu_kibo_dt, Buy.biko, " & vbCrLf
        query = query & "buy_detail.sort_no, buy.seikyu_no, buy.seikyu_reg_dt, "
        query = query & "buy_detail.print_flg, buy.seikyu_print_flg, buy_detail.print_su, " & vbCrLf
        query = query & " denname den_name, buy_detail.tekiyo_cd, Buy.seikyu_cd ,  "
        query = query & "  ms1.hinsyu_cd  syobun1,"
        query = query & "  ms2.hinsyu_cd syobun2,"
        query = query & "  ms3.hinsyu_cd  syobun3 , buy_detail.print_su_koguti, IraiP.colorcd as irai_color, TodokeP.colorcd as todoke_color, Buy_detail.dentype "
        query = query & "FROM Buy "

        query = query & " left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd "
        query = query & " left outer join Customer as Irai on Buy.company_cd = Irai.company_cd and Buy.Customer_id = Irai.Customer_id "
        query = query & " left outer join m_priority as IraiP on Irai.company_cd = IraiP.company_cd and Irai.priority_cd = IraiP.priority_cd "


        query = query & ", buy_detail " & vbCrLf
        query = query & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype"
        query = query & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and ms1.company_cd = buy_detail.company_cd "
        query = query & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and ms2.company_cd = buy_detail.company_cd "
        query = query & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and ms3.company_cd = buy_detail.company_cd "
        query = query & " left outer join Customer as Todoke on buy_detail.company_cd = Todoke.company_cd and buy_detail.Customer_id = Todoke.Customer_id "
        query = query & " left outer join m_priority as TodokeP on Todoke.company_cd = TodokeP.company_cd and Todoke.priority_cd = TodokeP.priority_cd "


        query = query & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf


        query = query & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        query = query & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf

        query = query & "( Buy.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) and " & vbCrLf
        query = query & "  buy_detail.print_flg = '" & is_querykbn & "' "








        query = query & " and buy.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and Buy_detail.dentype <> 999 "


        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\peltavio.dll") = True Then
            order = "ORDER BY  buy.den_toroku_dt DESC, Buy.Denno ,  Buy_detail.sort_no, Buy.Customer_kana , buy.customer_name, buy_detail.customer_kana, buy_detail.customer_name, buy_detail.dentype "
        Else
            order = "ORDER BY buy_detail.dentype, Buy.Denno DESC, buy.den_toroku_dt DESC, Buy_detail.sort_no, Buy.Customer_kana , buy.customer_name, buy_detail.customer_kana, buy_detail.customer_name "
        End If

        '登録日付

        If rb_dt1.Checked = True Then
            Try
                dts = DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            Try
                Dim dt_me As DateTime = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < dts Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, dt)

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try

            Try
                dte = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & dt.Day.ToString)

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else
            Try
                dts = Convert.ToDateTime(cls.RestoreFormatText(dtp_s.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Exit Sub
            End Try

            Try
                dte = Convert.ToDateTime(cls.RestoreFormatText(dtp_e.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Exit Sub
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
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and ( Customer.Customer_name like '%" & buff & "%' OR Customer.Customer_name2 like '%" & buff & "%' ) ) "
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
                                " SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and Customer_add1 + Customer_add2 + Customer_add3 like '%" & buff & "%') "
                        End If
                    End If
                Case "3"    '伝区
                    buff = DentypeList(cbo_dentype.SelectedIndex)
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            textConditional = "and ( Buy_detail.dentype = '" & buff & "' ) "
                        Else
                            Exit Sub
                        End If
                    End If

                Case "4"    '摘要

                    buff = cbo_tekiyo.Text.Replace("'", "''")
                    If buff <> "" Or kensumode <> "" Then
                        If is_custkbn = "2" Then
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            If kensumode = "" Then
                                textConditional = "and ( Buy_detail.tekiyo_cd like '%" & buff & "%') "
                            Else
                                textConditional = "and ( " & kensumode & " ) "
                            End If
                        Else
                            Exit Sub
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
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and Customer_kana like '%" & buff & "%') "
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
                                "SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and ( replace(Customer_tel,'-','') like '%" & buff & "%' or replace( Customer_keitai,'-','' ) like '%" & buff & "%' or "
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
                            Exit Sub
                        End Try

                        Try
                            dte2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukee.Focus()
                            Exit Sub
                        End Try
                    End If
                    If is_custkbn = "2" Then
                        Exit Sub
                    ElseIf is_custkbn = "3" Then
                        If kensumode = "" Then
                            textConditional = "and ( Buy_detail.haitatsu_kibo_dt between '" & dts2.ToString("yyyy/MM/dd") & "' and  '" & dte2.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            textConditional = "and ( " & kensumode & " ) "
                        End If
                    Else
                        Exit Sub
                    End If
                Case "8"        '備考
                    buff = txt_sitei.Text.Replace("'", "''")
                    If buff <> "" Then
                        If is_custkbn = "2" Then
                            textConditional = "and ( buy.biko like '%" & buff & "%') "
                        ElseIf is_custkbn = "3" Then
                            Exit Sub
                        Else
                            Exit Sub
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
                            Exit Sub
                        End Try

                        Try
                            dte2 = Convert.ToDateTime(cls.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", CType(160, Cls_Cmn.EnumAvailableType), 10))

                        Catch ex As Exception
                            MessageBox.Show("日付の指定が間違っています。")
                            dtp_hidukee.Focus()
                            Exit Sub
                        End Try
                    End If
                    If is_custkbn = "2" Then
                        Exit Sub
                    ElseIf is_custkbn = "3" Then
                        If kensumode = "" Then
                            textConditional = "and ( Buy_detail.yotei_dt between '" & dts2.ToString("yyyy/MM/dd") & "' and  '" & dte2.ToString("yyyy/MM/dd") & "' ) "
                        Else
                            textConditional = "and ( " & kensumode & " ) "
                        End If
                    Else
                        Exit Sub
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

        exportsql = CreateExportSQL() + textConditional + order


        Dim MsSqlConnection As New System.Data.OleDb.OleDbConnection()

        If Not cmn.modMSSSql.MSSSqlConnect(MsSqlConnection, True) Then

            Exit Sub

        End If

        Try

            Using MsSqlCmd As New System.Data.OleDb.OleDbCommand()

                MsSqlCmd.Connection = MsSqlConnection

                MsSqlConnection.Open()

                MsSqlCmd.CommandText = query

                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                fps_list.RowCount = 0

                Me.Cursor = Cursors.WaitCursor

                Dim row As Integer = 0
                Using MsSqlDr As OleDb.OleDbDataReader = MsSqlCmd.ExecuteReader()

                    fp_list.SuspendLayout()

                    If MsSqlDr.HasRows Then
                        For i = 0 To fps_list.ColumnCount - 1
                            fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                        Next
                        Dim dtm As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                        Dim sty As FarPoint.Win.Spread.Model.DefaultSheetStyleModel = fp_list.ActiveSheet.Models.Style

                        Do While MsSqlDr.Read()

                            dtm.AddRows(row, 1)

                            If MsSqlDr("print_flg").ToString = "0" Then   '印字フラグ

                                dtm.SetValue(row, 0, True)

                            Else

                                dtm.SetValue(row, 0, False)

                            End If

                            dtm.SetValue(row, 1, MsSqlDr("Denno").ToString.PadLeft(6, "0"c) & "-" & MsSqlDr("sort_no").ToString.PadLeft(3, "0"c)) '伝票 No

                            If MsSqlDr("denno").ToString <> Nothing Then    '25.04.22

                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                btn.Text = MsSqlDr("Denno").ToString.PadLeft(6, "0"c) & "-" & MsSqlDr("sort_no").ToString.PadLeft(3, "0"c)
                                btn.ShadowSize = 3
                                fps_list.Cells(row, 1).CellType = btn
                                fps_list.Cells(row, 1).Locked = False
                            Else

                            End If
                            dtm.SetValue(row, 2, MsSqlDr("den_toroku_dt"))         '登録日付

                            dtm.SetValue(row, 3, BlankCheckValue(MsSqlDr("irai_name"), TypeS.Str).ToString)         '依頼人名は必ずある

                            dtm.SetValue(row, 4, BlankCheckValue(MsSqlDr("todoke_name"), TypeS.Str).ToString)     '届先名はなくてもいい

                            If BlankCheckValue(MsSqlDr("todoke_name"), TypeS.Str).ToString = "" Then

                                fps_list.Rows(row).BackColor = Color.FromArgb(254, 227, 196)

                            End If
                            dtm.SetValue(row, 5, BlankCheckValue(MsSqlDr("syohin_name1"), TypeS.Str).ToString)     '商品名１

                            dtm.SetValue(row, 6, BlankCheckValue(MsSqlDr("Syohin_su1"), TypeS.Num)) '商品数量１

                            dtm.SetValue(row, 7, BlankCheckValue(MsSqlDr("print_su"), TypeS.Num)) '印刷部数

                            If MsSqlDr("haitatsu_kibo_dt").ToString <> Nothing Then

                                dtm.SetValue(row, 8, MsSqlDr("haitatsu_kibo_dt"))     '配達希望日

                            End If

                            dtm.SetValue(row, 9, BlankCheckValue(MsSqlDr("den_name"), TypeS.Str))   '伝票区分

                            dtm.SetValue(row, 10, BlankCheckValue(MsSqlDr("tekiyo_cd"), TypeS.Str))   '摘要区分

                            dtm.SetValue(row, 11, BlankCheckValue(MsSqlDr("seikyu_cd"), TypeS.Str).ToString.PadLeft(6, "0"c))  '請求先コード
                            dtm.SetValue(row, 12, BlankCheckValue(MsSqlDr("seikyu_name"), TypeS.Str))  '請求先名

                            dtm.SetValue(row, 13, BlankCheckValue(MsSqlDr("syohin_name2"), TypeS.Str))  '商品名２

                            dtm.SetValue(row, 14, BlankCheckValue(MsSqlDr("syohin_su2"), TypeS.Num)) '商品数量２

                            dtm.SetValue(row, 15, BlankCheckValue(MsSqlDr("syohin_name3"), TypeS.Str))  '商品名３

                            dtm.SetValue(row, 16, BlankCheckValue(MsSqlDr("syohin_su3"), TypeS.Num)) '商品数量３

                            dtm.SetValue(row, 17, MsSqlDr("den_toroku_dt"))  '登録日付（ソート用）

                            dtm.SetValue(row, 18, MsSqlDr("Denno")) '伝票番号（ソート用）

                            dtm.SetValue(row, 19, MsSqlDr("sort_no"))     '枝番号（ソート用）

                            dtm.SetValue(row, 20, "0") 'Locked_cell(マルチ削除用）

                            dtm.SetValue(row, 21, MsSqlDr("row_no")) 'Row_noフィールドの値はソート用として隠し項目で保持しておく

                            dtm.SetValue(row, 22, MsSqlDr("syobun1")) '品種コード１
                            dtm.SetValue(row, 23, MsSqlDr("syobun2")) '品種コード２
                            dtm.SetValue(row, 24, MsSqlDr("syobun3")) '品種コード３
                            dtm.SetValue(row, 25, MsSqlDr("print_su_koguti")) '小口部数
                            dtm.SetValue(row, 26, MsSqlDr("dentype")) 'dentype


                            If BlankCheckValue(MsSqlDr("irai_color"), TypeS.Str) <> "" Then
                                Dim irai_color As String = ""
                                irai_color = MsSqlDr("irai_color").ToString
                                Try
                                    fps_list.Rows(row).BackColor = System.Drawing.ColorTranslator.FromHtml(irai_color)

                                Catch ex As Exception

                                End Try
                            Else
                                If BlankCheckValue(MsSqlDr("todoke_color"), TypeS.Str) <> "" Then
                                    Dim todoke_color As String = ""
                                    todoke_color = MsSqlDr("todoke_color").ToString
                                    Try
                                        fps_list.Rows(row).BackColor = System.Drawing.ColorTranslator.FromHtml(todoke_color)

                                    Catch ex As Exception

                                    End Try
                                End If

                            End If

                            row = row + 1

                        Loop

                    End If

                End Using

            End Using

        Catch ex As Exception
            MessageBox.Show("データの取得に失敗しました。" & vbCrLf & ex.Message)
        End Try

        If MsSqlConnection.State = ConnectionState.Open Then

            MsSqlConnection.Close()

        End If


        fp_list.ResumeLayout(True)
        '印刷不可のセルの色を変更する
        ue_NonPrintQuery()
        If fps_list.RowCount > 0 Then

            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 0)
            fp_list.Select()

        End If

        Me.Cursor = Cursors.Default

    End Sub


End Class
