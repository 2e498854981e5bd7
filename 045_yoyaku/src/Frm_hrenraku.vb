Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' Lists order lines by ship date (is_kbn "3", 発送完了) or planned ship date (is_kbn "2", 発送予定)
''' and sends each its template by mail, fax or TEL guidance, then records the contact flag in
''' Buy_detail (k… or y… columns).
''' </summary>
Public Class Frm_hrenraku
    Implements cls.If_plugin

    Public is_kbn As String = "3"

    Dim ListhinaCd As New List(Of String)
    Dim ListhinaName As New List(Of String)

    Dim FaxRenkeiFlg As String = "OFF"
    Dim dsIkkatu As New DsList

    Dim arr_testrep As New List(Of String)
    Dim arr_repchar As New List(Of String)
    Dim arr_column As New List(Of String)

    Private ReadOnly Property Pre() As String
        Get
            Return If(is_kbn = "2", "y", "k")
        End Get
    End Property

    Private Sub Frm_hrenraku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        If is_kbn = "2" Then
            Me.Text = "お客様連絡（発送予定連絡）"
            Label1.Text = "発送予定日:"
            fps_list.ColumnHeader.Cells(0, 5).Value = "発送予定日"
        End If

        dtp_ukes.Value = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season)
        dtp_ukee.Value = DateTime.Today.Date
        fps_list.RowCount = 0

        GetBunrui()

        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\template\template.xls") Then
                GetIniFile("FAX", "RENKEI", FaxRenkeiFlg)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetBunrui()
        'メールひな形を取得
        Dim ds As New DataSet
        Dim SQLStr As String = "SELECT [kbn], [id], [kenmei], [honbun], hinagata_name FROM [t_mail_hinagata] Where kbn = ? ORDER BY ID"
        If MySqlSelectParm(SQLStr, {"@kbn"}, {is_kbn}, ds, True) = False Then Exit Sub

        ListhinaCd.Add("")
        ListhinaName.Add("")
        For Each dr As DataRow In ds.Tables(0).Rows
            ListhinaCd.Add(BlankCheckValue(dr("id"), TypeS.Str).ToString)
            ListhinaName.Add(BlankCheckValue(dr("hinagata_name"), TypeS.Str).ToString)
        Next
        Dim ComboBoxHinagataCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboBoxHinagataCellType.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxHinagataCellType.ItemData = ListhinaCd.ToArray()
        ComboBoxHinagataCellType.Items = ListhinaName.ToArray()
        ComboBoxHinagataCellType.ListWidth = 250
        fps_list.Columns(17).CellType = ComboBoxHinagataCellType
    End Sub

    Private Sub SpreadSet()
        If txt_uketuke.Text <> "" AndAlso Not IsNumeric(txt_uketuke.Text) Then
            MessageBox.Show("受付番号は数値で入力してください。")
            Exit Sub
        End If

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub

        Dim prm As New List(Of String)
        Using cm As New OleDbCommand(CreateSQL(prm), cn)
            For i As Integer = 0 To prm.Count - 1
                cm.Parameters.AddWithValue("@p" & i.ToString, prm(i))
            Next
            cn.Open()
            Dim idxrow As Integer = 0
            Using dr As OleDbDataReader = cm.ExecuteReader
                fp_list.SuspendLayout()
                Cursor = Cursors.WaitCursor
                While dr.Read()
                    fps_list.AddRows(idxrow, 1)
                    fps_list.SetValue(idxrow, 0, dr.Item("renraku_flg").ToString = "1")

                    Dim conect As String = dr.Item("connect_type").ToString
                    If conect = "" Then conect = "1"
                    fps_list.SetValue(idxrow, 1, conect)
                    fps_list.SetValue(idxrow, 16, dr.Item("irai_id").ToString)
                    fps_list.SetValue(idxrow, 20, dr.Item("iraifax").ToString)
                    fps_list.SetValue(idxrow, 21, dr.Item("iraiemail").ToString)
                    fps_list.SetValue(idxrow, 22, dr.Item("iraitel").ToString)
                    fps_list.SetValue(idxrow, 2, dr.Item("irainame"))
                    fps_list.SetValue(idxrow, 3, dr.Item("todokename"))
                    fps_list.SetValue(idxrow, 4, GetOkyakusamaTelfax(conect, idxrow))
                    fps_list.SetValue(idxrow, 5, dr.Item("hiduke"))
                    fps_list.SetValue(idxrow, 7, dr.Item("row_no").ToString)
                    fps_list.SetValue(idxrow, 10, BlankCheckValue(dr.Item("comment1"), TypeS.Str))
                    fps_list.SetValue(idxrow, 11, BlankCheckValue(dr.Item("comment2"), TypeS.Str))
                    fps_list.SetValue(idxrow, 12, BlankCheckValue(dr.Item("comment3"), TypeS.Str))
                    fps_list.SetValue(idxrow, 13, dr.Item("company_cd"))
                    fps_list.SetValue(idxrow, 14, dr.Item("Denno"))
                    fps_list.SetValue(idxrow, 15, dr.Item("den_toroku_dt"))
                    If dr.Item("hina_id").ToString = "" Then
                        fps_list.SetValue(idxrow, 17, If(ListhinaCd.Count > 1, ListhinaCd(1), ""))
                    Else
                        fps_list.SetValue(idxrow, 17, dr.Item("hina_id").ToString)
                    End If
                    fps_list.SetValue(idxrow, 19, dr.Item("Denno"))
                    idxrow = idxrow + 1
                End While
            End Using
        End Using
        cn.Close()
        fp_list.ResumeLayout(True)
        SetSelectKensu()
        Cursor = Cursors.Default
    End Sub

    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 6  'コメント設定
                Dim fcoment As New Frm_comment
                fcoment.is_coment1 = Me.fps_list.Cells(e.Row, 10).Value
                fcoment.is_coment2 = Me.fps_list.Cells(e.Row, 11).Value
                fcoment.is_coment3 = Me.fps_list.Cells(e.Row, 12).Value
                If fcoment.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    fcoment.Dispose()
                    Exit Sub
                End If
                Me.fps_list.Cells(e.Row, 10).Value = fcoment.is_coment1
                Me.fps_list.Cells(e.Row, 11).Value = fcoment.is_coment2
                Me.fps_list.Cells(e.Row, 12).Value = fcoment.is_coment3

                Dim sql As String = "UPDATE Buy_detail SET " & Pre & "comment1 = ?, " & Pre & "comment2 = ?, " & Pre & "comment3 = ?" &
                    " Where company_cd = ? and Denno = ? and den_toroku_dt = ? and row_no = ?"
                ParmExecute(sql, {"@c1", "@c2", "@c3", "@com", "@denno", "@dt", "@row"},
                            {fcoment.is_coment1, fcoment.is_coment2, fcoment.is_coment3, ClsGloval.gs_company,
                             fps_list.Cells(e.Row, 14).Value.ToString, KeyDate(e.Row), fps_list.Cells(e.Row, 7).Value.ToString}, True)
                fcoment.Dispose()
            Case 18     '「送信内容確認」をクリック
                If Me.fps_list.Cells(e.Row, 17).Value.ToString = "" Then
                    MessageBox.Show("メールひな形が設定されていません")
                    Exit Sub
                End If
                gettestArr()

                Dim kenmei As String = "" '件名
                Dim honbun As String = ""
                Dim fromadd As String = ""
                ' The order matters. gettestArr builds the keys, getData fills the values,
                ' ue_mail_query loads the template, and ue_replace merges them. Changing the order
                ' leaves placeholders empty.
                getData(e.Row)
                ue_mail_query(Me.fps_list.Cells(e.Row, 17).Value, kenmei, honbun, fromadd)
                honbun = ue_replace(honbun)

                ' Only "0" gets the fax layout. Mail and TEL both show the plain text preview.
                If fps_list.Cells(e.Row, 1).Value = "0" Then 'fax
                    Dim ds As New DsList
                    SetFaxds(kenmei, honbun, ds, e.Row)
                    ' Declared as Object so either preview form can be assigned. Both are set
                    ' through the same late-bound property names.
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
            ' The checkbox column raises ButtonClicked, so the selected count is refreshed here.
            Case 0 '選択
                SetSelectKensu()

        End Select

    End Sub
    Private Sub fp_list_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        Dim telfax As String = ""
        ' When the contact method changes, the contact column is refreshed from the hidden
        ' columns.
        telfax = GetOkyakusamaTelfax(Me.fps_list.Cells(e.Row, 1).Value, e.Row)
        fps_list.Cells(e.Row, 4).Value = telfax

    End Sub
    Private Function CreateSQL(ByVal prm As List(Of String)) As String
        Dim strSql As String
        strSql = "SELECT Buy_detail.company_cd, Buy_detail.Denno, Buy_detail.den_toroku_dt, Buy_detail.row_no, "
        strSql = strSql & " isnull(Buy_detail." & Pre & "renraku_flg, '0') AS renraku_flg, Buy_detail." & Pre & "connect_type AS connect_type, "
        strSql = strSql & " Buy_detail." & Pre & "hina_id AS hina_id, Buy_detail." & Pre & "comment1 AS comment1, "
        strSql = strSql & " Buy_detail." & Pre & "comment2 AS comment2, Buy_detail." & Pre & "comment3 AS comment3, "
        strSql = strSql & " Buy_detail." & DateColumn() & " AS hiduke, Buy.Customer_id AS irai_id, Buy.Customer_name AS irainame, "
        strSql = strSql & " Buy_detail.Customer_name AS todokename, Customer.Customer_fax AS iraifax, "
        strSql = strSql & " Customer.Customer_email AS iraiemail, Customer.Customer_tel AS iraitel "
        strSql = strSql & " FROM Buy INNER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt "
        strSql = strSql & " LEFT JOIN Customer ON Customer.company_cd = Buy.company_cd and Customer.Customer_id = Buy.Customer_id "
        strSql = strSql & " Where Buy.company_cd = ? and Buy_detail." & DateColumn() & " between ? and ? "
        prm.Add(ClsGloval.gs_company)
        prm.Add(dtp_ukes.Value.ToString("yyyy/MM/dd"))
        prm.Add(dtp_ukee.Value.ToString("yyyy/MM/dd"))
        If txt_uketuke.Text <> "" Then
            strSql = strSql & " and Buy.Denno = ? "
            prm.Add(CLng(txt_uketuke.Text).ToString)
        End If
        If rb_misousin.Checked = True Then
            strSql = strSql & " and isnull(Buy_detail." & Pre & "renraku_flg, '0') = '0' "
        ElseIf rb_sousin.Checked = True Then
            strSql = strSql & " and Buy_detail." & Pre & "renraku_flg = '1' "
        End If
        strSql = strSql & " ORDER BY Buy_detail." & DateColumn() & ", Buy_detail.Denno, Buy_detail.row_no"
        Return strSql
    End Function

    Private Function DateColumn() As String
        Return If(is_kbn = "2", "yotei_dt", "hasou_dt")
    End Function

    Private Function KeyDate(ByVal row As Integer) As String
        Return CDate(fps_list.Cells(row, 15).Value).ToString("yyyy/MM/dd")
    End Function

    ''' <summary>
    ''' "0" reads the fax column 20 and "1" the e-mail column 21. Any other value, including "2",
    ''' reads the phone column 22.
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

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Me.fps_list.RowCount = 0
        Call SpreadSet()
    End Sub

    Private Sub cb_exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exec.Click
        ue_Update()
    End Sub

    Private Function ue_preupdate() As Boolean
        For i As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 0).Value = True AndAlso fps_list.Cells(i, 17).Value.ToString = "" Then
                MessageBox.Show((i + 1).ToString & "行目のメールひな形が設定されていません。")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub ue_Update()
        If ue_preupdate() = False Then Exit Sub

        dsIkkatu.FAXSOUHU.Rows.Clear()
        dsIkkatu.EnforceConstraints = False

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
            cn.Open()
        Catch ex As Exception
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        Dim frmp As New progressform
        frmp.Pgbar.Maximum = Math.Max(fps_list.RowCount - 1, 0)
        frmp.Pgbar.Minimum = 0
        frmp.is_syori = "データを送信中..."
        frmp.Show()
        frmp.Refresh()

        Dim i As Integer
        Dim tx As OleDbTransaction = cn.BeginTransaction
        Try
            For i = 0 To fps_list.RowCount - 1
                If rb_misousin.Checked = True Then
                    Dim sql As String = "UPDATE Buy_detail SET " & Pre & "renraku_flg = ?, " & Pre & "comment1 = ?, " & Pre & "comment2 = ?, " & Pre & "comment3 = ?"
                    Dim names As New List(Of String)({"@flg", "@c1", "@c2", "@c3"})
                    Dim vals As New List(Of String)({If(fps_list.Cells(i, 0).Value = True, "1", "0"), EscNull(fps_list.Cells(i, 10).Value),
                                                     EscNull(fps_list.Cells(i, 11).Value), EscNull(fps_list.Cells(i, 12).Value)})
                    If fps_list.Cells(i, 0).Value = True Then
                        sql = sql & ", " & Pre & "connect_type = ?, " & Pre & "hina_id = ?"
                        names.AddRange({"@type", "@hina"})
                        vals.AddRange({fps_list.Cells(i, 1).Value.ToString, fps_list.Cells(i, 17).Value.ToString})
                    End If
                    sql = sql & " Where company_cd = ? and Denno = ? and den_toroku_dt = ? and row_no = ?"
                    names.AddRange({"@com", "@denno", "@dt", "@row"})
                    vals.AddRange({ClsGloval.gs_company, fps_list.Cells(i, 14).Value.ToString, KeyDate(i), fps_list.Cells(i, 7).Value.ToString})
                    If ParmExecuteTranSaction(sql, names.ToArray, vals.ToArray, cn, tx, True) = False Then
                        tx.Rollback()
                        cn.Close()
                        frmp.Close()
                        frmp.Dispose()
                        MessageBox.Show("送信に失敗しました。")
                        Exit Sub
                    End If
                End If

                If fps_list.Cells(i, 0).Value = True Then
                    gettestArr()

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
                        getData(i, cn, tx)
                        ue_mail_query(Me.fps_list.Cells(i, 17).Value, kenmei, honbun, fromadd, cn, tx)
                        honbun = ue_replace(honbun)

                        SetFaxds(kenmei, honbun, ds, i)

                        If FaxRenkeiFlg = "ON" Then

                            dsIkkatu.FAXSOUHU.ImportRow(ds.FAXSOUHU.Rows(0))
                        Else
                            Dim clsac As Object = New Object
                            'レポートデータソースをセットする
                            If My.Computer.FileSystem.FileExists("DMF.dll") Then
                                clsac = New yoyaku.crp_faxdm
                            Else
                                clsac = New yoyaku.crp_fax
                            End If
                            clsac.SetDataSource(ds)

                            clsac.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                            ' Prints one copy, uncollated. Start and end page 0 mean all pages.
                            clsac.PrintToPrinter(1, False, 0, 0)
                            clsac.Dispose()

                        End If

                        ' When the template has an address, a copy of the fax text is mailed
                        ' there. The subject carries the customer name and the template subject.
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

                        Dim tel_tantou As String = "" '件名
                        Dim tel_honbun As String = ""
                        Dim mainad As String = ""
                        getData(i, cn, tx)
                        ue_mail_query(Me.fps_list.Cells(i, 17).Value, tel_tantou, tel_honbun, mainad, cn, tx)
                        tel_honbun = ue_replace(tel_honbun)
                        Dim clsml As New Cls_mail
                        ' For TEL, nothing goes to the customer. The guidance text is mailed to
                        ' the template's address.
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

                frmp.Pgbar.Value = i
            Next
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            frmp.Close()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cn.State = 1 Then cn.Close()
        End Try
        cn.Dispose()
        frmp.Close()
        frmp.Dispose()

        If FaxRenkeiFlg = "ON" AndAlso dsIkkatu.FAXSOUHU.Rows.Count > 0 Then
            Dim fprev As New FrmFaxPreview
            fprev.ds_fax = dsIkkatu
            fprev.ikkatuflg = True
            fprev.ShowDialog()
            fprev.Dispose()
        End If

        sWaitTime(1000, "送信完了")
        fps_list.RowCount = 0
        Call SpreadSet()
    End Sub

    Private Function EscNull(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString
    End Function

    ''' <summary>
    ''' If the company lookup fails, no row is added and ds.FAXSOUHU stays empty.
    ''' </summary>
    Private Sub SetFaxds(ByVal kenmei As String, ByVal honbun As String, ByVal ds As DsList, ByVal row As Long)
        Dim cls_cmp As New cls.Cls_company
        If cls_cmp.SearchKey(ClsGloval.gs_company) = False Then
            Exit Sub
        End If

        Dim dr As DataRow
        dr = ds.FAXSOUHU.NewRow()

        dr("KENMEI") = kenmei

        dr("HONBUN") = honbun

        ' The customer name gets the honorific 様 appended for the fax header.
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
    Private Function ue_sendmail(ByVal row As Integer, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        Dim tantou As String = ""
        Dim honbun As String = ""
        Dim mainad As String = ""
        getData(row, con, tx)
        ue_mail_query(Me.fps_list.Cells(row, 17).Value, tantou, honbun, mainad, con, tx)

        Dim clsml As New Cls_mail
        If clsml.SendMail(mainad, Me.fps_list.Cells(row, 4).Value, tantou, ue_replace(honbun), "", False, False) = False Then
            MessageBox.Show("送信に失敗しました。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills arr_testrep from the line's v_hassou_renraku row. The 発送予定 placeholders (kbn 2) name
    ''' the product columns without the number and read the y… comments.
    ''' </summary>
    Private Sub getData(ByVal row As Integer, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing)
        For i As Integer = 0 To arr_testrep.Count - 1
            arr_testrep(i) = ""
        Next

        Dim sql As String = "SELECT v_hassou_renraku.*, syohin_name1 AS syohinname, syohin_name2 AS syohinname2, syohin_name3 AS syohinname3, " &
            "Syohin_su1 AS syohin_su, kibodt AS kibo_dt FROM v_hassou_renraku " &
            "WHERE company_cd = ? and Denno = ? and uketuke_dt = ? and row_no = ?"
        Dim ds As New DataSet
        Dim prm() As String = {ClsGloval.gs_company, fps_list.Cells(row, 14).Value.ToString, KeyDate(row), fps_list.Cells(row, 7).Value.ToString}
        If con Is Nothing Then
            If MySqlSelectParm(sql, {"@com", "@denno", "@dt", "@row"}, prm, ds, True) = False Then Exit Sub
        Else
            Dim cmd As New OleDbCommand(sql, con, tx)
            For i As Integer = 0 To prm.Length - 1
                cmd.Parameters.AddWithValue("@p" & i.ToString, prm(i))
            Next
            Call New OleDbDataAdapter(cmd).Fill(ds)
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            For j As Integer = 0 To arr_column.Count - 1
                Dim col As String = arr_column(j)
                If is_kbn = "2" AndAlso col.StartsWith("comment") Then col = "y" & col
                If Not dr.Table.Columns.Contains(col) Then Continue For
                If dr(col).GetType.Name.ToString.ToLower = "decimal" Then
                    If col = "Denno" Then
                        arr_testrep(j) = Convert.ToDecimal(dr(col)).ToString("000000")
                    Else
                        arr_testrep(j) = Convert.ToDecimal(dr(col)).ToString("#,##0")
                    End If
                Else
                    arr_testrep(j) = dr(col).ToString
                End If
            Next
        Next
    End Sub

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
            ' For a key such as 【品名】 the pattern becomes 【[^】]*品名[^【]*】, so a block like 【商品:品名】
            ' matches along with any label text around the key. The insert at Length-1 must run
            ' before the insert at 1, or the second position would shift.
            reg = New Regex(arr_repchar(i).Insert(arr_repchar(i).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            mc = reg.Matches(ret)
            hit = False
            For Each m In mc
                While m.Success
                    key = arr_repchar(i).Replace("【", "").Replace("】", "")
                    ' Only the key inside the block is replaced. The brackets are then stripped so
                    ' the label text stays in the message.
                    rep = m.Value.Replace(key, arr_testrep(i)).Replace("【", "").Replace("】", "")
                    ' An empty value deletes the whole bracketed block, label text included. With
                    ' 品名 = "りんご", 【商品:品名】 becomes 商品:りんご; with 品名 = "" it becomes nothing.
                    If arr_testrep(i) = "" Then
                        ret = ret.Replace(m.Value, "")
                    Else
                        ret = ret.Replace(m.Value, rep)
                    End If
                    m = m.NextMatch()
                End While
                hit = True
            Next
            If Not hit Then
                ret = ret.Replace(arr_repchar(i), arr_testrep(i))
            End If
        Next
        ' Runs after all placeholders are done, so 【タブ】 is turned into a tab character in the
        ' final text.
        ret = ret.Replace("【タブ】", vbTab)
        Return ret

    End Function
    Private Sub gettestArr()
        arr_testrep.Clear()
        arr_repchar.Clear()
        arr_column.Clear()
        Dim ds As New DataSet
        Dim sql As String = "SELECT ID, button_name, replace_char, bunrui_name, test_replace, column_name FROM m_hinagata where kbn in (?, '9')"
        If MySqlSelectParm(sql, {"@kbn"}, {is_kbn}, ds, True) = False Then Exit Sub
        For Each dr As DataRow In ds.Tables(0).Rows
            arr_testrep.Add("")
            arr_repchar.Add(dr("replace_char").ToString)
            arr_column.Add(dr("column_name").ToString)
        Next
    End Sub

    Private Sub ue_mail_query(ByVal id As String, ByRef kenmei As String, ByRef honbun As String, ByRef fromadd As String, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing)
        Dim sql As String = "SELECT kenmei, honbun, isnull(emailadd,'') mailadd FROM t_mail_hinagata Where id = ?"
        Dim ds As New DataSet
        If con Is Nothing Then
            If MySqlSelectParm(sql, {"@id"}, {id}, ds, True) = False Then Exit Sub
        Else
            Dim cmd As New OleDbCommand(sql, con, tx)
            cmd.Parameters.AddWithValue("@id", id)
            Call New OleDbDataAdapter(cmd).Fill(ds)
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            kenmei = dr("kenmei").ToString
            honbun = dr("honbun").ToString
            fromadd = dr("mailadd").ToString
        Next
    End Sub

  Private Sub cb_on_Click(sender As System.Object, e As System.EventArgs) Handles cb_on.Click
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = True
        Next
        SetSelectKensu()

    End Sub
    Private Sub cb_off_Click(sender As System.Object, e As System.EventArgs) Handles cb_off.Click
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = False
        Next
        SetSelectKensu()

    End Sub
    Private Sub SetSelectKensu()

        Dim i As Integer
        Dim count As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            ' CBool treats an empty cell as False, so a row with no value counts as unselected.
            If CBool(Me.fps_list.Cells(i, 0).Value) = True Then
                count = count + 1
            End If
        Next
        Me.lbl_kensu.Text = count.ToString & "/" & fps_list.RowCount.ToString

    End Sub


    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

End Class
