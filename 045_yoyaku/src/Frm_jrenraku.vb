' Lists reservations flagged for contact whose orders are confirmed, lets the user pick a contact
' method, comments and a mail template per row, and then sends each checked row by mail, by FAX or
' as a phone-call notice. Search runs CreateSQL through SpreadSet to fill the sheet.
' GetOkyakusamaTelfax resolves customer names and the contact address for each row. Sending and
' previewing both run the same chain: gettestArr loads the placeholder tokens, getData fills their
' values from the reservation view, ue_mail_query fetches the template, and ue_replace merges
' them. ue_Update does all database writes for one run inside a single transaction and rebuilds
' the list afterwards.
Imports cls.Cls_GlovalValiable
Imports cmn
Imports cmn.cmnModule

''' <summary>
''' Sheet column layout used throughout: 0 check box, 1 contact type ("0" FAX, "1" mail, anything
''' else phone), 2 billing customer name, 3 delivery customer name, 4 contact address, 6 comment
''' button, 10 to 12 comments, 13 to 15 the reservation key (company, number, registration date), 16
''' billing customer id, 17 template id, 18 preview button.
''' </summary>
Public Class Frm_jrenraku
    Implements cls.If_plugin
    ''' <summary>
    ''' Parallel lists that feed the template combo in column 17; the same index in each list holds
    ''' one template's id and its display name.
    ''' </summary>
    Private ListhinaCd As New List(Of String)
    Private ListhinaName As New List(Of String)
    ''' <summary>
    ''' Applied as the sheet's selection colors at load. Nothing in this form assigns them, so they
    ''' keep the default Color value.
    ''' </summary>
    Private gs_selectforecolor As New Color
    Private gs_selectbackcolor As New Color
    ''' <summary>
    ''' Stays "OFF" unless the ini file says otherwise. "ON" sends FAX previews to FrmFaxPreview and
    ''' switches sending to batch mode, where FAX pages are collected instead of printed. Any other
    ''' value behaves as off.
    ''' </summary>
    Private FaxRenkeiFlg As String = "OFF"
#Region "FR"
    ''' <summary>
    ''' Collects one FAXSOUHU row per FAX sent in a run while FaxRenkeiFlg is "ON", so all of them
    ''' can be shown in a single preview after the commit.
    ''' </summary>
    Private dsIkkatu As New DsList

    Private Sub Frm_jrenraku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor
        ' A season date that was never set equals Nothing, which is the default Date, so the start
        ' of the search range falls back to today.
        Me.dtp_ukes.Value = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season)
        Me.dtp_ukee.Value = Date.Today.Date


        ' The sheet starts empty; rows are added only when the user searches.
        Me.fps_list.RowCount = 0

        'F1項目設定処理（コンボセット）
        GetBunrui()

        Try
            ' The FAX link setting is read only when template\template.xls exists under the
            ' application folder. Any exception is swallowed, which leaves FaxRenkeiFlg at "OFF".
            Dim exists_flg As Boolean = My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\template\template.xls")
            If exists_flg = True Then
                GetIniFile("FAX", "RENKEI", Me.FaxRenkeiFlg)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the drop-down for column 17 from the kbn '1' mail templates. This must run only once,
    ''' because it appends to the two list fields without clearing them first.
    ''' </summary>
    Private Sub GetBunrui()
        Dim sWk As String
        Dim ds As New DataSet()
        Dim myrow As DataRow
        Dim i As Integer

        sWk = "SELECT [kbn]"
        sWk = sWk & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd FROM [t_mail_hinagata]"
        sWk = sWk & " Where kbn = '1' ORDER BY ID"

        If MySqlSelect(sWk, ds, True) = False Then
        Else
            ' A leading blank entry lets a row have no template. Because the combo stores
            ' ItemData, that row's cell value becomes "", which is exactly what ue_preupdate and
            ' the preview button test for.
            ListhinaCd.Add("")
            ListhinaName.Add("")

            i = 0

            If ds.Tables(0).Rows.Count > 0 Then
                For Each myrow In ds.Tables(0).Rows
                    ListhinaCd.Add(BlankCheckValue(myrow("id"), TypeS.Str).ToString)
                    ListhinaName.Add(BlankCheckValue(myrow("hinagata_name"), TypeS.Str).ToString)

                Next

            End If

            Dim chgcbrank As New FarPoint.Win.Spread.CellType.ComboBoxCellType

            ' The cell value becomes the template id, not the shown name. Other code therefore
            ' reads column 17 as an id for t_mail_hinagata.
            chgcbrank.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData

            chgcbrank.ItemData = ListhinaCd.ToArray()
            chgcbrank.Items = ListhinaName.ToArray()
            chgcbrank.ListWidth = 250

            ' If the query fails, column 17 keeps whatever cell type the designer gave it.
            Me.fps_list.Columns(17).CellType = chgcbrank

        End If
    End Sub

    ''' <summary>
    ''' Appends one sheet row per reservation returned by CreateSQL. Callers reset RowCount to 0
    ''' first, because the row index i here restarts at 0 while the row count only grows.
    ''' </summary>
    Private Sub SpreadSet()
        Dim ds As New DataSet()
        Dim i As Long
        Dim myrow As DataRow

        Dim jcustumer As String
        Dim tcustumer As String
        If MySqlSelect(CreateSQL(), ds, True) = False Then
        Else
            i = 0

            For Each myrow In ds.Tables(0).Rows
                '設定データをスプレッドにセットする
                '行数を増やす
                Me.fps_list.RowCount = Me.fps_list.RowCount + 1
                '連絡方法
                Me.fps_list.Cells(i, 1).Value = myrow("connect_type").ToString
                ' Both names are reset for each row because GetOkyakusamaTelfax leaves custname
                ' untouched when no customer is found.
                jcustumer = ""
                tcustumer = ""
                ''請求先
                Me.fps_list.Cells(i, 16).Value = myrow("seikyu_id").ToString()
                ' For the billing customer, the return value is the FAX number, e-mail address or
                ' phone number chosen by this row's contact type. That value goes to column 4, and
                ' the customer's name is written back into tcustumer.
                jcustumer = GetOkyakusamaTelfax(myrow("seikyu_id"), myrow("connect_type").ToString, tcustumer)
                Me.fps_list.Cells(i, 2).Value = tcustumer
                ''連絡先

                tcustumer = ""
                ' For the delivery customer only the name is kept; the contact address in column 4
                ' always comes from the billing customer.
                GetOkyakusamaTelfax(myrow("todoke_id"), myrow("connect_type").ToString, tcustumer)
                Me.fps_list.Cells(i, 3).Value = tcustumer
                Me.fps_list.Cells(i, 4).Value = jcustumer
                ''受付日
                Me.fps_list.Cells(i, 5).Value = myrow("den_toroku_dt")
                ''コメント設定
                Me.fps_list.Cells(i, 10).Value = myrow("jcomment1")
                Me.fps_list.Cells(i, 11).Value = myrow("jcomment2")
                Me.fps_list.Cells(i, 12).Value = myrow("jcomment3")

                Me.fps_list.Cells(i, 13).Value = myrow("company_cd")
                Me.fps_list.Cells(i, 14).Value = myrow("reserve_no")

                Me.fps_list.Cells(i, 15).Value = myrow("den_toroku_dt")
                ' A NULL hinagata_id gives "" from ToString, so the row shows the blank template
                ' entry.
                If myrow("hinagata_id").ToString = vbNullString Then
                    Me.fps_list.Cells(i, 17).Value = ""
                Else
                    Me.fps_list.Cells(i, 17).Value = myrow("hinagata_id")
                End If
                ''受付番号
                Me.fps_list.Cells(i, 19).Value = myrow("reserve_no")
                i = i + 1
            Next

            ' Refreshes the "checked/total" label once the whole result set is loaded.
            Call SetSelectKensu()
        End If
    End Sub

    ''' <summary>
    ''' Column 6 edits the row's comments and saves them at once, outside any transaction. Column 18
    ''' previews what the row would send. Clicking the check box in column 0 only recounts the
    ''' checked rows.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        'ボタン押下時：コメント設定
        If e.Column = 6 Then

            Dim formObj As New Frm_comment

            formObj.is_coment1 = CType(Me.fps_list.Cells(e.Row, 10).Value, String)
            formObj.is_coment2 = CType(Me.fps_list.Cells(e.Row, 11).Value, String)
            formObj.is_coment3 = CType(Me.fps_list.Cells(e.Row, 12).Value, String)
            ' Cancel leaves both the cells and the database unchanged.
            If formObj.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                formObj.Dispose()
                Exit Sub
            End If
            Me.fps_list.Cells(e.Row, 10).Value = formObj.is_coment1
            Me.fps_list.Cells(e.Row, 11).Value = formObj.is_coment2
            Me.fps_list.Cells(e.Row, 12).Value = formObj.is_coment3

            ' The row is located by company, reservation number and registration date, taken from
            ' the hidden key columns 14 and 15.
            Dim sWk As String = ""
            sWk = "UPDATE t_reservation SET "
            sWk = sWk + " jcomment1 = '" + SqlText(Me.fps_list.Cells(e.Row, 10).Value) + "'"
            sWk = sWk + " , jcomment2 = '" + SqlText(Me.fps_list.Cells(e.Row, 11).Value) + "'"
            sWk = sWk + " , jcomment3 = '" + SqlText(Me.fps_list.Cells(e.Row, 12).Value) + "'"

            sWk = sWk + " Where company_cd = '" + ClsGloval.gs_company + "'"
            sWk = sWk + " and reserve_no = " + Me.fps_list.Cells(e.Row, 14).Value.ToString + ""
            sWk = sWk + " and den_toroku_dt = '" + Me.fps_list.Cells(e.Row, 15).Value.ToString + "'"
            sWk = sWk + "  "

            ' Whatever the update returns, the dialog is disposed; the edited comments remain in
            ' the cells either way.
            If MySqlUpdate(sWk, True) = False Then
                '更新時エラー
                formObj.Dispose()
                Exit Sub
            Else

                formObj.Dispose()
            End If

        ElseIf e.Column = 18 Then

            'ひな形紐付けされてなければエラー
            If Me.fps_list.Cells(e.Row, 17).Value.ToString = "" Then
                ' A template must be chosen before a preview can be built, because the subject and
                ' body come from it.
                MessageBox.Show("メールひな形が設定されていません")
                Exit Sub
            End If
            gettestArr()

            Dim Kenmei As String = ""
            Dim Honbun As String = ""
            Dim fromadd As String = ""

            ' The same steps as a real send, but without a connection, so getData and
            ' ue_mail_query read outside any transaction.
            getData(CType(Me.fps_list.Cells(e.Row, 14).Value, String), CType(Me.fps_list.Cells(e.Row, 15).Value, DateTime))

            ' fromadd is filled by ue_mail_query but not used by the preview.
            ue_mail_query(CType(Me.fps_list.Cells(e.Row, 17).Value, String), Kenmei, Honbun, fromadd)
            Honbun = ue_replace(Honbun)
            '0=FAX/1=メール/2=電話
            If Me.fps_list.Cells(e.Row, 1).Value = "0" Then
                Dim ds As New DsList

                ' Builds a one-row FAX dataset. The preview form is late-bound through Object, so
                ' the property names set below must exist on whichever form is created.
                SetFaxds(Kenmei, Honbun, ds, e.Row)

                Dim frm As Object
                ' With FAX linking on, the preview also gets the recipient name and the FAX number
                ' from column 4.
                If Me.FaxRenkeiFlg = "ON" Then
                    frm = New FrmFaxPreview
                    frm.SouhuSaki = Me.fps_list.Cells(e.Row, 2).Value
                    frm.FaxNo = Me.fps_list.Cells(e.Row, 4).Value
                Else
                    frm = New FrmPreview
                End If
                frm.ds_fax = ds
                frm.list_name = "Fax"
                frm.w_title = "FAX送付イメージ"
                frm.ShowDialog()
                frm.Dispose()
            Else
                ' Mail and phone rows only show the merged body text for confirmation.
                Dim form As New Frm_kakunin
                form.is_honbun = Honbun
                form.ShowDialog()
                form.Dispose()
            End If

        ElseIf e.Column = 0 Then
            SetSelectKensu()
        End If
    End Sub

    ''' <summary>
    ''' Fires for any combo cell in the sheet. Either way it re-derives column 4 from the billing
    ''' customer in column 16 and the contact type currently in column 1, so changing the type from
    ''' FAX to mail swaps the FAX number for the e-mail address.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        'コンボ値変更
        Dim jcustumer As String = ""
        Dim tcustumer As String = ""
        ' The name written to tcustumer is discarded here; only the contact address is updated.
        jcustumer = GetOkyakusamaTelfax(CType(Me.fps_list.Cells(e.Row, 16).Value, Long), Me.fps_list.Cells(e.Row, 1).Value, tcustumer)
        ''連絡先
        Me.fps_list.Cells(e.Row, 4).Value = jcustumer
    End Sub
#End Region
#Region "ユーザー定義"


    ''' <summary>
    ''' The date range is inclusive, formatted as yyyy/MM/dd, and matched on den_toroku_dt. Only
    ''' rows with connect_flg '1' and jutyu_chk '1' are returned.
    ''' </summary>
    Private Function CreateSQL() As String
        '検索用SQL作成
        Dim sWk As String = ""
        sWk = "SELECT  t_reservation.company_cd, t_reservation.reserve_no, t_reservation.den_toroku_dt, "
        sWk = sWk + " connect_flg, connect_type, jutyu_chk, nyukin_chk, yoteisakusei_flg, "
        sWk = sWk + " jrenraku_flg, nrenraku_flg, jcomment1, seikyu_id, todoke_id, "
        sWk = sWk + " jcomment2, jcomment3, ncomment1, ncomment2, ncomment3, t_reservation.hinagata_id "
        sWk = sWk + " FROM t_reservation "
        ' The clause after the dates ends in "and", and the radio-button branch below supplies the
        ' final condition, so one of rb_all, rb_misousin or rb_sousin must be checked.
        sWk = sWk + " Where t_reservation.company_cd = '" + ClsGloval.gs_company + "' and t_reservation.connect_flg = '1' and "
        sWk = sWk & " t_reservation.den_toroku_dt between '" & Me.dtp_ukes.Value.ToString("yyyy/MM/dd") &
        "' And '" & Me.dtp_ukee.Value.ToString("yyyy/MM/dd") & "' and"

        '受付番号
        If txt_uketuke.Text = "" Then

        Else
            ' The reservation-number filter is optional and itself ends in "and", for the same
            ' reason.
            sWk = sWk + " t_reservation.reserve_no = '" + SqlText(txt_uketuke.Text) + "' and "
        End If

        ' rb_all accepts jrenraku_flg '0' or '1', rb_misousin (unsent) only '0', and rb_sousin
        ' (sent) only '1'.
        If Me.rb_all.Checked = True Then
            'すべて
            sWk = sWk + " t_reservation.jutyu_chk = '1' and t_reservation.jrenraku_flg in ( '0', '1' ) "
        ElseIf Me.rb_misousin.Checked = True Then
            '未送信
            sWk = sWk + " t_reservation.jutyu_chk = '1' and t_reservation.jrenraku_flg = '0' "
        ElseIf Me.rb_sousin.Checked = True Then
            '送信済
            sWk = sWk + " t_reservation.jutyu_chk = '1' and t_reservation.jrenraku_flg = '1'  "
        End If

        CreateSQL = sWk
    End Function

    ''' <summary>
    ''' Returns the customer's FAX number for type "0", e-mail address for "1", or phone number for
    ''' any other type, and sets custname to the customer's name. A failed query returns "", and no
    ''' match also returns "" while leaving custname unchanged.
    ''' </summary>
    Private Function GetOkyakusamaTelfax(ByVal id As Long, ByVal telfaxkbn As String, ByRef custname As String) As String
        Dim retStr As String = ""
        Dim sWk As String = ""
        sWk = "SELECT customer_tel, customer_fax, customer_email, customer_name FROM customer "
        sWk = sWk + " Where company_cd = '" + ClsGloval.gs_company + "' And "
        sWk = sWk + " customer_id = " + id.ToString
        'データセットの作成
        Dim ds As New DataSet()

        If MySqlSelect(sWk, ds, True) = False Then
            Return ""
        End If
        Dim myrow As DataRow
        ' If several rows match, the last one wins.
        For Each myrow In ds.Tables(0).Rows
            If telfaxkbn = "0" Then
                retStr = myrow("customer_fax").ToString
            ElseIf telfaxkbn = "1" Then
                retStr = myrow("customer_email").ToString
            Else
                retStr = myrow("customer_tel").ToString
            End If
            custname = myrow("customer_name").ToString
        Next

        Return retStr
    End Function

    ''' <summary>
    ''' Turns Nothing or DBNull into "" and doubles single quotes for use inside a quoted SQL
    ''' literal, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString.Replace("'", "''")
    End Function

#End Region

#Region "クリックイベント"
    Private Sub cb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_back.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the active cell to the top before clearing, then reloads the sheet.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0

        fps_list.RowCount = 0
        SpreadSet()
    End Sub

    ''' <summary>
    ''' Sends every checked row, after the template check in ue_preupdate passes.
    ''' </summary>
    Private Sub cb_exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exec.Click
        ue_Update()
    End Sub

    ''' <summary>
    ''' Stops at the first checked row that has no template. The message uses a 1-based row number,
    ''' so sheet index 2 is reported as row 3.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim i As Integer = 0
        For i = 0 To Me.fps_list.RowCount - 1
            If Me.fps_list.Cells(i, 0).Value = True Then
                If Me.fps_list.Cells(i, 17).Value.ToString = "" Then
                    MessageBox.Show((i + 1).ToString + "行目のメールひな形が設定されていません。")
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Runs all updates for one send in a single transaction. Any failed update, failed mail or
    ''' exception rolls back and stops the whole run. The rollback undoes only database writes:
    ''' mails already sent and FAX pages already printed for earlier rows stay sent.
    ''' </summary>
    Private Sub ue_Update()
        If ue_preupdate() = False Then Exit Sub

        ' Clears the batch from any earlier run. Constraints are switched off so rows copied in
        ' with ImportRow are not checked against the typed dataset.
        dsIkkatu.FAXSOUHU.Rows.Clear()
        dsIkkatu.EnforceConstraints = False

        Dim con As New OleDb.OleDbConnection
        Dim procform As progressform
        Dim sWk As String = ""
        Dim tx As OleDb.OleDbTransaction

        ' MSSSqlConnect prepares the connection; opening it is a separate step so a failure can
        ' report "connection failed".
        If MSSSqlConnect(con, True) = False Then
            '接続時エラー
            Exit Sub
        Else
            Try
                con.Open()
            Catch ex As Exception
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If

                Me.Cursor = Cursors.Default
                MessageBox.Show("接続に失敗しました。")
                Exit Sub
            End Try
        End If

        ' The bar runs from 0 to the last row index, so 5 rows give a maximum of 4 and an empty
        ' sheet gives 0.
        procform = New progressform
        procform.Pgbar.Maximum = Math.Max(Me.fps_list.RowCount - 1, 0)
        procform.Pgbar.Minimum = 0
        procform.is_syori = "データを送信中..."
        procform.Show()
        procform.Refresh()
        System.Windows.Forms.Application.DoEvents()

        '登録処理
        tx = con.BeginTransaction
        ' The loop visits every row, not only the checked ones.
        Try
            Dim i As Integer = 0
            For i = 0 To Me.fps_list.RowCount - 1
                ' In unsent mode the flag is written for every row: checked rows become '1' (sent)
                ' and unchecked rows are rewritten as '0'.
                Dim updtvalue As String = "0"
                If Me.fps_list.Cells(i, 0).Value = True Then
                    updtvalue = "1"
                Else
                    updtvalue = "0"
                End If

                ' Only in unsent mode is the row's contact type, flag and comments saved. In the
                ' all and sent modes nothing is updated; rows are only sent.
                If Me.rb_misousin.Checked = True Then
                    sWk = "UPDATE t_reservation SET connect_type = '" + SqlText(Me.fps_list.Cells(i, 1).Value) + "'"
                    sWk = sWk + " , jrenraku_flg = '" + updtvalue + "'"

                    sWk = sWk + " , jcomment1 = '" + SqlText(Me.fps_list.Cells(i, 10).Value) + "'"
                    sWk = sWk + " , jcomment2 = '" + SqlText(Me.fps_list.Cells(i, 11).Value) + "'"
                    sWk = sWk + " , jcomment3 = '" + SqlText(Me.fps_list.Cells(i, 12).Value) + "'"

                    sWk = sWk + " Where company_cd = '" + ClsGloval.gs_company + "'"
                    sWk = sWk + " and reserve_no = " + Me.fps_list.Cells(i, 14).Value.ToString + ""
                    sWk = sWk + " and den_toroku_dt = '" + Me.fps_list.Cells(i, 15).Value.ToString + "'"
                    sWk = sWk + "  "

                    ' A failed update closes the progress form and exits; the Finally block below
                    ' still runs.
                    If MySqlUpdateTransaction(sWk, con, tx, True) = False Then
                        '更新時エラー
                        tx.Rollback()
                        If con.State = ConnectionState.Open Then
                            con.Close()
                        End If

                        procform.Close()
                        procform.Dispose()
                        MessageBox.Show("送信に失敗しました。")
                        Exit Sub
                    End If
                End If

                ' Only checked rows are sent. Each send reloads the placeholder list with
                ' gettestArr before merging.
                If Me.fps_list.Cells(i, 0).Value = True Then
                    gettestArr()

                    ' Mail rows go through ue_sendmail, which shows its own failure message before
                    ' this one.
                    If Me.fps_list.Cells(i, 1).Value = "1" Then
                        If ue_sendmail(i, con, tx) = False Then
                            tx.Rollback()
                            If con.State = ConnectionState.Open Then
                                con.Close()
                            End If

                            procform.Close()
                            procform.Dispose()
                            MessageBox.Show("送信に失敗しました。")
                            Exit Sub
                        End If
                    ElseIf Me.fps_list.Cells(i, 1).Value = "0" Then

                        ' FAX rows read the reservation and the template through the open
                        ' transaction, so they see this run's updates.
                        Dim ds As New DsList
                        Dim kenmei As String = ""
                        Dim honbun As String = ""
                        Dim fromadd As String = ""
                        ' Column 15 holds the registration date. getData matches it against
                        ' yoyakudt in the view.
                        getData(CType(Me.fps_list.Cells(i, 14).Value, String), CType(Me.fps_list.Cells(i, 15).Value, DateTime), con, tx)
                        ue_mail_query(CType(Me.fps_list.Cells(i, 17).Value, String), kenmei, honbun, fromadd, con, tx)
                        honbun = ue_replace(honbun)
                        SetFaxds(kenmei, honbun, ds, i)
                        ' In batch mode the page joins dsIkkatu for the preview after the commit;
                        ' otherwise it is printed at once. The per-row dataset holds at most one
                        ' row, from SetFaxds.
                        If Me.FaxRenkeiFlg = "ON" Then
                            dsIkkatu.FAXSOUHU.ImportRow(ds.FAXSOUHU.Rows(0))
                        Else
                            Dim rpt As New Object
                            ' The relative path is resolved against the current working directory.
                            ' When DMF.dll is found there, crp_faxdm is used instead of crp_fax.
                            If My.Computer.FileSystem.FileExists("DMF.dll") = True Then
                                rpt = New crp_faxdm
                            Else
                                rpt = New crp_fax
                            End If
                            rpt.SetDataSource(ds)
                            rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                            ' Prints one copy; with start and end page both 0, Crystal Reports
                            ' prints all pages.
                            rpt.PrintToPrinter(1, False, 0, 0)
                            rpt.Dispose()
                        End If

                        'メールアドレスが入っていたら送信
                        If fromadd = "" Then

                        Else
                            ' When the template has a mail address, a copy of the FAX content is
                            ' mailed to it. The subject carries the customer name from column 2
                            ' and the template subject.
                            Dim clsmail As New Cls_mail
                            If clsmail.SendMail(fromadd, "", "【" + Me.fps_list.Cells(i, 2).Value.ToString + " 様 FAX送付内容】 件名:" + kenmei, honbun, "", True, False) = False Then
                                tx.Rollback()
                                If con.State = ConnectionState.Open Then
                                    con.Close()
                                End If

                                procform.Close()
                                procform.Dispose()
                                MessageBox.Show("送信に失敗しました。")
                                Exit Sub
                            End If
                        End If

                        ds.Dispose()
                    Else
                        ' Phone rows send nothing to the customer. The merged notice is mailed to
                        ' the template's own address, with a subject marked as TEL guidance.
                        Dim tel_ken As String = ""
                        Dim tel_hon As String = ""
                        Dim tel_toaddr As String = ""
                        getData(CType(Me.fps_list.Cells(i, 14).Value, String), CType(Me.fps_list.Cells(i, 15).Value, DateTime), con, tx)
                        ue_mail_query(CType(Me.fps_list.Cells(i, 17).Value, String), tel_ken, tel_hon, tel_toaddr, con, tx)
                        tel_hon = ue_replace(tel_hon)
                        Dim clsmail As New Cls_mail
                        If clsmail.SendMail(tel_toaddr, "", "【" + Me.fps_list.Cells(i, 2).Value.ToString + " 様 TEL案内内容】 件名:" + tel_ken, tel_hon, "", True, False) = False Then
                            tx.Rollback()
                            If con.State = ConnectionState.Open Then
                                con.Close()
                            End If

                            procform.Close()
                            procform.Dispose()
                            MessageBox.Show("送信に失敗しました。")
                            Exit Sub
                        End If

                    End If

                End If

                'プログレスバー設定
                procform.Pgbar.Value = i
                ' The progress form is redrawn only on rows 0, 20, 40 and so on, to limit UI
                ' pumping during the loop.
                If ((i Mod 20) = 0) Then
                    procform.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If 'プログレスバー'
            Next
            ' Commits only after every row succeeds; the batch preview and the reload happen after
            ' this point.
            tx.Commit()
        Catch ex As Exception
            ' Covers exceptions from the cell conversions, printing and ImportRow as well as from
            ' the database.
            tx.Rollback()

            procform.Close()
            procform.Dispose()
            MessageBox.Show(ex.Message)

            Exit Sub
        Finally
            ' Runs on every exit from the Try, including the early Exit Sub paths.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

        con.Dispose()

        procform.Close()
        procform.Dispose()
        ' The batch preview opens only when at least one FAX row was collected.
        If Me.FaxRenkeiFlg = "ON" Then
            If dsIkkatu.FAXSOUHU.Rows.Count > 0 Then
                Dim frm As New FrmFaxPreview
                frm.ds_fax = dsIkkatu
                frm.ikkatuflg = True
                frm.ShowDialog()
                frm.Dispose()
            End If
        End If


        cmn.cmnModule.sWaitTime(1000, "送信完了")
        fps_list.RowCount = 0

        ' Reloads the list so the flags written in the transaction show up; in unsent mode, sent
        ' rows drop out of the list.
        SpreadSet()
    End Sub

    ''' <summary>
    ''' Builds one FAXSOUHU row from the merged subject and body, the customer name from column 2
    ''' with the 様 honorific, the FAX number from column 4 and the company's own details. If the
    ''' company lookup fails, no row is added and the dataset stays empty.
    ''' </summary>
    Private Sub SetFaxds(ByVal kenmei As String, ByVal honbun As String, ByVal ds As DsList, ByVal row As Long)
        Dim ClsC As New cls.Cls_company
        If ClsC.SearchKey(ClsGloval.gs_company) = False Then Exit Sub

        Dim dr As DataRow = ds.FAXSOUHU.NewRow
        dr("KENMEI") = kenmei
        dr("HONBUN") = honbun

        dr("SEIKYU_NAME") = Me.fps_list.Cells(row, 2).Value + "様"
        dr("SEIKYU_FAX") = Me.fps_list.Cells(row, 4).Value
        dr("KAISYA_FAX") = ClsC.company_fax
        dr("KAISYA_TEL") = ClsC.company_tel
        dr("KAISYA_NAME") = ClsC.company_name
        dr("KAISYA_ADD1") = ClsC.company_add1
        dr("KAISYA_ADD2") = ClsC.company_add2

        dr("SEIKYU_ID") = Me.fps_list.Cells(row, 16).Value
        ds.FAXSOUHU.Rows.Add(dr)
        ClsC.Dispose()
    End Sub
    ''' <summary>
    ''' Sends one mail row: the template's mailadd becomes the sender and column 4 the recipient,
    ''' and the body is merged with ue_replace. Returns False after showing its own message if
    ''' sending fails.
    ''' </summary>
    Private Function ue_sendmail(ByVal row As Integer, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean
        'メール送信メソッドはじめ
        Dim kenmei As String = ""
        Dim honbun As String = ""
        Dim fromadd As String = ""

        ' Placeholder values must be loaded before the template is fetched and merged.
        getData(CType(Me.fps_list.Cells(row, 14).Value, String), CType(Me.fps_list.Cells(row, 15).Value, DateTime), con, tx)

        ue_mail_query(CType(Me.fps_list.Cells(row, 17).Value, String), kenmei, honbun, fromadd, con, tx)
        Dim clsmail As New Cls_mail
        If clsmail.SendMail(fromadd, CType(Me.fps_list.Cells(row, 4).Value, String), kenmei, Me.ue_replace(honbun), "", False, False) = False Then
            MessageBox.Show("送信に失敗しました。")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Parallel lists filled by gettestArr: at the same index, arr_repchar holds a placeholder
    ''' token, arr_column the view column that supplies it, and arr_testrep that column's value for
    ''' the current reservation.
    ''' </summary>
    Private arr_testrep As New List(Of String)
    Private arr_repchar As New List(Of String)
    Private arr_column As New List(Of String)


    ''' <summary>
    ''' Fills arr_testrep for one reservation from v_reservation. Old values are blanked first, so a
    ''' failed or empty query leaves every placeholder "". The optional connection and transaction
    ''' let callers inside ue_Update read their own uncommitted writes.
    ''' </summary>
    Private Sub getData(ByVal resno As String, ByVal dendt As Date, Optional ByVal con As OleDb.OleDbConnection = Nothing, Optional ByVal tx As OleDb.OleDbTransaction = Nothing)
        Dim i As Long
        For i = 0 To arr_testrep.Count - 1
            arr_testrep(i) = ""
        Next

        Dim sWk As String = ""

        '予約データ取得
        sWk = ""
        ' The reservation number is matched as a quoted literal, and the date as yyyy/MM/dd
        ' against yoyakudt.
        sWk = "select * from v_reservation where company_cd = '" + ClsGloval.gs_company + "' and"
        sWk = sWk + " reserve_no = '" + SqlText(resno) + "' and yoyakudt = '" + dendt.ToString("yyyy/MM/dd") + "' "

        'データセットの作成
        Dim ds As New DataSet()

        If con Is Nothing Then
            If MySqlSelect(sWk, ds, True) = False Then
                Return
            End If
        Else
            If MySqlSelectTransaction(sWk, ds, con, tx, True) = False Then
                Return
            End If
        End If
        Dim myrow As DataRow
        ' If several view rows match, the values from the last row win.
        For Each myrow In ds.Tables(0).Rows
            For i = 0 To arr_column.Count - 1
                ' Decimal columns are formatted as text here. Any column name in arr_column that
                ' the view lacks makes the row indexer throw.
                If myrow(arr_column(i)).GetType.Name.ToString.ToLower = "decimal" Then
                    Dim colnam As String = arr_column(i)
                    ' Identifier columns keep plain digits, so 1234 stays "1234".
                    If colnam = "reserve_no" OrElse colnam = "denno" OrElse colnam = "seikyu_no" Then
                        arr_testrep(i) = Convert.ToDecimal(myrow(arr_column(i))).ToString

                    Else
                        ' Amounts get thousands separators with no decimals, so 1234567.00 becomes
                        ' "1,234,567".
                        arr_testrep(i) = Convert.ToDecimal(myrow(arr_column(i))).ToString("#,##0")
                    End If
                Else
                    arr_testrep(i) = myrow(arr_column(i)).ToString
                End If

            Next

        Next
    End Sub
    ''' <summary>
    ''' Replaces every placeholder token in the text with its value from arr_testrep, and returns
    ''' the result with 【タブ】 turned into a tab.
    ''' </summary>
    Private Function ue_replace(ByVal bun As String) As String
        Dim rtnbun As String = bun

        ' Longer tokens are processed first, so a token such as 【AB】 is replaced before 【A】 could
        ' match inside it.
        For Each l As Integer In Enumerable.Range(0, arr_repchar.Count).OrderByDescending(Function(k) arr_repchar(k).Length)
            ' Widens the token 【X】 into the pattern 【[^】]*X[^【]*】, which matches a whole bracketed
            ' span such as 【pre X post】. The literal text around the token then appears or
            ' disappears together with its value. Each token must be at least one character long,
            ' or the Insert call throws.
            Dim regobj As New System.Text.RegularExpressions.Regex(arr_repchar(l).Insert(arr_repchar(l).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            Dim matchobj As System.Text.RegularExpressions.MatchCollection = regobj.Matches(rtnbun)
            ' Records whether the widened pattern matched anywhere, so the plain replacement below
            ' is used only as a fallback.
            Dim ken As Boolean = False
            For Each matchlist As System.Text.RegularExpressions.Match In matchobj
                ' Walks the remaining matches from each match, while String.Replace already
                ' replaces every occurrence of the matched text.
                Do While matchlist.Success
                    Dim rtn As String = arr_repchar(l).Replace("【", "").Replace("】", "")
                    ' Replaces only the token's inner text inside the span and strips the
                    ' brackets. With value V, 【pre X post】 becomes "pre V post".
                    Dim rtnrep As String = matchlist.Value.Replace(rtn, arr_testrep(l)).Replace("【", "").Replace("】", "")
                    ' An empty value removes the whole bracketed span, surrounding text included,
                    ' so no stray label is left behind.
                    If arr_testrep(l) = "" Then
                        rtnbun = rtnbun.Replace(matchlist.Value, "")
                    Else
                        rtnbun = rtnbun.Replace(matchlist.Value, rtnrep)
                    End If
                    matchlist = matchlist.NextMatch
                Loop
                ken = True
            Next
            ' With no match, the token is replaced literally.
            If ken = False Then
                rtnbun = rtnbun.Replace(arr_repchar(l), arr_testrep(l))
            End If
        Next
        ' Runs after all tokens are replaced, so 【タブ】 also gets the tab when no m_hinagata token
        ' matches it.
        rtnbun = rtnbun.Replace("【タブ】", vbTab)
        Return rtnbun
    End Function
    ''' <summary>
    ''' Loads the placeholder tokens and their source columns for kbn '1' and '9' from m_hinagata.
    ''' It appends to the three parallel lists and adds one blank value slot per token, so the lists
    ''' stay the same length.
    ''' </summary>
    Private Sub gettestArr()
        Dim sWk As String = ""
        sWk = "SELECT ID, button_name, replace_char, bunrui_name, test_replace, column_name FROM m_hinagata"
        sWk = sWk + " where kbn in ('1','9')"

        'データセットの作成
        Dim ds As New DataSet()

        If MySqlSelect(sWk, ds, True) = False Then
            Return
        End If

        Dim myrow As DataRow
        For Each myrow In ds.Tables(0).Rows
            Me.arr_testrep.Add("")
            Me.arr_repchar.Add(myrow("replace_char").ToString)
            Me.arr_column.Add(myrow("column_name").ToString)

        Next
    End Sub
    ''' <summary>
    ''' Fetches the template's subject, body and mail address by id. The mail address becomes ""
    ''' when NULL. Outputs keep their incoming values when the query fails or finds nothing, and the
    ''' last matching row wins.
    ''' </summary>
    Private Sub ue_mail_query(ByVal id As String, ByRef kenmei As String, ByRef honbun As String, ByRef fromadd As String, Optional ByVal con As OleDb.OleDbConnection = Nothing, Optional ByVal tx As OleDb.OleDbTransaction = Nothing)
        Dim sWk As String = ""

        sWk = ""
        sWk = "SELECT [kbn]"
        sWk = sWk & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd  FROM [t_mail_hinagata]"
        sWk = sWk + " Where id = '" + SqlText(id) + "' ORDER BY ID"

        'データセットの作成
        Dim ds As New DataSet()

        If con Is Nothing Then
            If MySqlSelect(sWk, ds, True) = False Then
                Return
            End If
        Else
            If MySqlSelectTransaction(sWk, ds, con, tx, True) = False Then
                Return
            End If
        End If

        Dim myrow As DataRow
        ' Callers pass "" for all three outputs, so an unknown id yields an empty subject, body
        ' and address.
        For Each myrow In ds.Tables(0).Rows
            kenmei = myrow("kenmei").ToString
            honbun = myrow("honbun").ToString
            fromadd = myrow("mailadd").ToString
        Next

    End Sub

    ''' <summary>
    ''' Checks every row, then refreshes the count label.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        Dim cnt As Integer = 0

        For cnt = 0 To Me.fps_list.RowCount - 1
            Me.fps_list.Cells(cnt, 0).Value = True
        Next

        Call SetSelectKensu()
    End Sub

    ''' <summary>
    ''' Unchecks every row, then refreshes the count label.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        Dim cnt As Integer = 0

        For cnt = 0 To Me.fps_list.RowCount - 1
            Me.fps_list.Cells(cnt, 0).Value = False
        Next

        SetSelectKensu()
    End Sub

    ''' <summary>
    ''' Shows the checked count over the total row count, so 3 checked out of 10 rows reads "3/10".
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim iKensu As Integer = 0
        Dim cnt As Integer = 0

        For cnt = 0 To Me.fps_list.RowCount - 1
            If CType(Me.fps_list.Cells(cnt, 0).Value, Boolean) = True Then
                iKensu = iKensu + 1
            End If
        Next

        ' An empty sheet shows "0/0".
        Me.lbl_kensu.Text = iKensu.ToString + "/" + Me.fps_list.RowCount.ToString
    End Sub
#End Region

    ''' <summary>
    ''' Exposes the shared settings object to the plugin host. Every query in this form reads its
    ''' company code from it.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the shared settings object with the host's. A value of another type makes the CType
    ''' cast throw InvalidCastException.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

End Class
