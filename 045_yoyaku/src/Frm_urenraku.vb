' Lists web orders whose header is marked imported (torikomi_flg '1') within a date range,
' optionally filtered to one receipt number and to sent or unsent rows. The operator picks, per
' row, a contact method, a mail template and up to three comments, then sends the messages. A
' search fills the grid from the t_weborder_h/Buy join; hidden grid columns then carry the keys,
' contact details and template id that later steps read back by column index. Preview and send
' share one pipeline: gettestArr loads placeholder definitions, getData fills their values for one
' order, ue_mail_query fetches the template subject and body, and ue_replace merges them.
' Confirming writes flags and comments to Buy inside one transaction while mailing, printing or
' queuing faxes row by row, then reloads the grid.
Imports cmn
Imports cmn.cmnModule
Imports System.Data.OleDb

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions

Public Class Frm_urenraku
    Implements cls.If_plugin

    ''' <summary>
    ''' Parallel lists behind the template combo in column 17: index n of ListhinaCd is the id
    ''' stored in the cell, and index n of ListhinaName is the text shown. Index 0 is a blank entry
    ''' added by GetBunrui.
    ''' </summary>
    Dim ListhinaCd As New List(Of String)
    Dim ListhinaName As New List(Of String)

    ''' <summary>
    ''' Applied as the grid's selection colours when the form loads; nothing shown here assigns them
    ''' before that.
    ''' </summary>
    Dim gs_selectforecolor As New Color
    Dim gs_selectbackcolor As New Color

    ''' <summary>
    ''' Decides how fax rows are handled. "ON" queues them into dsIkkatu for one batch preview after
    ''' sending; any other value prints each fax at once. It stays "OFF" unless the template file
    ''' exists and the ini file supplies another value.
    ''' </summary>
    Dim FaxRenkeiFlg As String = "OFF"
    ''' <summary>
    ''' Collects the FAXSOUHU rows of one confirm run when FaxRenkeiFlg is "ON". ue_Update clears it
    ''' at the start of each run.
    ''' </summary>
    Dim dsIkkatu As New DsList

    ''' <summary>
    ''' Three parallel lists filled by gettestArr: placeholder text, source column name and the
    ''' value getData found for that column. They must stay index-aligned, because ue_replace pairs
    ''' arr_repchar(i) with arr_testrep(i).
    ''' </summary>
    Dim arr_testrep As New List(Of String)
    Dim arr_repchar As New List(Of String)
    Dim arr_column As New List(Of String)

    Private Sub Frm_urenraku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ' A season date left at its default value counts as unset, so the range then starts today.
        dtp_ukes.Value = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season)
        dtp_ukee.Value = DateTime.Today.Date

        fps_list.RowCount = 0

        GetBunrui()

        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath _
            & "\template\template.xls") Then

                ' The ini lookup only runs when the template file is present, and any exception is
                ' swallowed, so a missing file or unreadable setting leaves fax linking off.
                GetIniFile("FAX", "RENKEI", FaxRenkeiFlg)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Loads the kbn '6' mail templates into the combo of column 17. If the query fails the method
    ''' exits before the blank entry is added, so the lists stay empty and the column keeps its
    ''' previous cell type.
    ''' </summary>
    Private Sub GetBunrui()
        'メールひな形を取得
        Dim ds As New DataSet
        Dim SQLStr As String
        SQLStr = "SELECT [kbn]"
        SQLStr = SQLStr & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd FROM [t_mail_hinagata]"
        SQLStr = SQLStr & " Where kbn = '6' ORDER BY ID"

        If MySqlSelect(SQLStr, ds, True) = False Then

            Exit Sub
        Else

            ' The leading blank pair lets a row show no template. It also means Count > 1 in
            ' SpreadSet signals at least one real template.
            ListhinaCd.Add("")
            ListhinaName.Add("")

            Dim idx As Integer = 0
            Dim dr As DataRow
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr In ds.Tables(0).Rows

                    ListhinaCd.Add(BlankCheckValue(dr("id"), TypeS.Str).ToString)
                    ListhinaName.Add(BlankCheckValue(dr("hinagata_name"), TypeS.Str).ToString)

                Next
            End If
            Dim ComboBoxHinagataCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
            ' With EditorValue set to ItemData, the cell value is the template id rather than the
            ' displayed name. Every later read of column 17 relies on this.
            ComboBoxHinagataCellType.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            ComboBoxHinagataCellType.ItemData = ListhinaCd.ToArray()
            ComboBoxHinagataCellType.Items = ListhinaName.ToArray()
            ComboBoxHinagataCellType.ListWidth = 250
            fps_list.Columns(17).CellType = ComboBoxHinagataCellType
        End If

    End Sub
    ''' <summary>
    ''' Appends one grid row per matching order, starting at row 0. Callers clear RowCount first,
    ''' since rows are inserted at the current index rather than replacing old ones.
    ''' </summary>
    Private Sub SpreadSet()

        ' Blocks non-numeric receipt numbers before CreateSQL, which converts the text with CLng
        ' and would otherwise throw.
        If txt_uketuke.Text <> "" AndAlso Not IsNumeric(txt_uketuke.Text) Then
            MessageBox.Show("受付番号は数値で入力してください。")
            Exit Sub
        End If

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then

            Exit Sub
        End If

        Try
        Using cm As New OleDbCommand
            With cm
                .Connection = cn
                cn.Open()


                .CommandText = CreateSQL()

                Dim idxrow As Integer = 0
                Using dr As OleDbDataReader = .ExecuteReader
                    fp_list.SuspendLayout()
                    Cursor = Cursors.WaitCursor
                    Dim spsheet As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    Dim count As Integer = 0
                    Dim konyusaki As String
                    Dim uconect As String
                    If dr.HasRows = True Then
                        spsheet = CType(Me.fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                        While dr.Read()
                            spsheet.AddRows(idxrow, 1)

                            ' Only the exact text "0" gives an unchecked row; "1" or anything else
                            ' shows as checked.
                            If dr.Item("urenraku_flg").ToString = "0" Then
                                spsheet.SetValue(idxrow, 0, False)
                            Else
                                spsheet.SetValue(idxrow, 0, True)
                            End If

                            uconect = ""

                            ' Comparing a string with Nothing in VB also matches the empty string,
                            ' so a NULL uconnect_type falls back to "1" (mail).
                            If dr.Item("uconnect_type").ToString <> Nothing Then
                                uconect = dr.Item("uconnect_type").ToString

                            Else
                                uconect = "1"
                            End If
                            spsheet.SetValue(idxrow, 1, uconect)

                            spsheet.SetValue(idxrow, 16, dr.Item("irai_id").ToString)

                            ' Columns 20 to 22 must be filled before GetOkyakusamaTelfax runs on
                            ' the next lines, because it reads the contact value from these cells
                            ' rather than from the reader.
                            spsheet.SetValue(idxrow, 20, dr.Item("iraifax"))
                            spsheet.SetValue(idxrow, 21, dr.Item("iraiemail"))
                            spsheet.SetValue(idxrow, 22, dr.Item("iraitel"))

                            '依頼主のtel fax設定
                            konyusaki = ""
                            konyusaki = GetOkyakusamaTelfax(uconect, idxrow)

                            spsheet.SetValue(idxrow, 2, dr.Item("irainame"))
                            spsheet.SetValue(idxrow, 3, dr.Item("todokename"))
                            spsheet.SetValue(idxrow, 4, konyusaki)
                            spsheet.SetValue(idxrow, 5, dr.Item("den_toroku_dt"))

                            spsheet.SetValue(idxrow, 10, BlankCheckValue(dr.Item("ucomment1"), TypeS.Str))
                            spsheet.SetValue(idxrow, 11, BlankCheckValue(dr.Item("ucomment2"), TypeS.Str))
                            spsheet.SetValue(idxrow, 12, BlankCheckValue(dr.Item("ucomment3"), TypeS.Str))
                            spsheet.SetValue(idxrow, 13, dr.Item("company_cd"))
                            spsheet.SetValue(idxrow, 14, dr.Item("Denno"))
                            spsheet.SetValue(idxrow, 15, dr.Item("den_toroku_dt"))

                            ' With no stored template, a row defaults to the first real template
                            ' (ListhinaCd(1)), or stays blank when only the blank entry exists.
                            If dr.Item("uhina_id").ToString = Nothing Then
                                If ListhinaCd.Count > 1 Then
                                    spsheet.SetValue(idxrow, 17, ListhinaCd(1))
                                Else
                                    spsheet.SetValue(idxrow, 17, "")
                                End If
                            Else
                                spsheet.SetValue(idxrow, 17, dr.Item("uhina_id"))
                            End If
                            ' Column 19 repeats the receipt number; columns 14 and 15 are the
                            ' Denno and date keys used by every UPDATE and by getData.
                            spsheet.SetValue(idxrow, 19, dr.Item("Denno"))

                            idxrow = idxrow + 1
                        End While
                        Me.fps_list.ActiveRowIndex = 0
                    End If
                End Using
            End With
        End Using
        Finally
            ' Only the connection is released here. Layout, the count label and the cursor are
            ' restored after the Try, which is skipped if the read throws.
            cn.Dispose()
        End Try
        fp_list.ResumeLayout(True)
        SetSelectKensu()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Column 6 edits comments, column 18 previews the merged message, and column 0 is the
    ''' selection checkbox.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 6  'コメント設定
                Dim fcoment As New Frm_comment
                fcoment.is_coment1 = Me.fps_list.Cells(e.Row, 10).Value
                fcoment.is_coment2 = Me.fps_list.Cells(e.Row, 11).Value
                fcoment.is_coment3 = Me.fps_list.Cells(e.Row, 12).Value
                ' Cancel leaves both the grid and the database untouched.
                If fcoment.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    fcoment.Dispose()
                    Exit Sub
                End If

                Me.fps_list.Cells(e.Row, 10).Value = fcoment.is_coment1
                Me.fps_list.Cells(e.Row, 11).Value = fcoment.is_coment2
                Me.fps_list.Cells(e.Row, 12).Value = fcoment.is_coment3

                ' The comment UPDATE runs immediately on its own connection, outside any
                ' transaction, keyed by company, Denno (column 14) and registration date (column
                ' 15).
                Dim sql As String = ""
                sql = "UPDATE Buy SET "
                sql = sql & " ucomment1 = '" & EscSql(Me.fps_list.Cells(e.Row, 10).Value) & "'"
                sql = sql & " , ucomment2 = '" & EscSql(Me.fps_list.Cells(e.Row, 11).Value) & "'"
                sql = sql & " , ucomment3 = '" & EscSql(Me.fps_list.Cells(e.Row, 12).Value) & "'"

                sql = sql & " Where company_cd = '" & ClsGloval.gs_company & "'"
                sql = sql & " and Denno = " & Me.fps_list.Cells(e.Row, 14).Value.ToString & ""
                sql = sql & " and den_toroku_dt = '" & Me.fps_list.Cells(e.Row, 15).Value.ToString & "'"
                sql = sql & "  "
                If MySqlUpdate(sql, True) = False Then
                    fcoment.Dispose()
                    Exit Sub
                End If

                fcoment.Dispose()
            Case 18     '「送信内容確認」をクリック
                ' A preview needs a template id, since subject and body come from t_mail_hinagata
                ' by that id.
                If Me.fps_list.Cells(e.Row, 17).Value.ToString = "" Then
                    MessageBox.Show("メールひな形が設定されていません")
                    Exit Sub
                End If
                ' Placeholder definitions must be loaded before getData, which fills arr_testrep
                ' by index of arr_column.
                gettestArr()

                Dim kenmei As String = "" '件名
                Dim honbun As String = ""
                Dim fromadd As String = ""
                getData(Me.fps_list.Cells(e.Row, 14).Value, Me.fps_list.Cells(e.Row, 15).Value)
                ue_mail_query(Me.fps_list.Cells(e.Row, 17).Value, kenmei, honbun, fromadd)
                honbun = ue_replace(honbun)

                ' Only fax rows ("0") get a fax-form preview; mail and telephone rows both show
                ' the merged body in Frm_kakunin.
                If fps_list.Cells(e.Row, 1).Value = "0" Then 'fax
                    Dim ds As New DsList
                    SetFaxds(kenmei, honbun, ds, e.Row)
                    ' Declared As Object so either preview form can be used; the property
                    ' assignments below are late-bound.
                    Dim fprev As Object

                    If FaxRenkeiFlg = "ON" Then
                        fprev = New FrmFaxPreview
                        fprev.SouhuSaki = Me.fps_list.Cells(e.Row, 2).Value
                        fprev.FaxNo = Me.fps_list.Cells(e.Row, 4).Value


                    Else
                        fprev = New FrmPreview
                    End If

                    fprev.ds_fax = ds
                    fprev.list_name = "Fax"

                    fprev.w_title = "FAX送付イメージ"
                    fprev.ShowDialog()
                    fprev.Dispose()
                Else    '＊その他のとき...メール
                    Dim fprev As New Frm_kakunin
                    fprev.is_honbun = honbun
                    fprev.ShowDialog()
                    fprev.Dispose()

                End If
            ' Clicking a checkbox refreshes the "selected/total" label.
            Case 0 '選択
                SetSelectKensu()

        End Select

    End Sub
    ''' <summary>
    ''' Any combo change in a row, whether contact method or template, recomputes column 4 from the
    ''' contact method in column 1.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        Dim telfax As String = ""
        telfax = GetOkyakusamaTelfax(Me.fps_list.Cells(e.Row, 1).Value, e.Row)
        fps_list.Cells(e.Row, 4).Value = telfax

    End Sub
    ''' <summary>
    ''' Builds the grid query. The date range is inclusive through BETWEEN on yyyy/MM/dd strings,
    ''' and each optional filter ends with " and " so the flag condition closes the WHERE clause.
    ''' </summary>
    Private Function CreateSQL() As String
        Dim strSql As String = ""

        strSql = "SELECT  Buy.company_cd, Buy.Denno, Buy.den_toroku_dt, Buy.uconnect_type, "
        strSql = strSql & " t_weborder_h.irai_id, t_weborder_h.todoke_id, Buy.urenraku_flg, "
        strSql = strSql & " Buy.ucomment1, Buy.ucomment2, Buy.ucomment3, Buy.uhina_id, "
        strSql = strSql & " t_weborder_h.orderno, t_weborder_h.orderdate, "
        strSql = strSql & " t_weborder_h.irainame, t_weborder_h.iraitel, t_weborder_h.iraifax, "
        strSql = strSql & " t_weborder_h.iraiemail, t_weborder_h.todokename "
        strSql = strSql & " FROM t_weborder_h, Buy "
        strSql = strSql & " Where t_weborder_h.company_cd = Buy.company_cd and t_weborder_h.Denno = Buy.Denno and "
        strSql = strSql & " t_weborder_h.den_toroku_dt = Buy.den_toroku_dt and "
        strSql = strSql & " t_weborder_h.torikomi_flg = '1' and "
        strSql = strSql & " Buy.company_cd = '" & ClsGloval.gs_company & "' and "
        strSql = strSql & " Buy.den_toroku_dt between '" & dtp_ukes.Value.ToString("yyyy/MM/dd") & "' And '" & dtp_ukee.Value.ToString("yyyy/MM/dd") & "' and"
        If txt_uketuke.Text = "" Then
        Else
            ' CLng normalises the receipt number, so input "0012" becomes " Buy.Denno = 12 and ".
            strSql = strSql & " Buy.Denno = " & CLng(txt_uketuke.Text).ToString & " and "
        End If
        ' All three views differ only in the urenraku_flg values accepted: '0' unsent, '1' sent,
        ' or both.
        If rb_all.Checked = True Then
            strSql = strSql & " Buy.urenraku_flg in ( '0', '1' ) "
        ElseIf rb_misousin.Checked = True Then
            strSql = strSql & " Buy.urenraku_flg = '0' "
        ElseIf rb_sousin.Checked = True Then
            strSql = strSql & " Buy.urenraku_flg = '1'  "
        End If

        Return strSql

    End Function
    ''' <summary>
    ''' Maps a contact method to the stored contact value: "0" reads the fax number in column 20,
    ''' "1" the email in column 21, and any other value, for example "2", the telephone in column
    ''' 22.
    ''' </summary>
    Private Function GetOkyakusamaTelfax(ByVal telfaxkbn As String, ByVal row As Integer) As String

        Dim retstring As String = ""

        Select Case telfaxkbn
            Case "0" 'fax
                retstring = Me.fps_list.Cells(row, 20).Value

            Case "1" 'メール
                retstring = Me.fps_list.Cells(row, 21).Value

            Case Else

                retstring = Me.fps_list.Cells(row, 22).Value

        End Select
        Return retstring

    End Function
    Private Sub cb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_back.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The active cell is reset and rows are cleared before the reload, because SpreadSet only
    ''' appends.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        '検索
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        Me.fps_list.RowCount = 0
        Call SpreadSet()


    End Sub
    Private Sub cb_exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exec.Click
        '確定
        ue_Update()


    End Sub
    ''' <summary>
    ''' Returns False at the first checked row without a template, reporting it 1-based, so row
    ''' index 2 is reported as "3行目".
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        For i As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 0).Value = True Then
                If fps_list.Cells(i, 17).Value.ToString = "" Then
                    MessageBox.Show((i + 1).ToString & "行目のメールひな形が設定されていません。")
                    Return False
                End If
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Writes flags and comments for every grid row and sends a message for each checked row, all
    ''' under one transaction. A rollback only undoes the Buy updates; mails already sent and faxes
    ''' already printed for earlier rows remain.
    ''' </summary>
    Private Sub ue_Update()
        If ue_preupdate() = False Then
            Exit Sub

        End If

        Dim i As Integer

        dsIkkatu.FAXSOUHU.Rows.Clear()
        ' Constraint checking is turned off before rows from per-row datasets are imported into
        ' dsIkkatu.
        dsIkkatu.EnforceConstraints = False

        Dim cn As New OleDbConnection

        If MSSSqlConnect(cn, True) = False Then

            Exit Sub
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = 1 Then
                cn.Close()
            End If
            Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try


        'プログレスバー
        Dim frmp As New progressform
        ' The bar runs over row indexes, so 10 rows give a maximum of 9; an empty grid gives 0
        ' instead of -1.
        frmp.Pgbar.Maximum = Math.Max(fps_list.RowCount - 1, 0)
        frmp.Pgbar.Minimum = 0
        'プログレスバー
        frmp.is_syori = "データを送信中..."

        frmp.Show()
        frmp.Refresh()
        Application.DoEvents()

        'トランザクション
        Dim tx As OleDbTransaction = cn.BeginTransaction
        ' Every failure path below rolls back, closes the progress form and exits. Exit Sub inside
        ' this Try still runs the Finally that closes the connection.
        Try
            '件数分ループ　
            For i = 0 To fps_list.RowCount - 1
                ' Reused first as the flag value and then as the full statement text.
                Dim sql As String = "0"
                If fps_list.Cells(i, 0).Value = True Then ' ON
                    sql = "1"
                Else
                    sql = "0"
                End If

                ' Flags and comments are written in every view but the sent one. Unchecked rows
                ' get urenraku_flg '0'. In the sent view, checked rows are resent without touching
                ' Buy.
                If rb_sousin.Checked = False Then

                    sql = "UPDATE Buy SET urenraku_flg = '" & sql & "'"
                    '(データ)
                    sql = sql & " , ucomment1 = '" & EscSql(Me.fps_list.Cells(i, 10).Value) & "'"
                    sql = sql & " , ucomment2 = '" & EscSql(Me.fps_list.Cells(i, 11).Value) & "'"
                    sql = sql & " , ucomment3 = '" & EscSql(Me.fps_list.Cells(i, 12).Value) & "'"

                    ' Contact method and template id are stored only for checked rows. The
                    ' template id is written unquoted, as a number.
                    If fps_list.Cells(i, 0).Value = True Then
                        sql = sql & " , uconnect_type = '" & Me.fps_list.Cells(i, 1).Value.ToString & "'"

                        If fps_list.Cells(i, 17).Value.ToString = "" Then
                        Else

                            sql = sql & " , uhina_id = " & fps_list.Cells(i, 17).Value.ToString
                        End If
                    End If

                    sql = sql & " Where company_cd = '" & ClsGloval.gs_company & "'"
                    sql = sql & " and Denno = " & Me.fps_list.Cells(i, 14).Value.ToString & ""
                    sql = sql & " and den_toroku_dt = '" & Me.fps_list.Cells(i, 15).Value.ToString & "'"
                    sql = sql & "  "

                    ' The update joins the open transaction, so it is undone if any later row
                    ' fails.
                    If MySqlUpdateTransaction(sql, cn, tx, True) = False Then
                        tx.Rollback()
                        If cn.State = 1 Then
                            cn.Close()
                        End If
                        frmp.Close()
                        frmp.Dispose()
                        MessageBox.Show("送信に失敗しました。")
                        Exit Sub
                    End If
                End If

                ' Sending depends only on the checkbox, so in the sent view checked rows are sent
                ' again.
                If fps_list.Cells(i, 0).Value = True Then
                    gettestArr()

                    ' Column 1 chooses the channel: "1" mail, "0" fax, anything else a telephone
                    ' note that is mailed to the template's address.
                    If fps_list.Cells(i, 1).Value = "1" Then    'メールのとき
                        If ue_sendmail(i, cn, tx) = False Then
                            tx.Rollback()
                            If cn.State = 1 Then
                                cn.Close()
                            End If
                            frmp.Close()
                            frmp.Dispose()
                            MessageBox.Show("送信に失敗しました。")
                            Exit Sub
                        End If

                    ElseIf fps_list.Cells(i, 1).Value = "0" Then  '送信方法がFaxのとき
                        Dim ds As New DsList
                        Dim kenmei As String = "" '件名
                        Dim honbun As String = ""
                        Dim fromadd As String = ""
                        ' The fax branch passes the open connection and transaction so its reads
                        ' run inside the same transaction as the updates.
                        getData(Me.fps_list.Cells(i, 14).Value, Me.fps_list.Cells(i, 15).Value, cn, tx)
                        ue_mail_query(Me.fps_list.Cells(i, 17).Value, kenmei, honbun, fromadd, cn, tx)
                        honbun = ue_replace(honbun)

                        SetFaxds(kenmei, honbun, ds, i)

                        If FaxRenkeiFlg = "ON" Then

                            ' Only the first row of the per-row dataset is imported. SetFaxds adds
                            ' at most one row.
                            dsIkkatu.FAXSOUHU.ImportRow(ds.FAXSOUHU.Rows(0))
                        Else
                            Dim clsac As Object = New Object
                            'レポートデータソースをセットする
                            If My.Computer.FileSystem.FileExists("DMF.dll") Then
                                ' The report class depends on whether DMF.dll exists in the
                                ' current working directory.
                                clsac = New yoyaku.crp_faxdm
                            Else
                                clsac = New yoyaku.crp_fax
                            End If
                            clsac.SetDataSource(ds)

                            clsac.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                            ' Prints one copy to the default printer through the late-bound report
                            ' object.
                            clsac.PrintToPrinter(1, False, 0, 0)
                            clsac.Dispose()

                        End If

                        ' When the template has a mail address, a copy of the fax subject and body
                        ' is mailed there; a failed mail rolls back the whole run.
                        If fromadd = "" Then
                        Else
                            Dim clsml As New Cls_mail
                            If clsml.SendMail(fromadd, "", "【" & Me.fps_list.Cells(i, 2).Value.ToString & " 様 FAX送付内容】" & " 件名:" & kenmei, honbun, "", True, False) = False Then
                                tx.Rollback()
                                If cn.State = 1 Then
                                    cn.Close()
                                End If
                                frmp.Close()
                                frmp.Dispose()
                                MessageBox.Show("送信に失敗しました。")
                                Exit Sub
                            End If

                        End If
                        ds.Dispose()

                    Else '送信方法がtelのとき TEL

                        ' For telephone rows the template subject and body are only mailed to the
                        ' template's address, so the person making the call can read them.
                        Dim tel_tantou As String = "" '件名
                        Dim tel_honbun As String = ""
                        Dim mainad As String = ""
                        getData(Me.fps_list.Cells(i, 14).Value, Me.fps_list.Cells(i, 15).Value, cn, tx)
                        ue_mail_query(Me.fps_list.Cells(i, 17).Value, tel_tantou, tel_honbun, mainad, cn, tx)
                        tel_honbun = ue_replace(tel_honbun)
                        Dim clsml As New Cls_mail
                        If clsml.SendMail(mainad, "", "【" & Me.fps_list.Cells(i, 2).Value.ToString & " 様 TEL案内内容】" & " 件名:" & tel_tantou, tel_honbun, "", True, False) = False Then
                            tx.Rollback()
                            If cn.State = 1 Then
                                cn.Close()
                            End If
                            frmp.Close()
                            frmp.Dispose()
                            MessageBox.Show("送信に失敗しました。")
                            Exit Sub
                        End If
                    End If

                End If

                'プログレスバー
                frmp.Pgbar.Value = i
                ' Redraws only every 20 rows (i = 0, 20, 40 …) to limit the cost of the UI
                ' refresh.
                If (i Mod 20) = 0 Then
                    frmp.Refresh()
                    Call Windows.Forms.Application.DoEvents()
                End If
                'プログレスバー
            Next

            ' Commits only after every row has been updated and sent.
            tx.Commit()

        Catch ex As Exception
            tx.Rollback()
            frmp.Close()
            frmp.Dispose()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cn.State = 1 Then
                cn.Close()
            End If
        End Try
        cn.Dispose()

        frmp.Close()
        frmp.Dispose()
        ' In fax-linking mode, all faxes gathered in this run are shown together in one batch
        ' preview, and only after the commit.
        If FaxRenkeiFlg = "ON" Then

            If dsIkkatu.FAXSOUHU.Rows.Count > 0 Then
                Dim fprev As New FrmFaxPreview
                fprev.ds_fax = dsIkkatu
                fprev.ikkatuflg = True
                fprev.ShowDialog()
                fprev.Dispose()
            End If
        End If

        sWaitTime(1000, "送信完了")

        ' Reloads the grid so the flags saved in this run, and the current sent/unsent filter, are
        ' reflected.
        fps_list.RowCount = 0
        Call SpreadSet()

    End Sub
    ''' <summary>
    ''' Makes a cell value safe to embed in a quoted SQL literal: Nothing or DBNull becomes "", and
    ''' each quote is doubled, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EscSql(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return value.ToString.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Adds one FAXSOUHU row combining the merged subject and body, the recipient's name and number
    ''' from the grid, and the company's own details.
    ''' </summary>
    Private Sub SetFaxds(ByVal kenmei As String, ByVal honbun As String, ByVal ds As DsList, ByVal row As Long)
        Dim cls_cmp As New cls.Cls_company
        ' If the company record is not found, no row is added to ds.
        If cls_cmp.SearchKey(ClsGloval.gs_company) = False Then
            Exit Sub
        End If

        Dim dr As DataRow
        dr = ds.FAXSOUHU.NewRow()

        dr("KENMEI") = kenmei

        dr("HONBUN") = honbun

        ' Column 4 holds the fax number here only because the callers use this method for rows
        ' whose contact method is "0".
        dr("SEIKYU_NAME") = Me.fps_list.Cells(CInt(row), 2).Value & "様"
        dr("SEIKYU_FAX") = Me.fps_list.Cells(CInt(row), 4).Value

        dr("KAISYA_FAX") = cls_cmp.company_fax
        dr("KAISYA_TEL") = cls_cmp.company_tel
        dr("KAISYA_NAME") = cls_cmp.company_name
        dr("KAISYA_ADD1") = cls_cmp.company_add1
        dr("KAISYA_ADD2") = cls_cmp.company_add2

        dr("SEIKYU_ID") = Me.fps_list.Cells(CInt(row), 16).Value

        ds.FAXSOUHU.Rows.Add(dr)
        cls_cmp.Dispose()

    End Sub
    ''' <summary>
    ''' Builds and sends one mail for a grid row inside the caller's transaction. The template's
    ''' address is the first argument to SendMail and the row's contact value in column 4 is the
    ''' second. A failure shows a message and returns False so the caller can roll back.
    ''' </summary>
    Private Function ue_sendmail(ByVal row As Integer, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        Dim tantou As String = ""
        Dim honbun As String = ""
        Dim mainad As String = ""
        getData(Me.fps_list.Cells(row, 14).Value, Me.fps_list.Cells(row, 15).Value, con, tx)
        ue_mail_query(Me.fps_list.Cells(row, 17).Value, tantou, honbun, mainad, con, tx)

        Dim clsml As New Cls_mail
        If clsml.SendMail(mainad, Me.fps_list.Cells(row, 4).Value, tantou, ue_replace(honbun), "", False, False) = False Then
            MessageBox.Show("送信に失敗しました。")
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Loads one order by receipt number and registration date and stores each placeholder's value
    ''' in arr_testrep. With no connection passed it uses its own query; otherwise it runs inside
    ''' the given transaction.
    ''' </summary>
    Private Sub getData(ByVal resno As String, ByVal dendt As Date, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing)
        Dim i As Long
        ' Previous values are blanked first, so a row that returns no data yields empty
        ' placeholders rather than the previous order's values.
        For i = 0 To arr_testrep.Count - 1
            arr_testrep(CInt(i)) = ""
        Next

        Dim sql As String
        sql = ""
        sql = "SELECT Buy.Denno, CONVERT(nvarchar, Buy.den_toroku_dt, 111) as den_toroku_dt, " & vbCrLf
        sql = sql & "t_weborder_h.orderno, t_weborder_h.orderdate, t_weborder_h.siharaihoho, " & vbCrLf
        sql = sql & "t_weborder_h.hasouhoho, t_weborder_h.hasoujikan, t_weborder_h.siharaihoho, " & vbCrLf
        sql = sql & "dbo.GetWebSyohin(t_weborder_h.orderno, t_weborder_h.orderdate) as syohin, " & vbCrLf
        sql = sql & "(SELECT SUM(CONVERT(numeric, t_weborder_d.tanka) * CONVERT(numeric, t_weborder_d.suryo)) " & vbCrLf
        sql = sql & "FROM t_weborder_d " & vbCrLf
        sql = sql & "WHERE t_weborder_h.orderno = t_weborder_d.orderno and  " & vbCrLf
        sql = sql & "t_weborder_h.orderdate = t_weborder_d.orderdate ) as syohin_gokei, " & vbCrLf
        sql = sql & "CONVERT(numeric, t_weborder_h.soryo) as soryo, CONVERT(numeric, t_weborder_h.daihiki) as daihiki, " & vbCrLf
        sql = sql & "CONVERT(numeric, t_weborder_h.goukeiamount) as goukeiamount, " & vbCrLf
        sql = sql & "t_weborder_h.biko, t_weborder_h.irainame as irainusi_name, t_weborder_h.iraitel as irainusi_tel, " & vbCrLf
        sql = sql & "t_weborder_h.iraizip as irainusi_zip, t_weborder_h.iraipref as irainusi_add1, " & vbCrLf
        sql = sql & "t_weborder_h.iraiadd1 as irainusi_add2, t_weborder_h.iraiadd2 as irainusi_add3, " & vbCrLf
        sql = sql & "t_weborder_h.iraiadd3 as irainusi_name2, t_weborder_h.todokename as todokesaki_name, " & vbCrLf
        sql = sql & "t_weborder_h.todoketel as todokesaki_tel, t_weborder_h.todokezip as todokesaki_zip, " & vbCrLf
        sql = sql & "t_weborder_h.todokepref as todokesaki_add1, t_weborder_h.todokeadd1 as todokesaki_add2, " & vbCrLf
        sql = sql & "t_weborder_h.todokeadd2 as todokesaki_add3, t_weborder_h.todokeadd3 as todokesaki_name2, " & vbCrLf
        sql = sql & "Buy.ucomment1 as comment1, Buy.ucomment2 as comment2, Buy.ucomment3 as comment3 FROM t_weborder_h, Buy " & vbCrLf
        sql = sql & "WHERE t_weborder_h.company_cd = Buy.company_cd and t_weborder_h.Denno = Buy.Denno and t_weborder_h.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf
        sql = sql & "Buy.company_cd = '" & ClsGloval.gs_company & "' and " & vbCrLf
        ' resno is inserted unquoted, so it must be numeric text.
        sql = sql & "Buy.Denno = " & resno & " and Buy.den_toroku_dt = '" & dendt.ToString("yyyy/MM/dd")
        sql = sql & "' "

        Dim ds As New DataSet
        If con Is Nothing Then
            If MySqlSelect(sql, ds, True) = False Then
                Exit Sub
            End If
        Else
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then
                Exit Sub
            End If
        End If

        Dim dr As DataRow
        Dim j As Long
        For Each dr In ds.Tables(0).Rows
            For j = 0 To arr_column.Count - 1
                ' Values CONVERTed to numeric arrive as Decimal and are formatted by column;
                ' everything else is plain ToString, where DBNull gives "".
                If dr(arr_column(CInt(j))).GetType.Name.ToString.ToLower = "decimal" Then
                    Select Case arr_column(CInt(j))
                        Case "Denno"
                            ' Receipt numbers are zero-padded to six digits: 123 becomes "000123".
                            arr_testrep(CInt(j)) = Convert.ToDecimal(dr(arr_column(CInt(j)))).ToString("000000")
                        Case "orderno"
                            arr_testrep(CInt(j)) = Convert.ToDecimal(dr(arr_column(CInt(j)))).ToString()
                        Case Else
                            ' Other amounts get thousands separators: 12345 becomes "12,345".
                            arr_testrep(CInt(j)) = Convert.ToDecimal(dr(arr_column(CInt(j)))).ToString("#,##0")
                    End Select
                Else
                    arr_testrep(CInt(j)) = dr(arr_column(CInt(j))).ToString
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Fills placeholders in a template body. A placeholder may carry extra text inside its
    ''' brackets, and that whole bracket is replaced with the value and the text, or dropped
    ''' entirely when the value is empty.
    ''' </summary>
    Private Function ue_replace(ByVal bun As String) As String
        Dim ret As String = bun
        Dim hit As Boolean
        Dim i As Integer
        Dim mc As MatchCollection
        Dim reg As Regex
        Dim m As Match
        Dim key As String
        Dim rep As String

        For i = 0 To arr_repchar.Count - 1
            ' For a placeholder 【X】 the pattern becomes 【[^】]*X[^【]*】, so 【No.X】 also matches.
            ' With value "12" that bracket becomes "No.12".
            reg = New Regex(arr_repchar(i).Insert(arr_repchar(i).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            mc = reg.Matches(ret)
            hit = False
            For Each m In mc
                While m.Success
                    key = arr_repchar(i).Replace("【", "").Replace("】", "")
                    ' Brackets are stripped from the result, so only the surrounding text and the
                    ' value remain.
                    rep = m.Value.Replace(key, arr_testrep(i)).Replace("【", "").Replace("】", "")
                    If arr_testrep(i) = "" Then
                        ret = ret.Replace(m.Value, "")
                    Else
                        ret = ret.Replace(m.Value, rep)
                    End If
                    m = m.NextMatch()
                End While
                hit = True
            Next
            ' Plain replacement only runs when the regex found nothing for this placeholder.
            If Not hit Then
                ret = ret.Replace(arr_repchar(i), arr_testrep(i))
            End If
        Next
        ' 【タブ】 is handled last and always becomes a tab character.
        ret = ret.Replace("【タブ】", vbTab)
        Return ret

    End Function
    ''' <summary>
    ''' Reads the placeholder definitions of kbn '5' and '9', excluding the 請求先 group. Each row
    ''' appends one placeholder, its source column and an empty value slot to the end of the three
    ''' lists, keeping them index-aligned.
    ''' </summary>
    Private Sub gettestArr()
        Dim ds As DataSet
        Dim sql As String = ""
        sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace, column_name FROM m_hinagata"
        sql = sql & " where kbn in ('5','9') and bunrui_name <> '請求先'"
        ds = New DataSet
        Dim dr As DataRow
        If MySqlSelect(sql, ds, True) = False Then
        Else
            For Each dr In ds.Tables(0).Rows
                arr_testrep.Add("")
                arr_repchar.Add(dr("replace_char").ToString)
                arr_column.Add(dr("column_name").ToString)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Returns a template's subject, body and mail address through ByRef arguments. If the query
    ''' fails or finds no row, the caller's values are left unchanged; with several rows, the last
    ''' one wins.
    ''' </summary>
    Private Sub ue_mail_query(ByVal id As String, ByRef kenmei As String, ByRef honbun As String, ByRef fromadd As String, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing)
        Dim ds As DataSet
        Dim sql As String = ""
        sql = "SELECT [kbn]"
        sql = sql & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd  FROM [t_mail_hinagata]"
        ' The id is quoted with its quotes doubled, since it comes straight from the grid cell.
        sql = sql & " Where id = '" & Replace(id, "'", "''") & "' ORDER BY ID"
        ds = New DataSet
        Dim dr As DataRow
        If con Is Nothing Then
            If MySqlSelect(sql, ds, True) = False Then
                Exit Sub
            End If
        Else
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then
                Exit Sub
            End If
        End If

        For Each dr In ds.Tables(0).Rows
            kenmei = dr("kenmei").ToString
            honbun = dr("honbun").ToString
            fromadd = dr("mailadd").ToString
        Next

    End Sub
  ''' <summary>
  ''' Checks every row and refreshes the count label.
  ''' </summary>
  Private Sub cb_on_Click(sender As System.Object, e As System.EventArgs) Handles cb_on.Click
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = True
        Next
        SetSelectKensu()

    End Sub
    ''' <summary>
    ''' Unchecks every row and refreshes the count label.
    ''' </summary>
    Private Sub cb_off_Click(sender As System.Object, e As System.EventArgs) Handles cb_off.Click
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = False
        Next
        SetSelectKensu()

    End Sub
    ''' <summary>
    ''' Shows "checked/total", so 3 checked out of 10 rows reads "3/10".
    ''' </summary>
    Private Sub SetSelectKensu()

        Dim i As Integer
        Dim count As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            If CBool(Me.fps_list.Cells(i, 0).Value) = True Then
                count = count + 1
            End If
        Next
        Me.lbl_kensu.Text = count.ToString & "/" & fps_list.RowCount.ToString

    End Sub


    'インターフェイスメソッド
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Exposes the shared ClsGloval object to the plugin host; its company code and season
            ' date drive the queries on this form.
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' The host replaces the shared ClsGloval here, so the values read afterwards by queries and by
    ''' Load come from the object it passes.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub


End Class
