' Loads rows of t_seikyu for the current company whose nyukin_dt lies in the chosen range into the
' fps_list sheet. The user then ticks rows, picks a contact type, a t_mail_hinagata template and
' three comments for each. cb_search runs SpreadSet, which runs the query from CreateSQL and calls
' GetBunrui once per row to build that row's template combo. cb_exec runs ue_Update, which writes
' the flags inside one transaction and, for each ticked row, builds the message text by calling
' gettestArr, getData, ue_mail_query and ue_replace in that order. The message is then mailed,
' printed as a fax or queued in dsIkkatu. The three arr_ lists are parallel and are shared state
' between those four methods.
Imports FarPoint.Win.Spread
Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions
Imports cmn.modMSSSql
Imports cmn.cmnModule
Public Class Frm_nrenraku
    Implements cls.If_plugin
    ''' <summary>
    ''' Both colours keep their default value, and Load applies them as the sheet's selection
    ''' colours.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    Dim c As New cls.Cls_company
    ''' <summary>
    ''' Only the exact text "ON" switches fax rows to the FrmFaxPreview path, which queues them for
    ''' a single batch preview. Load may overwrite this value from the FAX/RENKEI ini entry, but
    ''' only when template\template.xls exists.
    ''' </summary>
    Dim FaxRenkeiFlg As String = "OFF"
    ''' <summary>
    ''' Collects FAXSOUHU rows across one ue_Update run when FaxRenkeiFlg is "ON". ue_Update clears
    ''' it at the start and shows it in a single FrmFaxPreview after commit.
    ''' </summary>
    Dim dsIkkatu As New DsList
    ''' <summary>
    ''' Replacement value for each placeholder, at the same index as arr_repchar and arr_column.
    ''' getData blanks it and then refills it from one t_seikyu row.
    ''' </summary>
    Dim arr_testrep As New List(Of String)
    ''' <summary>
    ''' Placeholder tokens read from m_hinagata.replace_char. ue_replace searches template text for
    ''' these tokens.
    ''' </summary>
    Dim arr_repchar As New List(Of String)
    ''' <summary>
    ''' Column names from m_hinagata.column_name. getData reads each of these columns from its
    ''' result row, so each name must exist in that query's select list.
    ''' </summary>
    Dim arr_column As New List(Of String)

    ''' <summary>
    ''' Sets up the form before the first search. It fills the date range, checks which optional
    ''' features are present on disk and reads the fax setting.
    ''' </summary>
    Private Sub Frm_jrenraku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        '初期値
        Me.dtp_ukes.Value = If(GlovalValiable.ClsGloval.gdt_season = Nothing, DateTime.Today, GlovalValiable.ClsGloval.gdt_season)
        Me.dtp_ukee.Value = Date.Today.Date
        fps_list.RowCount = 0
        c.SearchKey(GlovalValiable.ClsGloval.gs_company)
        ' chk_web is shown only when mypage\WebTakuhai.ini exists next to the executable. When
        ' ticked, CreateSQL keeps only rows linked to t_weborder_h.
        Dim path As New Uri(My.Application.Info.DirectoryPath & "\mypage\WebTakuhai.ini")
        If System.IO.File.Exists(path.LocalPath) Then
            chk_web.Visible = True
        Else
            chk_web.Visible = False
        End If
        ' Any exception from reading the ini file is ignored so the form still opens. In that case
        ' FaxRenkeiFlg keeps whatever value it held, normally "OFF".
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\template\template.xls") Then
                GetIniFile("FAX", "RENKEI", FaxRenkeiFlg)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the template combo for column 20 of the given row from kbn '4' templates whose
    ''' nyukin_cd equals cd. It returns the first template id as the row's default. For example,
    ''' templates with ids 3 and 7 give ItemData {"", "3", "7"} and a return of "3"; no templates
    ''' give {""} and a return of "".
    ''' </summary>
    Private Function GetBunrui(ByVal row As Long, ByVal cd As String) As String
        Dim ds As New DataSet
        Dim i As Integer
        Dim ComboListCode As New List(Of String)
        Dim ComboListName As New List(Of String)
        Dim strTitle As String = ""
        strTitle = "SELECT [kbn]"
        strTitle = strTitle & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd FROM [t_mail_hinagata]"
        strTitle = strTitle & " Where kbn = '4' and nyukin_cd = '" & cd & "' ORDER BY ID"
        ' On a failed query it returns before any cell type is set, so column 20 of that row keeps
        ' its previous cell type.
        If Not MySqlSelect(strTitle, ds, True) Then Return ""
        ' Index 0 is an empty entry, so every combo offers a blank choice. This is also why the
        ' default id is read from index 1.
        ComboListCode.Add("")
        ComboListName.Add("")
        i = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In ds.Tables(0).Rows
                ComboListCode.Add(BlankCheckValue(r.Item("id"), TypeS.Str).ToString)
                ComboListName.Add(BlankCheckValue(r.Item("hinagata_name"), TypeS.Str).ToString)
            Next
        End If
        Dim buncell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' ItemData mode makes the cell's value the template id rather than the displayed
        ' hinagata_name. ue_preupdate, ue_Update and ue_mail_query all rely on column 20 holding
        ' that id.
        buncell.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        buncell.ItemData = ComboListCode.ToArray
        buncell.Items = ComboListName.ToArray
        buncell.ListWidth = 250
        fps_list.Cells(row, 20).CellType = buncell
        If (ComboListCode.Count) > 1 Then
            Return ComboListCode(1)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Clears the sheet and refills it from CreateSQL. Rows are written straight into the sheet's
    ''' data model, with layout suspended while they load. On return the selection count label is
    ''' refreshed.
    ''' </summary>
    Private Sub SpreadSet()
        Using dataconn As New OleDb.OleDbConnection
        ' If no connection can be made it exits before the cursor changes or the sheet is cleared.
        If Not MSSSqlConnect(dataconn, True) Then Exit Sub
        Using cmd As New OleDb.OleDbCommand
            cmd.Connection = dataconn
            dataconn.Open()
            cmd.CommandText = CreateSQL()
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            Me.Cursor = Cursors.WaitCursor
            Using reader As OleDb.OleDbDataReader = cmd.ExecuteReader
                Dim i As Integer = 0
                If reader.HasRows Then
                    fp_list.SuspendLayout()
                    ' Writing through the data model rather than the Cells collection avoids a
                    ' cell lookup for every value set on every row.
                    Dim mdl As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    While reader.Read
                        ' A row is kept only when both connect_flg and nyukin_chk are empty or
                        ' "1". In the first half of the union both columns are NULL, and
                        ' DBNull.ToString gives "", so every such row passes.
                        If reader("connect_flg").ToString Is Nothing Or reader("connect_flg").ToString = "" Or reader("connect_flg").ToString = "1" Then
                            If reader("nyukin_chk").ToString Is Nothing Or reader("nyukin_chk").ToString = "" Or reader("nyukin_chk").ToString = "1" Then
                                ' i counts only the kept rows, so sheet row numbers differ from
                                ' reader positions once any row is filtered out.
                                mdl.AddRows(i, 1)
                                ' Column 0 is the send tick box: nrenraku_flg "0" leaves it clear
                                ' and any other value ticks it.
                                If reader("nrenraku_flg").ToString = "0" Then
                                    mdl.SetValue(i, 0, False)
                                Else
                                    mdl.SetValue(i, 0, True)
                                End If
                                ' Contact type for column 1: nconnect_type from t_seikyu wins,
                                ' then connect_type from t_reservation, then "1". For example,
                                ' connect_type "0" with an empty nconnect_type gives "0", and both
                                ' empty give "1".
                                If reader("connect_type").ToString = "" Or reader("connect_type").ToString Is Nothing Then
                                    If reader("nconnect_type").ToString = "" Or reader("nconnect_type").ToString Is Nothing Then
                                        mdl.SetValue(i, 1, "1")
                                    Else
                                        mdl.SetValue(i, 1, reader("nconnect_type").ToString)
                                    End If
                                Else
                                    If reader("nconnect_type").ToString = "" Or reader("nconnect_type").ToString Is Nothing Then
                                        mdl.SetValue(i, 1, reader("connect_type").ToString)
                                    Else
                                        mdl.SetValue(i, 1, reader("nconnect_type").ToString)
                                    End If
                                End If
                                Dim bun As String = ""
                                Dim ukecd As String = ""

                                mdl.SetValue(i, 17, reader("Customer_id").ToString)
                                mdl.SetValue(i, 2, reader("customer_name").ToString)
                                ' Column 3 gets the destination for the chosen type: "0" the fax
                                ' number, "1" the email address, "2" the phone number. Any other
                                ' code leaves the cell empty.
                                Dim telfaxkbn As String = mdl.GetValue(i, 1).ToString
                                If telfaxkbn = "0" Then
                                    mdl.SetValue(i, 3, reader("customer_fax"))
                                ElseIf telfaxkbn = "1" Then
                                    mdl.SetValue(i, 3, reader("customer_email"))
                                ElseIf telfaxkbn = "2" Then
                                    mdl.SetValue(i, 3, reader("customer_tel"))
                                End If
                                ' Column 4 shows a fixed label for seikyu_print_flg values "0",
                                ' "1" and "2". Other values leave it blank.
                                Dim seitype As String = reader("seikyu_print_flg").ToString
                                If seitype = "0" Then
                                    mdl.SetValue(i, 4, "その他")
                                ElseIf seitype = "1" Then
                                    mdl.SetValue(i, 4, "注文受付登録")
                                ElseIf seitype = "2" Then
                                    mdl.SetValue(i, 4, "請求書印刷")
                                End If
                                mdl.SetValue(i, 5, reader("seikyu_dt"))
                                mdl.SetValue(i, 6, reader("nyukin_dt"))
                                ' Column 7 is uriage_amount minus nebiki_amount plus tax. For
                                ' example, 10000 - 500 + 950 gives 10450. The query wraps
                                ' uriage_amount and nebiki_amount in isnull so that CDec gets
                                ' numbers.
                                mdl.SetValue(i, 7, (CDec(reader("uriage_amount")) - CDec(reader("nebiki_amount"))) + CDec(reader("tax")))
                                mdl.SetValue(i, 8, reader("nyukin_name"))
                                mdl.SetValue(i, 9, reader("nyukin_amount"))
                                mdl.SetValue(i, 11, reader("ncomment1"))
                                mdl.SetValue(i, 12, reader("ncomment2"))
                                mdl.SetValue(i, 13, reader("ncomment3"))
                                mdl.SetValue(i, 14, GlovalValiable.ClsGloval.gs_company)
                                mdl.SetValue(i, 15, reader("seikyu_no"))
                                ' The registration time is stored as text with milliseconds so it
                                ' can be placed back into "seikyu_reg_dt = '...'" conditions.
                                ' Those conditions appear in the comment update, in ue_Update,
                                ' and, after conversion back to Date, in getData's key.
                                mdl.SetValue(i, 16, Convert.ToDateTime(reader("seikyu_reg_dt")).ToString("yyyy/MM/dd HH:mm:ss.fff"))
                                ' Called for every row even when a stored template exists, because
                                ' this is also what gives column 20 its combo list.
                                bun = GetBunrui(i, CStr(reader("nyukin_cd")))
                                ' Template choice for column 20: nhina_id from t_seikyu first,
                                ' then nhinaid from t_reservation, then the first template
                                ' returned by GetBunrui. Comparing a string with Nothing in VB is
                                ' true for the empty string, so empty values fall through to the
                                ' next source.
                                If reader("nhina_id").ToString = Nothing Then
                                    If reader("nhinaid").ToString = Nothing Then
                                        If bun <> "" Then
                                            mdl.SetValue(i, 20, bun)
                                        Else
                                            mdl.SetValue(i, 20, "")
                                        End If
                                    Else
                                        mdl.SetValue(i, 20, reader("nhinaid"))
                                    End If
                                ElseIf reader("nhina_id").ToString = Nothing Then
                                    If bun <> "" Then
                                        mdl.SetValue(i, 20, bun)
                                    Else
                                        mdl.SetValue(i, 20, "")
                                    End If
                                Else
                                    mdl.SetValue(i, 20, reader("nhina_id"))
                                End If


                                mdl.SetValue(i, 22, reader("ukeukeno"))
                                mdl.SetValue(i, 23, reader("seikyu_no"))
                                ' Only rows from the second half of the union can carry a
                                ' web_denno, because the first half selects it as NULL. Rows with
                                ' a web_denno are painted sky blue.
                                If reader("web_denno").ToString <> Nothing Then
                                    fps_list.Rows(i).BackColor = Color.SkyBlue
                                End If
                                i += 1
                            End If
                        End If
                    End While
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        End Using
        ' The count label is refreshed after the connection is released, so it reflects the rows
        ' just loaded, or zero rows when the query returned nothing.
        SetSelectKensu()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handles the sheet's buttons and tick boxes. Column 10 edits comments and saves them at once,
    ''' column 21 previews the message for the row, and column 0 refreshes the selection count.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 10 'コメント設定ボタン
                Dim wfrm As New Frm_comment
                wfrm.is_coment1 = fps_list.Cells(e.Row, 11).Value.ToString
                wfrm.is_coment2 = fps_list.Cells(e.Row, 12).Value.ToString
                wfrm.is_coment3 = fps_list.Cells(e.Row, 13).Value.ToString
                ' Cancelling leaves both the sheet and the database untouched.
                If wfrm.ShowDialog = DialogResult.Cancel Then
                    wfrm.Dispose()
                    Exit Sub
                End If
                fps_list.Cells(e.Row, 11).Value = wfrm.is_coment1
                fps_list.Cells(e.Row, 12).Value = wfrm.is_coment2
                fps_list.Cells(e.Row, 13).Value = wfrm.is_coment3

                Dim qstr As String = ""

                ' The comments are written immediately rather than waiting for cb_exec. Single
                ' quotes are doubled so text such as O'Neil stays inside the SQL literal. The row
                ' is found by company, seikyu_no from column 15 and the timestamp text from column
                ' 16.
                qstr = "UPDATE t_seikyu SET "
                qstr = qstr & "  ncomment1 = '" & Convert.ToString(fps_list.Cells(e.Row, 11).Value).Replace("'", "''") & "'"
                qstr = qstr & " , ncomment2 = '" & Convert.ToString(fps_list.Cells(e.Row, 12).Value).Replace("'", "''") & "'"
                qstr = qstr & " , ncomment3 = '" & Convert.ToString(fps_list.Cells(e.Row, 13).Value).Replace("'", "''") & "'"
                qstr = qstr & " Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'"
                qstr = qstr & " and seikyu_no = " & fps_list.Cells(e.Row, 15).Value.ToString & ""
                qstr = qstr & " and seikyu_reg_dt = '" & fps_list.Cells(e.Row, 16).Value.ToString & "'"

                If Not MySqlUpdate(qstr, True) Then
                    wfrm.Dispose()
                    Exit Sub
                End If
                wfrm.Dispose()
            ' Preview of the finished text for one row, without sending anything and without a
            ' transaction.
            Case 21
                If (fps_list.Cells(e.Row, 20).Value.ToString = "") Then
                    MessageBox.Show("メールひな形が設定されていません")
                    Exit Sub
                End If

                ' gettestArr must run before getData, because getData fills arr_testrep by index
                ' of arr_column, and ue_replace then pairs each arr_repchar token with the value
                ' at the same index.
                gettestArr()
                Dim honbun As String = ""
                Dim kenmei As String = ""
                Dim fromadd As String = ""
                ' The fourth argument is Nothing, so the lookup inside getData is not part of any
                ' transaction.
                getData(fps_list.Cells(e.Row, 15).Value, fps_list.Cells(e.Row, 16).Value, fps_list.Cells(e.Row, 19).Value, Nothing)
                ue_mail_query(kenmei, honbun, fromadd, fps_list.Cells(e.Row, 20).Value.ToString, Nothing, Nothing)
                honbun = ue_replace(honbun)
                ' Fax rows ("0") get a rendered page preview. FrmFaxPreview is used when
                ' FaxRenkeiFlg is "ON", and it is also given the recipient name and fax number;
                ' otherwise FrmPreview is used. All other contact types show the plain text in
                ' Frm_kakunin.
                If fps_list.Cells(e.Row, 1).Value = "0" Then
                    Dim dsfax As New DsList
                    SetFaxds(kenmei, honbun, dsfax, e.Row)
                    ' Declared as Object so either preview form can be used through the same
                    ' late-bound property assignments that follow.
                    Dim fpr As Object
                    If FaxRenkeiFlg = "ON" Then
                        fpr = New FrmFaxPreview
                        fpr.SouhuSaki = fps_list.Cells(e.Row, 2).Value
                        fpr.FaxNo = fps_list.Cells(e.Row, 3).Value
                    Else
                        fpr = New FrmPreview
                    End If
                    fpr.ds_fax = dsfax
                    fpr.list_name = "Fax"
                    fpr.w_title = "FAX送付イメージ"
                    fpr.ShowDialog()
                    fpr.Dispose()
                Else
                    Dim fkakunin As New Frm_kakunin
                    fkakunin.is_honbun = honbun
                    fkakunin.ShowDialog()
                    fkakunin.Dispose()
                End If
            ' Clicking a tick box raises ButtonClicked for column 0, which keeps the
            ' "selected/total" label current.
            Case 0
                SetSelectKensu()
        End Select

    End Sub

    ''' <summary>
    ''' Runs for a selection change in any combo cell, because e.Column is not checked. It re-reads
    ''' the customer's destination for the type in column 1 and overwrites column 3, so changing the
    ''' template combo also refreshes column 3.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange

        Dim ukeno As String = ""
        Dim custname As String = ""
        ' custname is filled by reference but is not used here.
        ukeno = GetOkyakusamaTelfax(fps_list.Cells(e.Row, 17).Value, fps_list.Cells(e.Row, 1).Value, custname)
        fps_list.Cells(e.Row, 3).Value = ukeno
    End Sub

    ''' <summary>
    ''' Builds the listing query. When chk_web is clear it is two SELECTs joined by UNION ALL: the
    ''' first for seikyu_print_flg '2', the second for '0' and '1' through Buy, t_reservation and
    ''' t_weborder_h. Both halves must keep the same column count and order, because UNION ALL
    ''' matches columns by position.
    ''' </summary>
    Private Function CreateSQL() As String
        Dim myret As String = ""
        ' The first half fills connect_flg, connect_type, nyukin_chk, nhinaid and web_denno with
        ' NULL so its column list lines up with the second half.
        If Not chk_web.Checked Then
            myret = myret & "SELECT  null connect_flg, null connect_type,  t_seikyu.seikyu_print_flg, t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt,Customer.Customer_id,  Customer.Customer_name, Customer.Customer_tel, " & vbCrLf
            myret = myret & " null nyukin_chk, null nhinaid , t_seikyu.nrenraku_flg, t_seikyu.ncomment1,"
            myret = myret & " t_seikyu.ncomment2, t_seikyu.ncomment3, t_seikyu.nconnect_type,t_seikyu.nhina_id, "
            myret = myret & "Customer.Customer_add1, t_seikyu.seikyu_dt, isnull(t_seikyu.nebiki_amount, 0) as nebiki_amount, " & vbCrLf
            myret = myret & "t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, t_seikyu.nyukin_cd, t_seikyu.nyukin_dt, "
            ' uriage_amount is the sum of Syohin_amount1 to 3 plus the sum of Soryo over every
            ' buy_detail reached through Buy for this t_seikyu row, with 0 when nothing matches.
            myret = myret & "isnull(	( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
            myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
            myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
            myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
            myret = myret & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
            myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
            myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
            myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) as uriage_amount, " & vbCrLf
            ' ukeukeno is the highest Buy.denno for print flags '1' and '0'. Flag '2' falls to the
            ' ELSE branch and gives NULL.
            myret = myret & "case t_seikyu.seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbCrLf
            myret = myret & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
            myret = myret & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) when '0' then (select max(Buy.denno) from Buy " & vbCrLf
            myret = myret & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
            myret = myret & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt )) else null end ukeukeno, nyukin.nyukin_name, m_company.company_name " & vbCrLf
            myret = myret & " ,Customer.customer_fax, Customer.customer_tel, Customer.customer_email, null as web_denno, "
            ' When tax_kbn is '0', tax is dbo.hasusyori applied to (goods + Soryo - nebiki) ×
            ' tax_rates; otherwise it is 0. For example, 9000 + 1000 - 500 at a rate of 0.1 gives
            ' dbo.hasusyori(kbn, 950.000).
            myret = myret & "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
            myret = myret & "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
            myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
            myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
            myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
            myret = myret & "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
            myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
            myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
            myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
            myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
            myret = myret & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as tax " & vbCrLf
            ' The left joins keep a t_seikyu row even when its Customer, Nyukin or m_company row
            ' is missing. In that case the joined columns come back NULL.
            myret = myret & "FROM t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
            myret = myret & " Left Outer Join Nyukin on nyukin.nyukin_cd = t_seikyu.nyukin_cd and nyukin.company_cd = t_seikyu.company_cd "
            myret = myret & " Left Outer Join m_company on m_company.company_cd = t_seikyu.company_cd "
            myret = myret & "WHERE ( t_seikyu.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) " & vbCrLf
            myret = myret & " and t_seikyu.seikyu_print_flg = '2' AND "
            ' Dates go in as yyyy/MM/dd text, so BETWEEN covers both end days when nyukin_dt holds
            ' no time part.
            myret = myret & " t_seikyu.nyukin_dt between '" & Me.dtp_ukes.Value.ToString("yyyy/MM/dd") & "' And '" & Me.dtp_ukee.Value.ToString("yyyy/MM/dd") & "' "
            If Me.txt_uketuke.Text = "" Then
            Else
                ' Val reads leading digits only, so "12a" searches for 12, and text with no
                ' leading digits searches for 0.
                myret = myret & " and t_seikyu.seikyu_no = " & CLng(Val(Me.txt_uketuke.Text)).ToString & " "
            End If
            ' The three radio buttons choose nrenraku_flg '0' and '1', '0' only, or '1' only, and
            ' each choice also requires nyukin_kakutei_flg = '1'. If none is checked, neither
            ' condition is added.
            If rb_all.Checked Then
                myret = myret & " and t_seikyu.nrenraku_flg in ( '0', '1' ) and nyukin_kakutei_flg = '1' "
            ElseIf rb_misousin.Checked Then
                myret = myret & " and t_seikyu.nrenraku_flg = '0'  and nyukin_kakutei_flg = '1'  "
            ElseIf rb_sousin.Checked Then
                myret = myret & " and t_seikyu.nrenraku_flg = '1'  and nyukin_kakutei_flg = '1'  "
            End If
            ' UNION ALL keeps duplicates, so rows from the two halves are never merged.
            myret = myret & " union all "
        End If

        ' The second half joins Buy with a left outer join, so a t_seikyu row linked to several
        ' Buy rows comes back once per Buy row.
        myret = myret & "SELECT   t_reservation.connect_flg, t_reservation.connect_type, t_seikyu.seikyu_print_flg, t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt,Customer.Customer_id, Customer.Customer_name, Customer.Customer_tel, " & vbCrLf
        myret = myret & " t_reservation.nyukin_chk, t_reservation.nhina_id nhinaid , t_seikyu.nrenraku_flg, t_seikyu.ncomment1,"
        myret = myret & " t_seikyu.ncomment2, t_seikyu.ncomment3, t_seikyu.nconnect_type,t_seikyu.nhina_id, "
        myret = myret & "Customer.Customer_add1, t_seikyu.seikyu_dt, isnull(t_seikyu.nebiki_amount, 0) as nebiki_amount, " & vbCrLf
        myret = myret & "t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, t_seikyu.nyukin_cd, t_seikyu.nyukin_dt, "
        myret = myret & "isnull(	( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        myret = myret & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) as uriage_amount, " & vbCrLf
        myret = myret & "case t_seikyu.seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbCrLf
        myret = myret & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        myret = myret & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) when '0' then (select max(Buy.denno) from Buy " & vbCrLf
        myret = myret & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        myret = myret & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt )) else null end ukeukeno, nyukin.nyukin_name, m_company.company_name " & vbCrLf
        myret = myret & " ,Customer.customer_fax, Customer.customer_tel, Customer.customer_email "
        ' web_denno is non-NULL only when the Buy row has a matching t_weborder_h header.
        ' SpreadSet uses this for the sky-blue highlight.
        myret = myret & " ,t_weborder_h.Denno as web_denno, "
        myret = myret & "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        myret = myret & "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        myret = myret & "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        myret = myret & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        myret = myret & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        myret = myret & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        myret = myret & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        myret = myret & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as tax " & vbCrLf
        myret = myret & " FROM t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
        myret = myret & " Left Outer Join Nyukin on nyukin.nyukin_cd = t_seikyu.nyukin_cd and nyukin.company_cd = t_seikyu.company_cd "
        myret = myret & " Left Outer Join m_company on m_company.company_cd = t_seikyu.company_cd "
        myret = myret & " left outer join buy on t_seikyu.company_cd = Buy.company_cd and t_seikyu.seikyu_no = Buy.seikyu_no and " & vbCrLf
        myret = myret & " t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt "
        myret = myret & " left outer join t_reservation on "
        myret = myret & " Buy.company_cd = t_reservation.company_cd And "
        myret = myret & " Buy.reserve_no = t_reservation.reserve_no AND "
        myret = myret & " Buy.den_toroku_dt = t_reservation.den_toroku_dt "
        myret = myret & " LEFT OUTER JOIN t_weborder_h ON Buy.Denno = t_weborder_h.Denno AND"
        myret = myret & " Buy.den_toroku_dt = t_weborder_h.den_toroku_dt AND"
        myret = myret & " Buy.company_cd = t_weborder_h.company_cd"
        ' With chk_web ticked, only rows joined to a web order remain. Because the first half is
        ' skipped in that case, '2' rows are not listed.
        If chk_web.Checked Then
            myret = myret & " Where t_weborder_h.Denno Is Not Null and"
        Else
            myret = myret & " Where"
        End If
        myret = myret & " ( t_seikyu.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) " & vbCrLf
        myret = myret & " and t_seikyu.seikyu_print_flg IN ('0', '1' ) AND "
        myret = myret & " t_seikyu.nyukin_dt between '" & Me.dtp_ukes.Value.ToString("yyyy/MM/dd") & "' And '" & Me.dtp_ukee.Value.ToString("yyyy/MM/dd") & "' "
        If Me.txt_uketuke.Text = "" Then
        Else
            myret = myret & " and t_seikyu.seikyu_no = " & CLng(Val(Me.txt_uketuke.Text)).ToString & " "
        End If
        If rb_all.Checked Then
            myret = myret & " and t_seikyu.nrenraku_flg in ( '0', '1' ) and nyukin_kakutei_flg = '1' "
        ElseIf rb_misousin.Checked Then
            myret = myret & " and t_seikyu.nrenraku_flg = '0'  and nyukin_kakutei_flg = '1'  "
        ElseIf rb_sousin.Checked Then
            myret = myret & " and t_seikyu.nrenraku_flg = '1'  and nyukin_kakutei_flg = '1'  "
        End If
        Return myret
    End Function
    ''' <summary>
    ''' Returns the fax number, email address or phone number of one customer by telfaxkbn: "0" fax,
    ''' "1" email, anything else phone. The customer's name comes back through custname.
    ''' </summary>
    Private Function GetOkyakusamaTelfax(ByVal id As Long, ByVal telfaxkbn As String, ByRef custname As String, Optional ByVal con As OleDb.OleDbConnection = Nothing) As String
        Dim strSQL As String = ""
        Dim telfax As String = ""
        Dim localcon As Boolean = False
        strSQL = ""
        strSQL = "SELECT customer_tel, customer_fax, customer_email, customer_name FROM customer "
        strSQL = strSQL & " Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' And "
        strSQL = strSQL & " customer_id = " & id.ToString

        ' A missing type is treated as "1", so the email address is returned.
        If telfaxkbn Is Nothing Then
            telfaxkbn = "1"
        End If

        ' With no connection passed, it opens its own connection and closes it at the end. If that
        ' connection cannot be made it returns "" and custname is left unchanged.
        If con Is Nothing Then
            con = New OleDb.OleDbConnection
            If Not MSSSqlConnect(con, True) Then Return ""
            con.Open()
            localcon = True
        End If
        Using cmd As New OleDb.OleDbCommand
            cmd.Connection = con
            cmd.CommandText = strSQL
            ' If several customer rows matched, the last one read would win. If none match, "" is
            ' returned.
            Using reader As OleDb.OleDbDataReader = cmd.ExecuteReader
                If reader.HasRows Then
                    While reader.Read
                        If telfaxkbn = "0" Then
                            telfax = reader("customer_fax").ToString
                        ElseIf telfaxkbn = "1" Then
                            telfax = reader("customer_email").ToString
                        Else
                            telfax = reader("customer_tel").ToString
                        End If
                        custname = reader("customer_name").ToString
                    End While
                End If
            End Using
        End Using
        If localcon Then
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End If

        Return telfax

    End Function
    Private Sub cb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_back.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' SpreadSet clears the sheet again itself. The reset here also moves the active cell to the
    ''' top-left before the reload.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        SpreadSet()
    End Sub

    Private Sub cb_exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exec.Click
        ue_Update()
    End Sub
    ''' <summary>
    ''' Checks that every ticked row has a template id in column 20. The first failure shows a
    ''' 1-based row number and stops the whole send before anything is written.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim i As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 0).Value = True Then
                If fps_list.Cells(i, 20).Value.ToString <> Nothing AndAlso fps_list.Cells(i, 20).Value.ToString <> "" Then
                Else
                    ' The message counts rows from 1, so sheet row 0 is reported as row 1.
                    MessageBox.Show((i + 1).ToString & "行目のメールひな形が設定されていません。")
                    Return False
                End If

            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes flags and sends messages for the listed rows inside one OleDb transaction. Any
    ''' failure rolls back every database statement run on conex and tx during this call. On success
    ''' it commits, shows the batched fax preview if used, and reloads the list.
    ''' </summary>
    Private Sub ue_Update()

        If Not ue_preupdate() Then Exit Sub
        Dim i As Integer = 0
        Dim qstr As String = ""
        Dim selchec As String = ""
        Dim txlist As cmn.progressform
        ' Starts each run with an empty batch so faxes from an earlier run are not shown again.
        dsIkkatu.FAXSOUHU.Rows.Clear()
        ' Constraint checks are turned off so rows imported from other DsList instances can be
        ' added without tripping keys or constraints.
        dsIkkatu.EnforceConstraints = False
        Dim conex As New OleDb.OleDbConnection
        If Not MSSSqlConnect(conex, True) Then Exit Sub
        Try
            conex.Open()
        Catch ex As Exception
            If conex.State = ConnectionState.Open Then
                conex.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        txlist = New cmn.progressform
        ' The bar runs from 0 to RowCount - 1 so that Pgbar.Value = i stays in range. Math.Max
        ' keeps the maximum at 0 for an empty sheet.
        txlist.Pgbar.Maximum = Math.Max(fps_list.RowCount - 1, 0)
        txlist.Pgbar.Minimum = 0
        txlist.is_syori = "データを送信中..."
        txlist.Show()
        txlist.Refresh()
        Application.DoEvents()
        ' All updates and transaction-bound lookups for this run go through tx, so a single Commit
        ' or Rollback covers them.
        Dim tx As OleDb.OleDbTransaction = conex.BeginTransaction()

        Try

            For i = 0 To fps_list.RowCount - 1
                selchec = "0"
                If fps_list.Cells(i, 0).Value = True Then
                    selchec = "1"
                Else
                    selchec = "0"
                End If
                ' The database update runs only when the unsent-only filter is selected. In the
                ' other two modes nrenraku_flg, the comments and the choices are not written, but
                ' ticked rows are still sent.
                If rb_misousin.Checked Then
                    qstr = "UPDATE t_seikyu SET "

                    qstr = qstr & " nrenraku_flg = '" & selchec & "'"


                    qstr = qstr & " , ncomment1 = '" & Convert.ToString(fps_list.Cells(i, 11).Value).Replace("'", "''") & "'"
                    qstr = qstr & " , ncomment2 = '" & Convert.ToString(fps_list.Cells(i, 12).Value).Replace("'", "''") & "'"
                    qstr = qstr & " , ncomment3 = '" & Convert.ToString(fps_list.Cells(i, 13).Value).Replace("'", "''") & "'"
                    ' Unticked rows still get nrenraku_flg '0' and their comments saved. The
                    ' contact type and template id are stored only for ticked rows, and an empty
                    ' template leaves nhina_id unchanged.
                    If fps_list.Cells(i, 0).Value = True Then
                        qstr = qstr & " , nconnect_type = '" & fps_list.Cells(i, 1).Value.ToString & "'"
                        If fps_list.Cells(i, 20).Value.ToString = "" Then
                        Else
                            qstr = qstr & " , nhina_id = '" & fps_list.Cells(i, 20).Value.ToString & "'"
                        End If

                    End If

                    qstr = qstr & " Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'"
                    qstr = qstr & " and seikyu_no = " & fps_list.Cells(i, 15).Value.ToString & ""
                    qstr = qstr & " and seikyu_reg_dt = '" & fps_list.Cells(i, 16).Value.ToString & "'"


                    If Not MySqlUpdateTransaction(qstr, conex, tx, True) Then
                        tx.Rollback()
                        If conex.State = ConnectionState.Open Then
                            conex.Close()
                        End If
                        txlist.Close()
                        txlist.Dispose()

                        Exit Sub
                    End If
                End If

                ' Message text is built per row by reloading the placeholder list, reading the
                ' row's values in the transaction, fetching the template and substituting.
                If fps_list.Cells(i, 0).Value = True Then

                    gettestArr()
                    ' Type "1" is mailed to the address in column 3 through ue_sendmail. A failed
                    ' send rolls back the run and closes the connection and progress form.
                    If fps_list.Cells(i, 1).Value = "1" Then

                        'メール送信
                        If Not ue_sendmail(i, conex, tx) Then
                            tx.Rollback()
                            If conex.State = ConnectionState.Open Then
                                conex.Close()
                            End If
                            txlist.Close()
                            txlist.Dispose()
                            Exit Sub
                        End If
                    ElseIf fps_list.Cells(i, 1).Value = "0" Then
                        'fax送信　キューにたまる
                        'Faxテーブル設定

                        Dim ds As New DsList
                        Dim honbun As String = ""
                        Dim kenmei As String = ""
                        Dim fromadd As String = ""
                        ' Fax rows ("0") take their values and template inside the transaction,
                        ' then fill a new DsList through SetFaxds.
                        getData(fps_list.Cells(i, 15).Value, fps_list.Cells(i, 16).Value, conex, tx)
                        ue_mail_query(kenmei, honbun, fromadd, fps_list.Cells(i, 20).Value.ToString, conex, tx)
                        honbun = ue_replace(honbun)
                        SetFaxds(kenmei, honbun, ds, i)
                        ' With FaxRenkeiFlg "ON", only the first FAXSOUHU row of the new set is
                        ' copied into dsIkkatu for the batch preview. Otherwise the page is
                        ' printed right away.
                        If FaxRenkeiFlg = "ON" Then
                            dsIkkatu.FAXSOUHU.ImportRow(ds.FAXSOUHU.Rows(0))
                        Else
                            Dim printdata As Object = New Object
                            ' The report class depends on DMF.dll existing in the current
                            ' directory. Both reports are used late-bound through the Object
                            ' variable.
                            If My.Computer.FileSystem.FileExists("DMF.dll") Then
                                printdata = New crp_faxdm
                            Else
                                printdata = New crp_fax
                            End If
                            printdata.SetDataSource(ds)
                            printdata.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                            printdata.PrintToPrinter(1, False, 0, 0)
                            printdata.Dispose()
                        End If
                        ' A copy of the fax text is mailed only when the template has a non-empty
                        ' emailadd. The subject combines the customer name and kenmei, and the
                        ' second argument is empty, unlike ue_sendmail, which passes the customer
                        ' address there.
                        If fromadd = "" Then
                        Else
                            Dim mail As New Cls_mail
                            If Not mail.SendMail(fromadd, "", "【" & fps_list.Cells(i, 2).Value.ToString & " 様 FAX送付内容】 件名:" & kenmei, honbun, "", True, False) Then
                                tx.Rollback()
                                If conex.State = ConnectionState.Open Then
                                    conex.Close()
                                End If
                                txlist.Close()
                                txlist.Dispose()
                                MessageBox.Show("送信に失敗しました。")
                                Exit Sub
                            End If
                        End If
                        ds.Dispose()
                    Else 'telの場合　メール連絡
                        ' Every other type, including "2", is mailed using the template's mail
                        ' address and an empty second argument. It carries its own subject with
                        ' the customer name and kenmei, and, unlike the fax branch, it does not
                        ' check for an empty address first.
                        Dim honbun As String = ""
                        Dim kenmei As String = ""
                        Dim fromadd As String = ""
                        getData(fps_list.Cells(i, 15).Value, fps_list.Cells(i, 16).Value, conex, tx)
                        ue_mail_query(kenmei, honbun, fromadd, fps_list.Cells(i, 20).Value.ToString, conex, tx)
                        honbun = ue_replace(honbun)
                        Dim mail As New Cls_mail
                        If Not mail.SendMail(fromadd, "", "【" & fps_list.Cells(i, 2).Value.ToString & " 様 TEL案内内容】 件名:" & kenmei, honbun, "", True, False) Then
                            tx.Rollback()
                            If conex.State = ConnectionState.Open Then
                                conex.Close()
                            End If
                            txlist.Close()
                            txlist.Dispose()
                            MessageBox.Show("送信に失敗しました。")
                            Exit Sub
                        End If
                    End If
                End If
                ' Refreshing only on rows 0, 20, 40 and so on keeps the bar moving without
                ' repainting on every row.
                txlist.Pgbar.Value = i
                ' Application.DoEvents lets the progress form repaint during the loop, but it also
                ' lets other queued UI events run mid-send.
                If i Mod 20 = 0 Then
                    txlist.Refresh()
                    Application.DoEvents()
                End If

            Next
            ' Commit is reached only after every row has been processed without an early exit.
            tx.Commit()
        Catch ex As Exception
            ' Any exception in the loop, including one thrown from a report or mail call, rolls
            ' back all row updates and shows the exception message.
            tx.Rollback()
            txlist.Close()
            txlist.Dispose()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            ' Finally also runs on the early Exit Sub paths inside the Try, so the connection is
            ' closed on every path through it.
            If conex.State = ConnectionState.Open Then
                conex.Close()
            End If
        End Try
        conex.Dispose()
        txlist.Close()
        txlist.Dispose()
        ' The batched fax preview opens only after the transaction has committed, and only when at
        ' least one fax row was queued.
        If FaxRenkeiFlg = "ON" Then
            If dsIkkatu.FAXSOUHU.Rows.Count > 0 Then
                Dim fpr As New FrmFaxPreview
                fpr.ds_fax = dsIkkatu
                fpr.ikkatuflg = True
                fpr.ShowDialog()
                fpr.Dispose()
            End If
        End If
        ' The list is reloaded after sending, so it shows the newly stored flags and choices.
        cmn.cmnModule.sWaitTime(1000, "送信完了")
        fps_list.RowCount = 0
        SpreadSet()

    End Sub
    ''' <summary>
    ''' Adds one FAXSOUHU row to ds for the given sheet row. The recipient name gets the suffix 様,
    ''' and the fax number comes from column 3. The KAISYA_* columns come from the fields of c,
    ''' which Load prepared with the company code.
    ''' </summary>
    Private Sub SetFaxds(ByVal kenmei As String, ByVal honbun As String, ByVal ds As DsList, ByVal row As Long)


        Dim dr As DataRow
        dr = ds.FAXSOUHU.NewRow
        dr.Item("KENMEI") = kenmei
        dr.Item("HONBUN") = honbun
        ' The recipient name is column 2 with 様 appended, and the fax number is column 3 as shown
        ' in the sheet, not reloaded from the customer table.
        dr.Item("SEIKYU_NAME") = fps_list.Cells(row, 2).Value + "様"
        dr.Item("SEIKYU_FAX") = fps_list.Cells(row, 3).Value
        dr.Item("KAISYA_FAX") = c.company_fax
        dr.Item("KAISYA_TEL") = c.company_tel
        dr.Item("KAISYA_NAME") = c.company_name
        dr.Item("KAISYA_ADD1") = c.company_add1
        dr.Item("KAISYA_ADD2") = c.company_add2
        dr.Item("SEIKYU_ID") = fps_list.Cells(row, 17).Value
        ds.FAXSOUHU.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Mails one row's template to the address in column 3. It uses the caller's connection and
    ''' transaction for the lookups and shows a message box before returning False on a failed send.
    ''' </summary>
    Private Function ue_sendmail(ByVal row As Integer, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean

        Dim honbun As String = ""
        Dim kenmei As String = ""
        Dim fromadd As String = ""
        getData(fps_list.Cells(row, 15).Value, fps_list.Cells(row, 16).Value, con, tx)
        ue_mail_query(kenmei, honbun, fromadd, fps_list.Cells(row, 20).Value.ToString, con, tx)
        Dim mail As New Cls_mail
        ' ue_replace runs on the body only, so placeholders in the subject are sent unchanged.
        If Not mail.SendMail(fromadd, fps_list.Cells(row, 3).Value, kenmei, ue_replace(honbun), "", False, False) Then
            MessageBox.Show("送信に失敗しました。")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reads one t_seikyu row, keyed by seikyu_no and the millisecond registration time, and fills
    ''' arr_testrep by position to match arr_column. Decimal values are formatted with thousands
    ''' separators except reserve_no, denno and seikyu_no. Without a connection it queries outside
    ''' any transaction.
    ''' </summary>
    Private Sub getData(ByVal resno As String, ByVal dendt As Date, Optional ByVal con As OleDb.OleDbConnection = Nothing, Optional ByVal tx As OleDb.OleDbTransaction = Nothing)
        Dim i As Long = 0
        ' Values are blanked first so a lookup that fails or finds no row leaves every placeholder
        ' empty rather than holding a previous row's values.
        For i = 0 To arr_testrep.Count - 1
            arr_testrep(i) = ""
        Next
        Dim Str As String = ""
        Str = "SELECT Customer.Customer_id, Customer.Customer_name seikyusaki_name, Customer.Customer_zip seikyusaki_zip, " & vbCrLf
        Str = Str & "Customer.Customer_add1 seikyusaki_add1, Customer.Customer_add2 seikyusaki_add2, " & vbCrLf
        Str = Str & "Customer.Customer_add3 seikyusaki_add3, Customer.Customer_tel seikyusaki_tel, " & vbCrLf
        Str = Str & "Customer.Customer_name2 seikyusaki_name2," & vbCrLf
        Str = Str & "Customer.Customer_fax,convert(nvarchar, t_seikyu.seikyu_dt,111) seikyudt, t_seikyu.seikyu_no, " & vbCrLf
        Str = Str & "CASE t_seikyu.tax_kbn WHEN '0' THEN "
        Str = Str & "isnull(( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        Str = Str & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0)  - t_seikyu.nebiki_amount + " & vbCrLf
        Str = Str & "dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        Str = Str & "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        Str = Str & "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        Str = Str & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE " & vbCrLf
        Str = Str & "isnull(	( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        Str = Str & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        Str = Str & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        Str = Str & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        Str = Str & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        Str = Str & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0)  - t_seikyu.nebiki_amount END as seikyu_amount " & vbCrLf
        Str = Str & " ,convert( nvarchar, t_seikyu.nyukin_dt, 111) nyukindt, t_seikyu.nyukin_amount, " & vbCrLf
        Str = Str & "t_seikyu.ncomment1 comment1,t_seikyu.ncomment2 comment2, t_seikyu.ncomment3 comment3, " & vbCrLf
        Str = Str & "nyukin.nyukin_name jitunyukin" & vbCrLf
        ' The inner join to Customer means a t_seikyu row without its customer returns nothing,
        ' and all placeholders stay "".
        Str = Str & "FROM Customer INNER JOIN t_seikyu ON Customer.company_cd = t_seikyu.company_cd" & vbCrLf
        Str = Str & "and Customer.Customer_id = t_seikyu.seikyu_cd left outer join nyukin on" & vbCrLf
        Str = Str & "t_seikyu.nyukin_cd = nyukin.nyukin_cd and t_seikyu.company_cd = nyukin.company_cd "
        ' seikyu_amount is goods + Soryo - nebiki, plus the rounded tax when tax_kbn is '0'. For
        ' example, 9000 + 1000 - 500 + hasusyori(kbn, 950) gives 10450 if the rounding leaves 950
        ' unchanged.
        Str = Str & " Where t_seikyu.seikyu_no = " & resno & " and t_seikyu.seikyu_reg_dt = '" & dendt.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"
        Dim ds As New DataSet
        ' A failed query leaves the just-blanked values in place and returns without an error.
        If con Is Nothing Then
            If Not MySqlSelect(Str, ds, True) Then Exit Sub
        Else
            If Not MySqlSelectTransaction(Str, ds, con, tx, True) Then Exit Sub

        End If

        Dim key As String
        Dim r_cnt As Long
        ' If more than one row came back, later rows overwrite earlier values at the same index.
        For Each s_row As DataRow In ds.Tables(0).Rows
            For r_cnt = 0 To arr_column.Count - 1
                ' Only Decimal values are formatted. A NULL column is DBNull, which becomes "".
                If s_row(arr_column(r_cnt)).GetType.Name.ToString.ToLower = "decimal" Then
                    key = arr_column(r_cnt)
                    ' The key test is case-sensitive, so the column_name in m_hinagata must be
                    ' lower-case for these three columns to be printed without separators. For
                    ' example, 1001 gives "1001" here, while an amount of 12345.000 gives
                    ' "12,345".
                    If key = "reserve_no" OrElse _
                       key = "denno" OrElse _
                        key = "seikyu_no" Then
                        arr_testrep(r_cnt) = Convert.ToDecimal(s_row(arr_column(r_cnt))).ToString
                    Else
                        arr_testrep(r_cnt) = Convert.ToDecimal(s_row(arr_column(r_cnt))).ToString("#,##0")
                    End If
                Else
                    arr_testrep(r_cnt) = s_row(arr_column(r_cnt)).ToString
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Substitutes each placeholder in the template with its value from arr_testrep. Text inside
    ''' the same pair of 【】 brackets as the token is kept when the value is set and dropped with it
    ''' when the value is empty. A final step turns 【タブ】 into a tab.
    ''' </summary>
    Private Function ue_replace(ByVal bun As String) As String

        Dim hi As String = bun
        Dim ii As Integer = 0


        ' Tokens are handled longest first, so a short token that also appears inside a longer one
        ' cannot break the longer one before it is replaced.
        For Each ii In Enumerable.Range(0, arr_repchar.Count).OrderByDescending(Function(k) arr_repchar(k).Length)

            ' Two inserts turn token "【X】" into "【[^】]*X[^【]*】", a pattern that matches a bracket
            ' block with any extra text around X. For example, "【Mr X san】" matches as a whole.
            Dim myreg As New Regex(arr_repchar(ii).Insert(arr_repchar(ii).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            Dim m As MatchCollection = myreg.Matches(hi)
            Dim isReged As Boolean = False
            ' With X = "42", the block "【Mr X san】" becomes "Mr 42 san": X is replaced, then both
            ' brackets are removed.
            For Each iM As Match In m
                While iM.Success
                    Dim res As String = arr_repchar(ii).Replace("【", "").Replace("】", "")
                    Dim uehutu As String = iM.Value.Replace(res, arr_testrep(ii)).Replace("【", "").Replace("】", "")
                    ' An empty value removes the whole matched block, so "【Mr X san】" with no
                    ' value disappears, surrounding words included.
                    If arr_testrep(ii) = "" Then
                        hi = hi.Replace(iM.Value, "")
                    Else
                        hi = hi.Replace(iM.Value, uehutu)
                    End If
                    iM = iM.NextMatch
                End While
                isReged = True
            Next
            ' If the pattern found nothing, a plain text replace of the token itself runs as a
            ' fallback.
            If Not isReged Then
                hi = hi.Replace(arr_repchar(ii), arr_testrep(ii))
            End If
        Next
        ' The tab marker is handled after all tokens so a token pattern cannot consume it first.
        hi = hi.Replace("【タブ】", vbTab)
        Return hi
    End Function

    ''' <summary>
    ''' Loads the placeholder list from m_hinagata: kbn 4, plus kbn '9' rows for two bunrui_name
    ''' values. Each row adds one entry to each of the three lists in the same loop, which keeps the
    ''' lists aligned by index. A failed query leaves them as they were.
    ''' </summary>
    Private Sub gettestArr()
        Dim strTitle As String = ""

        strTitle = "SELECT ID, button_name, replace_char, bunrui_name, test_replace, column_name FROM m_hinagata"
        ' There is no ORDER BY, so the order of placeholders follows whatever order the database
        ' returns.
        strTitle = strTitle & " where kbn = 4 or ( kbn = '9' and bunrui_name = '請求先' ) or ( kbn = '9' and bunrui_name = 'その他' )  "
        Dim ds As New DataSet
        If Not MySqlSelect(strTitle, ds, True) Then Exit Sub

        ' arr_testrep gets an empty slot for each token, so getData has a position to write each
        ' value into.
        For Each row As DataRow In ds.Tables(0).Rows
            arr_testrep.Add("")
            arr_repchar.Add(row.Item("replace_char").ToString)
            arr_column.Add(row.Item("column_name").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Reads the subject, body and emailadd of template id among kbn '4' rows, using the
    ''' transaction when a connection is passed. If no row matches or the query fails, the three
    ''' ByRef values keep whatever the caller set, which is "" at every call here.
    ''' </summary>
    Private Sub ue_mail_query(ByRef kenmei As String, ByRef honbun As String, ByRef fromadd As String, ByVal id As String, Optional ByVal con As OleDb.OleDbConnection = Nothing, Optional ByVal tx As OleDb.OleDbTransaction = Nothing)
        Dim strTitle As String = ""
        strTitle = "SELECT [kbn]"
        strTitle = strTitle & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd FROM [t_mail_hinagata]"
        ' id is placed unquoted, so it must be numeric text such as "7". An empty id would leave
        ' the SQL incomplete.
        strTitle = strTitle & " Where kbn = '4' and id = " & id & " ORDER BY ID"
        Dim ds As New DataSet
        If con Is Nothing Then
            If Not MySqlSelect(strTitle, ds, True) Then Exit Sub
        Else
            If Not MySqlSelectTransaction(strTitle, ds, con, tx, True) Then Exit Sub
        End If
        ' With duplicate ids the last row read supplies all three values.
        For Each r As DataRow In ds.Tables(0).Rows
            kenmei = r.Item("kenmei").ToString
            honbun = r.Item("honbun").ToString
            fromadd = r.Item("mailadd").ToString
        Next


    End Sub

    ''' <summary>
    ''' Ticks every row and then recounts. It only changes the sheet; nothing is written until
    ''' cb_exec.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        Dim i As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
        Next
        SetSelectKensu()
    End Sub

    ''' <summary>
    ''' Clears every tick and then recounts, again changing only the sheet.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        Dim i As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
        Next
        SetSelectKensu()
    End Sub
    ''' <summary>
    ''' Counts ticked rows for the label. For example, 3 ticked out of 10 listed shows "3/10", and
    ''' an empty sheet shows "0/0".
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim sel As Integer = 0
        Dim i As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 0).Value Then
                sel = sel + 1
            End If
        Next
        ' A cell whose value is not True counts as unticked.
        lbl_kensu.Text = sel.ToString & "/" & fps_list.RowCount.ToString
    End Sub

    ''' <summary>
    ''' Hands the host the shared global settings object that this form reads gs_company and
    ''' gdt_season from.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces that shared object. Load reads the season date and sets up c from it once, while
    ''' every search and update reads gs_company again, so a change made after Load affects only
    ''' later queries.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        GlovalValiable.ClsGloval = val
    End Sub
End Class
