Imports cls.Cls_GlovalValiable
Imports GrapeCity.Win.MultiRow
Imports ExTextBoxs
Imports System.Net
Imports cmn

''' <summary>
''' Implements cls.If_plugin so a host can pass ClsGloval in through SetValue and read it back
''' through GetValue; after the form closes the host reads ib_rt and, when it is True, il_denno,
''' idt_uke and il_row.
''' </summary>
Public Class Frm_tuiseki_itiran
    Implements cls.If_plugin

    '
    ' 追跡一覧画面
    '

    Private TekiyoList As New List(Of String)
    ''' <summary>
    ''' TekiyoList and DentypeList hold the codes behind cbo_tekiyo and cbo_dentype at the same
    ''' index as the visible item, with an empty string at index 0 meaning no filter; ue_query reads
    ''' a code by the combo's index, so the two must never get out of step.
    ''' </summary>
    Private DentypeList As New List(Of String)
    ''' <summary>
    ''' is_custkbn selects the party for the extra filter: "1" adds none, "2" matches Buy columns,
    ''' "3" matches Buy_detail columns, "4" matches Customer rows through Buy.seikyu_cd; the four
    ''' party radio buttons set it.
    ''' </summary>
    Private is_custkbn As String = "1"          '抽出区分
    ''' <summary>
    ''' is_conkbn is the digit after "rb" in the checked condition button's name (rb1 to rb9) and
    ''' picks the filter branch in ue_query; it stays Nothing until a condition button is chosen.
    ''' </summary>
    Private is_conkbn As String
    ''' <summary>
    ''' Both colors are filled by cmnModule.GetSelectionColor in Load and then applied directly as
    ''' the grid's selection colors.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color               '選択色退避
    Private gs_selectbackcolor As Color = New Color               '選択色退避

    ''' <summary>
    ''' il_denno, idt_uke and il_row are set from the clicked row by fp_list_ButtonClicked just
    ''' before the form closes with ib_rt True; they carry no meaning when ib_rt is False.
    ''' </summary>
    Public il_denno As Long
    Public idt_uke As Date
    Public il_row As Long

    '20141021
    Private ds As DataSet

    ''' <summary>
    ''' ib_rt tells the caller whether the form closed by a row button (True) or by cb_close
    ''' (False).
    ''' </summary>
    Public ib_rt As Boolean = False

    '
    '表示項目
    '
    Dim tags() As String
    ''' <summary>
    ''' tags, wid and vis are the comma-split saved header texts, widths and visibility flags,
    ''' aligned by index; tags also enables the header context menu in fp_list_CellClick once it is
    ''' filled.
    ''' </summary>
    Dim wid() As String
    Dim vis() As String


    '
    ' フォームのクロージングイベント
    '
    Private Sub Frm_tuiseki_itiran_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        '終了時終了時の列幅、表示非表示を保存
        ColumnConditionSave()
        ' Unhooked here because the network event source outlives the form; a handler left
        ' attached would keep this closed form referenced and run against its controls.
        RemoveHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf Network_NetworkAvailabilityChanged

    End Sub

    Private Sub Frm_tuiseki_itiran_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The zoom flag from the shared ClsGloval decides whether GcResize1 may rescale the form's
        ' controls.
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        'デフォルト値
        WindowState = FormWindowState.Maximized
        'システム選択色の退避
        cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        '選択エリアの色を変更　ActiveCellのSelectionやめて直接指定
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'KeyPressイベント追加
        Dim con As Object
        ' Enter inside the date group moves to the next control (conKeyPress); Enter in the party
        ' group and condition panel jumps toward the search button (SetSearchButton); condition
        ' radio buttons swap the visible input when toggled.
        For Each con In gb_hiduke.Controls
            ' Controls are matched by their runtime type name, so a control of a type with another
            ' name gets no handler.
            Select Case con.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(con, TextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(con, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "Button"
                    AddHandler CType(con, Button).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each con In gb_custkbn.Controls
            AddHandler CType(con, RadioButton).KeyPress, AddressOf SetSearchButton
        Next
        For Each con In pnl_joken.Controls
            Select Case con.GetType.Name
                Case "ComboBox"
                    AddHandler CType(con, ComboBox).KeyPress, AddressOf SetSearchButton
                Case "ExTextBox"
                    AddHandler CType(con, TextBox).KeyPress, AddressOf SetSearchButton
                Case "RadioButton"
                    AddHandler CType(con, RadioButton).CheckedChanged, AddressOf RbCheckedChange
            End Select
        Next

        ' Restores saved widths and visibility before InitialSetup, which afterwards forces
        ' columns 16 and 17 hidden whatever the saved settings say.
        ColumnConditionSet()


        '初期処理
        InitialSetup()

        'クエリー
        ue_query()

        ' Built after the first query from the header texts of columns 1 to 13, so each item's
        ' check mirrors the visibility restored above.
        CreateHeader()


        ' The button is shown only when a network is present and the test request answers; with a
        ' network but no answer its visibility is left as the designer set it.
        If My.Computer.Network.IsAvailable Then
            If IsInternetConnected() Then
                cb_tuiseki.Visible = True
            End If
        Else
            cb_tuiseki.Visible = False
        End If

        AddHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf Network_NetworkAvailabilityChanged

    End Sub

    ''' <summary>
    ''' Applies the same visibility rule as Load whenever network availability changes.
    ''' </summary>
    Private Sub Network_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs)
        If e.IsNetworkAvailable Then
            If IsInternetConnected() Then
                cb_tuiseki.Visible = True
            End If
        Else
            cb_tuiseki.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sends a HEAD request to a fixed external address and returns True when GetResponse succeeds;
    ''' any exception, such as an HTTP error status, a name lookup failure or a timeout, yields
    ''' False. The call runs synchronously, so Load waits until the request finishes.
    ''' </summary>
    Public Shared Function IsInternetConnected() As Boolean
        Dim url As String = "http://www.yahoo.com"

        Dim req As HttpWebRequest = Nothing
        Dim resp As HttpWebResponse = Nothing

        Try
            req = CType(WebRequest.Create(url), HttpWebRequest)
            req.Method = "HEAD"
            resp = CType(req.GetResponse(), HttpWebResponse)
            Console.WriteLine(CInt(resp.StatusCode))
            Return True
        Catch
            Return False
        Finally
            ' The response is closed in Finally so its connection is released on both the success
            ' and the failure path.
            If resp IsNot Nothing Then
                resp.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Creates one checkable menu item for each header of columns 1 to 13 and adds them to
    ''' cms_header; column 0, which holds the row button, gets no item.
    ''' </summary>
    Private Sub CreateHeader()
        Dim addToMenuStrip As New List(Of ToolStripMenuItem)

        For i = 1 To 13

            Dim menuItem As New ToolStripMenuItem()
            menuItem.Text = fps_list.ColumnHeader.Cells(0, i).Text


            ' A failure reading a column's visibility leaves that item unchecked instead of
            ' stopping the loop.
            Try
                If fps_list.Columns(i).Visible Then
                    menuItem.Checked = True
                Else
                    menuItem.Checked = False
                End If
            Catch ex As Exception
            End Try

            AddHandler menuItem.Click, AddressOf ToolStrip_Click
            addToMenuStrip.Add(menuItem)
        Next

        cms_header.Items.AddRange(addToMenuStrip.ToArray)


    End Sub

    ''' <summary>
    ''' Flips the clicked item's check, then sets Visible on every column whose header text equals
    ''' the item's text, so columns sharing a header text toggle together. The inner loop runs once
    ''' for each entry in tags with the same result every pass, and tags must not be Nothing.
    ''' </summary>
    Private Sub ToolStrip_Click(ByVal sender As Object, ByVal e As EventArgs)
        CType(sender, ToolStripMenuItem).Checked = Not CType(sender, ToolStripMenuItem).Checked

        '可視状態を変更する
        For i = 0 To tags.Length - 1

            For j = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, j).Text = CType(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(j).Visible = CType(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' 列状況復元
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ColumnConditionSet()
        ' Matches each saved name against the header texts, so a saved name with no matching
        ' header is ignored. wid(i) and vis(i) are converted implicitly from strings such as "120"
        ' and "True". A missing entry or an unconvertible value throws and is swallowed, ending
        ' the restore at that point with the earlier columns already changed.
        Try

            tags = Split(My.Settings.tagname_tuiseki, ",")
            wid = Split(My.Settings.columnwidth_tuiseki, ",")
            vis = Split(My.Settings.visikbn_tuiseki, ",")

            '列幅
            For i = 0 To tags.Length - 1

                For j = 0 To fps_list.ColumnCount - 1

                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then

                        '現在のタグ名
                        If fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i) Then

                            '列幅
                            fps_list.Columns(j).Width = wid(i)
                            '表示・非表示

                            fps_list.Columns(j).Visible = vis(i)
                        End If

                    End If
                Next
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' 列状況保存
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ColumnConditionSave()
        ' Saves header text, width and visibility for every column that has header text, as three
        ' comma-joined strings in the same order for ColumnConditionSet to split again. A header
        ' text containing a comma would shift that alignment. Errors are swallowed so closing
        ' never stops on a save failure.
        Try

            Dim tagname As New List(Of String)
            Dim columnwidth As New List(Of String)
            Dim visikbn As New List(Of String)

            For j = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    tagname.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString)
                    columnwidth.Add(CStr(fps_list.Columns(j).Width))
                    visikbn.Add(fps_list.Columns(j).Visible.ToString)
                End If
            Next

            My.Settings.tagname_tuiseki = Join(tagname.ToArray, ",")
            My.Settings.columnwidth_tuiseki = Join(columnwidth.ToArray, ",")
            My.Settings.visikbn_tuiseki = Join(visikbn.ToArray, ",")
            ' Save writes the settings so the next Load restores this layout.
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On Enter (Chr 13), moves focus forward in tab order, entering nested containers and wrapping
    ''' at the end, then selects the new control's text so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            Dim bl As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
            End Select

        End If
    End Sub
    '
    'エンターでの検索ボタンフォーカス
    '
    Private Sub SetSearchButton(sender As Object, e As KeyPressEventArgs)
        ' Enter from the condition start date goes to the end date; from any other hooked control
        ' it focuses cb_search.
        If e.KeyChar = Chr(13) Then

            Select Case Me.ActiveControl.Name
                Case "dtp_hidukes"
                    dtp_hidukee.Select()
                Case Else
                    cb_search.Select()
            End Select

        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' ib_rt False tells the caller that no row was chosen.
        ib_rt = False
        Me.Close()
    End Sub

    '
    ' 抽出者リスト印刷
    '
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click


        ' Printing uses the rows already in the grid, not a new query.
        ue_print()


    End Sub

    '
    ' クエリー
    ' 
    Public Sub ue_query()
        ' Builds one SELECT limited to the current company and a registration date range, appends
        ' at most one extra condition, and fills the grid. Every validation failure shows a
        ' message, focuses the bad input and returns before the grid is cleared, so the previous
        ' result stays on screen.
        Dim ls_where As String = ""
        Dim sql1 As String
        Dim sql2 As String
        Dim dt1, dt2 As Date
        Dim dtE, dtS As Date
        Dim ls As String


        sql1 = "SELECT Print_status.Kanri_no, Print_status.Denno, Print_status.Den_toiawase,print_status.kakunin_dt,print_status.haitatu_status, " & vbNewLine
        sql1 &= "Print_status.den_toroku_dt, Print_status.print_dt, Print_status.row_no, Print_status.jikko_dt, " & vbNewLine
        sql1 &= "Buy.Customer_name as irai_name, Buy.Customer_tel as irai_tel, dentype.dentype, dentype.gyosya_cd, " & vbNewLine
        sql1 &= "Buy_detail.Customer_name as todoke_name, Buy_detail.Customer_tel as todoke_tel, " & vbNewLine
        sql1 &= "Buy_detail.syohin_name1, DenType.denname, Buy_detail.haitatsu_kibo_dt, Buy_detail.hasou_dt, " & vbNewLine
        sql1 &= " buy_detail.syohin_su1, buy_detail.syohin_name2, buy_detail.syohin_su2, buy_detail.syohin_name3, buy_detail.syohin_su3 , " & vbNewLine
        sql1 &= "Buy_detail.sort_no, m_company.company_name "
        sql1 &= "FROM m_company, Buy, Print_status, " & vbNewLine

        ' DenType is outer-joined so detail rows without a matching type still appear. Detail,
        ' header and print status rows pair only when Denno, den_toroku_dt and company_cd match,
        ' with row_no also matching for print status.
        sql1 &= "Buy_detail left outer join DenType on Buy_detail.company_cd = DenType.company_cd and " & vbNewLine
        sql1 &= "Buy_detail.dentype = DenType.dentype " & vbNewLine
        sql1 &= "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbNewLine
        sql1 &= "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbNewLine
        sql1 &= "( Buy_detail.company_cd = Buy.company_cd ) and " & vbNewLine

        sql1 &= "( Print_status.Denno = Buy_detail.Denno ) and " & vbNewLine
        sql1 &= "( Print_status.den_toroku_dt = Buy_detail.den_toroku_dt ) and " & vbNewLine
        sql1 &= "( Print_status.row_no = Buy_detail.row_no ) and  " & vbNewLine
        sql1 &= "( Print_status.company_cd = Buy_detail.company_cd ) and  " & vbNewLine
        sql1 &= "( Buy.company_cd = '" & ClsGloval.gs_company & "' ) and " & vbNewLine
        sql1 &= "( m_company.company_cd = '" & ClsGloval.gs_company & "' ) " & vbNewLine
        ' sql2 is built apart from sql1 because the extra condition has to land between the WHERE
        ' clause and ORDER BY.
        sql2 = "ORDER BY Buy_detail.dentype, Buy.Customer_kana, Buy_detail.Customer_kana, "
        sql2 &= "Print_status.print_dt, Print_status.Kanri_no, Print_status.Denno, Print_status.row_no "


        ' Month mode: the start is day 1 of mtb_ms in year mtb_y. The end month may be earlier
        ' than the start month, for example start 11 and end 02; in that case dt_me moves to the
        ' next year before cmn.calcCommon.GetMatujitu fills dt2.
        If rb_dt1.Checked = True Then
            Try
                dt1 = Date.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
            Try
                Dim dt_me As Date = Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < dt1 Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, dt2)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
            Try
                ' Only the day of dt2 is kept; it is combined with the entered year and end month.
                ' A combination that does not parse ends the query with the date message.
                dt2 = Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/" & dt2.Day.ToString)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else

            Try
                ' Range mode takes both picker texts as entered; an end earlier than the start
                ' simply returns no rows.
                dt1 = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Exit Sub
            End Try

            Try
                dt2 = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Exit Sub
            End Try

        End If

        ' Both bounds use the default Date.ToString, so the text follows the current culture's
        ' date format.
        sql1 &= "and ( Buy.den_toroku_dt between '" & dt1.ToString & "' and '" & dt2.ToString & "' ) "

        '抽出条件
        If is_custkbn <> "1" Then
            ' is_custkbn "1" adds nothing. Otherwise the branch comes from is_conkbn; typed single
            ' quotes are doubled before they go into LIKE patterns, and an empty value adds no
            ' condition.
            Select Case is_conkbn
                Case "1" '共通上段
                    ls = txt_sitei.Text.Replace("'", "''")
                    If ls <> "" Then
                        ' Requester matches Buy's own name columns, recipient matches
                        ' Buy_detail's, and any other party matches Customer rows of the same
                        ' company whose ids appear in Buy.seikyu_cd.
                        Select Case is_custkbn
                            Case "2"
                                ls_where = "and ( ( Buy.Customer_name like '%" & ls & "%') OR "
                                ls_where &= "( Buy.Customer_name2 like '%" & ls & "%') ) "

                            Case "3"
                                ls_where = "and ( ( Buy_detail.Customer_name like '%" & ls & "%') OR "
                                ls_where &= "( Buy_detail.Customer_name2 like '%" & ls & "%') ) "
                            Case Else
                                ls_where = "and Buy.seikyu_cd in "
                                ls_where &= "(SELECT Customer.Customer_id FROM Customer "
                                ls_where &= "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and "
                                ls_where &= "( Customer.Customer_name like '%" & ls & "%' OR "
                                ls_where &= "Customer.Customer_name2 like '%" & ls & "%' ) ) "
                        End Select

                    End If
                Case "2" '共通中段
                    ls = txt_sitei.Text.Replace("'", "''")
                    If ls <> "" Then
                        Select Case is_custkbn
                            Case "2"
                                ' The three address columns are concatenated, so a term that spans
                                ' two of them still matches.
                                ls_where = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3"
                                ls_where &= " like '%" & ls & "%') "
                            Case "3"
                                ls_where = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3"
                                ls_where &= " like '%" & ls & "%') "
                            Case Else
                                ls_where = "and Buy.seikyu_cd in "
                                ls_where &= "(  SELECT Customer.Customer_id FROM Customer "
                                ls_where &= "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and "
                                ls_where &= "Customer_add1 + Customer_add2 + Customer_add3 like '%" & ls & "%') "
                        End Select


                    End If
                Case "3" '共通下段
                    ' Index 0 of DentypeList is the blank entry, so the blank combo choice adds no
                    ' filter; only the recipient party may filter by type.
                    ls = DentypeList(cbo_dentype.SelectedIndex)
                    If ls <> "" Then
                        If is_custkbn = "2" Then
                            MessageBox.Show("依頼主では指定できません。")
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            ls_where = "and ( Buy_detail.dentype = '" & ls & "' ) "
                        Else
                            MessageBox.Show("請求先では指定できません。")
                            Exit Sub
                        End If
                    End If
                Case "4" '摘要
                    ' If the typed text exactly matches an item, that item's code from TekiyoList
                    ' is used; otherwise the typed text itself is matched against tekiyo_cd. For
                    ' example, choosing the second non-blank name uses TekiyoList(2).
                    Dim li_tekiyo As Integer = cbo_tekiyo.FindStringExact(cbo_tekiyo.Text)
                    ls = If(li_tekiyo >= 0, TekiyoList(li_tekiyo), cbo_tekiyo.Text).Replace("'", "''")

                    If ls <> "" Then
                        If is_custkbn = "2" Then
                            MessageBox.Show("依頼主では指定できません。")
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            ls_where = "and ( Buy_detail.tekiyo_cd like '%" & ls & "%') "
                        Else
                            MessageBox.Show("請求先では指定できません。")
                            Exit Sub
                        End If
                    End If
                Case "5" 'かな
                    ls = txt_sitei.Text.Replace("'", "''")
                    If ls <> "" Then
                        If is_custkbn = "2" Then
                            ls_where = "and ( buy.Customer_kana like '%" & ls & "%') "
                        ElseIf is_custkbn = "3" Then
                            ls_where = "and ( Buy_detail.Customer_kana like '%" & ls & "%') "
                        Else
                            ls_where = "and Buy.seikyu_cd in "
                            ls_where &= "(  SELECT Customer.Customer_id FROM Customer "
                            ls_where &= "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and "
                            ls_where &= "Customer_kana like '%" & ls & "%') "
                        End If
                    End If
                Case "6" '電話番号
                    ls = txt_sitei.Text.Replace("'", "''")
                    ' Hyphens are removed from the input here and from the stored numbers by
                    ' replace() in SQL, so "03-12" and "0312" both find a stored "03-1234-5678".
                    ls = ls.Replace("-", "")
                    If ls <> "" Then
                        If is_custkbn = "2" Then
                            ls_where = "and ( (replace( Buy.Customer_tel, '-','' ) like '%" & ls & "%') or "
                            ls_where &= "( replace(Buy.Customer_keitai, '-','' ) like '%" & ls & "%') or "
                            ls_where &= "( replace(Buy.Customer_tel2, '-','' ) like '%" & ls & "%') ) "
                        ElseIf is_custkbn = "3" Then
                            ls_where = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%" & ls & "%') or "
                            ls_where &= "( replace( Buy_detail.Customer_keitai, '-','' ) like '%" & ls & "%') or "
                            ls_where &= "( replace(Buy_detail.Customer_tel2, '-','' ) like '%" & ls & "%') ) "
                        Else
                            ls_where = "and Buy.seikyu_cd in "
                            ls_where &= "(  SELECT Customer.Customer_id FROM Customer "
                            ls_where &= "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and "
                            ls_where &= "( replace(Customer_tel,'-','') like '%" & ls & "%' or "
                            ls_where &= "replace( Customer_keitai,'-','' ) like '%" & ls & "%' or "
                            ls_where &= "replace( Customer_tel2,'-','' ) like '%" & ls & "%' ) ) "
                        End If
                    End If

                Case "7" '配達希望日
                    ' An empty start becomes a fixed early date and an empty end becomes today,
                    ' which leaves the range open at the blank side.
                    If dtp_hidukes.Text = "" Then
                        dtS = Date.Parse("1900/01/01")
                    Else
                        Try
                            dtS = Convert.ToDateTime(dtp_hidukes.Text)
                        Catch ex As Exception
                            MessageBox.Show("配達希望日の指定が間違っています。")
                            dtp_hidukes.Focus()
                            Exit Sub
                        End Try
                    End If
                    If dtp_hidukee.Text = "" Then
                        dtE = Date.Today.Date
                    Else
                        Try
                            dtE = Convert.ToDateTime(dtp_hidukee.Text)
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
                        ' These bounds are formatted as yyyy/MM/dd, unlike the culture-formatted
                        ' registration range.
                        ls_where = "and ( Buy_detail.haitatsu_kibo_dt between '" & dtS.ToString("yyyy/MM/dd") & "'" & " and  '" &
                                    dtE.ToString("yyyy/MM/dd") & "'" & " ) "
                    Else
                        MessageBox.Show("請求先では指定できません。")
                        Exit Sub
                    End If
                Case "8" '注文メモ
                    ls = txt_sitei.Text.Replace("'", "''")
                    If ls <> "" Then
                        ' Order notes (buy.biko) can be searched only for the requester party.
                        If is_custkbn = "2" Then
                            ls_where = "and ( buy.biko like '%" & ls & "%') "
                        ElseIf is_custkbn = "3" Then
                            MessageBox.Show("届け先では指定できません。")
                            Exit Sub
                        Else
                            MessageBox.Show("請求先では指定できません。")
                            Exit Sub
                        End If

                    End If

                Case "9" '発送予定日
                    ' Same bound rules as the delivery-request branch, applied to
                    ' Buy_detail.yotei_dt.
                    If dtp_hidukes.Text = "" Then
                        dtS = Date.Parse("1900/01/01")
                    Else
                        Try
                            dtS = Convert.ToDateTime(dtp_hidukes.Text)
                        Catch ex As Exception
                            MessageBox.Show("発送予定日の指定が間違っています。")
                            dtp_hidukes.Focus()
                            Exit Sub
                        End Try
                    End If
                    If dtp_hidukee.Text = "" Then
                        dtE = Date.Today.Date
                    Else
                        Try
                            dtE = Convert.ToDateTime(dtp_hidukee.Text)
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
                        ls_where = "and ( Buy_detail.yotei_dt between '" & dtS.ToString("yyyy/MM/dd") & "'" & " and  '" &
                                    dtE.ToString("yyyy/MM/dd") & "'" & " ) "
                    Else
                        MessageBox.Show("請求先では指定できません。")
                        Exit Sub
                    End If
            End Select

        End If
        ' ls_where is empty when no condition applies, so this only adds ORDER BY.
        sql1 &= ls_where & sql2

        Dim SQLConnection1 As New System.Data.OleDb.OleDbConnection
        ' If MSSSqlConnect reports False, the query ends with the grid unchanged.
        If cmn.modMSSSql.MSSSqlConnect(SQLConnection1, True) = False Then
            Exit Sub
        End If

        Using sqlComm As New System.Data.OleDb.OleDbCommand()
            With sqlComm
                .Connection = SQLConnection1
                SQLConnection1.Open()
                .CommandText = sql1

                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0

                'fp_listのspliterを表示する場合タイミングによってひらくが消されるのを防ぐ(13,553//13,702//15,314)
                Me.Cursor = Cursors.WaitCursor
                ' Rows are cleared only once the SQL is final, so an empty result leaves an empty
                ' grid; the wait cursor set above is reset after the connection closes.
                fps_list.RowCount = 0
                Using sqlReader As System.Data.OleDb.OleDbDataReader = .ExecuteReader()
                    ' Layout is suspended while rows are added and resumed once after the reader
                    ' closes.
                    fp_list.SuspendLayout()

                    Dim rowCount As Integer = 0

                    ' Sort indicators are cleared only when rows arrive, because the new order
                    ' comes from ORDER BY.
                    If sqlReader.HasRows Then
                        Dim i As Integer
                        For i = 0 To fps_list.ColumnCount - 1
                            '関連Indexをクリア
                            fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None

                        Next
                        ' Rows go straight into the sheet's data model at fixed column numbers
                        ' that the other methods rely on: 5 status, 6 confirmation date, 7 inquiry
                        ' number, 12 registration date, 15 Kanri_no, 16 Denno, 17 row_no, 25
                        ' dentype, 26 gyosya_cd; column 0 is left for the row button.
                        With CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                            While sqlReader.Read()

                                .AddRows(rowCount, 1)
                                ' Text columns pass through cmnModule.BlankCheckValue, while
                                ' columns 16 to 26 take the reader values as they are.
                                .SetValue(rowCount, 1, cmnModule.BlankCheckValue(sqlReader("irai_name"), cmnModule.TypeS.Str)) '依頼主
                                .SetValue(rowCount, 2, cmnModule.BlankCheckValue(sqlReader("irai_tel"), cmnModule.TypeS.Str)) '依頼主電話
                                .SetValue(rowCount, 3, cmnModule.BlankCheckValue(sqlReader("todoke_name"), cmnModule.TypeS.Str)) '届け先
                                .SetValue(rowCount, 4, cmnModule.BlankCheckValue(sqlReader("todoke_tel"), cmnModule.TypeS.Str)) '届け先電話
                                .SetValue(rowCount, 5, cmnModule.BlankCheckValue(sqlReader("haitatu_status"), cmnModule.TypeS.Str)) '配達状況
                                ' A DBNull date gives an empty string, which VB compares equal to
                                ' Nothing, so a null date leaves the cell empty.
                                If sqlReader("kakunin_dt").ToString <> Nothing Then
                                    .SetValue(rowCount, 6, sqlReader("kakunin_dt")) '配達日
                                End If

                                .SetValue(rowCount, 7, cmnModule.BlankCheckValue(sqlReader("Den_toiawase"), cmnModule.TypeS.Str)) '問い合わせ番号
                                If sqlReader("hasou_dt").ToString <> Nothing Then
                                    .SetValue(rowCount, 8, sqlReader("hasou_dt")) '発送日
                                End If

                                If sqlReader("haitatsu_kibo_dt").ToString <> Nothing Then
                                    .SetValue(rowCount, 9, sqlReader("haitatsu_kibo_dt")) '配達希望日
                                End If

                                .SetValue(rowCount, 10, cmnModule.BlankCheckValue(sqlReader("denname"), cmnModule.TypeS.Str)) '送り状種類
                                ' Example: Denno 123 with sort_no 4 displays as 000123-004.
                                .SetValue(rowCount, 11, (sqlReader("Denno").ToString.PadLeft(6, "0"c) & "-" & sqlReader("sort_no").ToString.PadLeft(3, "0"c))) '受付番号
                                .SetValue(rowCount, 12, sqlReader("den_toroku_dt")) '受付日

                                .SetValue(rowCount, 13, cmnModule.BlankCheckValue(sqlReader("syohin_name1"), cmnModule.TypeS.Str)) '商品

                                '20150528カラ項目修正追加
                                If sqlReader("print_dt").ToString <> Nothing Then
                                    .SetValue(rowCount, 14, sqlReader("print_dt")) '印刷日時
                                End If


                                ' Kanri_no 42 becomes "000042"; this text later becomes the key of
                                ' the Print_status update.
                                .SetValue(rowCount, 15, CLng(sqlReader("Kanri_no")).ToString("000000")) '管理番号

                                .SetValue(rowCount, 16, sqlReader("Denno"))
                                .SetValue(rowCount, 17, sqlReader("row_no"))
                                .SetValue(rowCount, 18, sqlReader("sort_no"))
                                .SetValue(rowCount, 19, sqlReader("company_name"))
                                .SetValue(rowCount, 20, sqlReader("syohin_name2"))
                                .SetValue(rowCount, 21, sqlReader("syohin_su2"))
                                .SetValue(rowCount, 22, sqlReader("syohin_name3"))
                                .SetValue(rowCount, 23, sqlReader("syohin_su3"))
                                .SetValue(rowCount, 24, sqlReader("syohin_su1"))
                                .SetValue(rowCount, 25, sqlReader("dentype"))
                                .SetValue(rowCount, 26, sqlReader("gyosya_cd"))


                                rowCount += 1
                            End While

                            ' After filling, the first cell becomes active and the grid takes
                            ' focus.
                            fps_list.ActiveRowIndex = 0
                            fps_list.SetActiveCell(0, 0)

                            fp_list.Select()

                        End With
                    End If

                End Using
                'fp_listのspliterを表示する場合タイミングによってひらくが消されるのを防ぐ(13,553//13,702//15,314)
                fp_list.ResumeLayout(True)
            End With

        End Using


        ' The Using blocks dispose only the command and reader, so the connection is closed here.
        If SQLConnection1.State = ConnectionState.Open Then
            SQLConnection1.Close()
        End If

        Me.Cursor = Cursors.Default


    End Sub

    '
    ' 印刷
    '
    Private Sub ue_print()

        '件数チェック
        If fps_list.RowCount <= 0 Then
            ' Printing needs at least one row in the grid.
            MessageBox.Show("抽出データはありません。")
            Exit Sub
        End If

        ' Copies every grid row into a DataTable whose columns are cloned from the typed
        ' TuisekiItiranDataTable, then wraps it in a DataSet for FrmListPreview under the report
        ' name TuisekiItiran. This local ds hides the form-level ds field.
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim cf As New Ds_hassou.TuisekiItiranDataTable

        '項目作成
        For Each dcl As DataColumn In cf.Columns
            dt.Columns.Add(dcl.ColumnName, dcl.DataType)
        Next

        'プログレス表示
        Dim pr_form As New cmn.progressform
        'プログレスバー設定
        pr_form.Pgbar.Maximum = fps_list.RowCount - 1
        ' The maximum is RowCount - 1 because the loop sets Value to the zero-based row index.
        pr_form.Pgbar.Minimum = 0

        pr_form.Is_syori = "データを作成中..."

        pr_form.Show()
        pr_form.Refresh()
        ' DoEvents lets the progress form paint before the copy loop starts.
        Application.DoEvents()


        'データテーブル作成
        ds.Tables.Add(dt)

        Dim wrow As DataRow
        Dim ii As Long


        For ii = 0 To fps_list.RowCount - 1

            'データセット作成
            wrow = dt.NewRow()
            wrow.Item("Kanri_no") = fps_list.Cells(ii, 15).Value
            wrow.Item("Denno") = fps_list.Cells(ii, 16).Value

            wrow.Item("Den_toiawase") = fps_list.Cells(ii, 7).Value
            wrow.Item("den_toroku_dt") = fps_list.Cells(ii, 12).Value
            ' Date fields are wrapped in Try so that a value the typed column rejects, such as an
            ' empty cell, leaves that field unset while the row is still added.
            Try
                wrow.Item("print_dt") = fps_list.Cells(ii, 14).Value
            Catch ex As Exception
            End Try

            wrow.Item("irai_name") = fps_list.Cells(ii, 1).Value
            wrow.Item("irai_tel") = fps_list.Cells(ii, 2).Value
            wrow.Item("todoke_name") = fps_list.Cells(ii, 3).Value
            wrow.Item("todoke_tel") = fps_list.Cells(ii, 4).Value
            wrow.Item("syohin_name1") = fps_list.Cells(ii, 13).Value
            wrow.Item("denname") = fps_list.Cells(ii, 10).Value

            Try
                wrow.Item("haitatsu_kibo_dt") = fps_list.Cells(ii, 9).Value
            Catch ex As Exception
            End Try
            Try
                wrow.Item("hasou_dt") = fps_list.Cells(ii, 8).Value
            Catch ex As Exception
            End Try
            wrow.Item("sort_no") = fps_list.Cells(ii, 18).Value
            wrow.Item("row_no") = fps_list.Cells(ii, 17).Value
            wrow.Item("company_name") = fps_list.Cells(ii, 19).Value
            wrow.Item("syohin_name2") = fps_list.Cells(ii, 20).Value
            wrow.Item("syohin_su2") = fps_list.Cells(ii, 21).Value
            wrow.Item("syohin_name3") = fps_list.Cells(ii, 22).Value
            wrow.Item("syohin_su3") = fps_list.Cells(ii, 23).Value
            wrow.Item("syohin_su1") = fps_list.Cells(ii, 24).Value
            Try
                wrow.Item("haitatu_dt") = fps_list.Cells(ii, 6).Value
            Catch ex As Exception
            End Try
            wrow.Item("haitatu_status") = fps_list.Cells(ii, 5).Value


            dt.Rows.Add(wrow)
            pr_form.Pgbar.Value = ii
            ' Repaints on rows 0, 20, 40 and so on, which limits the cost of DoEvents.
            If ii Mod 20 = 0 Then
                pr_form.Refresh()
                Application.DoEvents()
            End If

        Next

        pr_form.Close()
        pr_form.Dispose()

        Dim pf As New FrmListPreview

        pf.w_title = "送り状追跡抽出者リスト"


        pf.list_name = "TuisekiItiran"
        pf.ds = ds

        ' ShowDialog blocks until the preview closes; the preview is then disposed.
        pf.ShowDialog()
        pf.Dispose()


    End Sub

    '
    ' 印刷指定日付ラジオボタン
    '
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        ' Month mode enables the year and month boxes and disables the pickers; ue_query chooses
        ' by rb_dt1.Checked, not by which controls are enabled.
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True
        dtp_s.Enabled = False
        dtp_e.Enabled = False


    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True

    End Sub

    '
    ' 全部ラジオボタン
    '
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        ' The handler also runs when the button is unchecked, so state changes only for the button
        ' that became checked; "all" hides the condition panel and turns off the extra filter.
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "1"
            pnl_joken.Visible = False
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            ' Entries 0 to 8 map to rb1 to rb9; the requester party shows rb1, rb2, rb5, rb6, rb8
            ' and rb9.
            is_custkbn = "2"
            pnl_joken.Visible = True
            Dim vis() As Boolean = {True, True, False, False, True, True, False, True, True, False}
            RbVisible(vis)

        End If

    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            ' The recipient party shows every condition except rb8.
            is_custkbn = "3"
            pnl_joken.Visible = True
            Dim vis() As Boolean = {True, True, True, True, True, True, True, False, True, True}
            RbVisible(vis)

        End If

    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            ' The billing party shows rb1, rb2, rb5, rb6 and rb9.
            is_custkbn = "4"
            pnl_joken.Visible = True
            Dim vis() As Boolean = {True, True, False, False, True, True, False, False, True, False}
            RbVisible(vis)

        End If

    End Sub

    '
    ' 検索ボタンイベント
    '
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ' Re-runs the full query with the current inputs.
        ue_query()
    End Sub

    ''' <summary>
    ''' Applies the party's visibility to rb1 to rb9 (the array's tenth entry is not read), then
    ''' repairs the selection. If the checked button became hidden, the ini searchflg re-checks rb5,
    ''' rb1 or rb6; for any other value the button is unchecked and all inputs are hidden. If the
    ''' checked button is still visible, its input is shown again.
    ''' </summary>
    Private Sub RbVisible(vis() As Boolean)
        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)

        Dim ar_rb() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9}
        For Each rb As RadioButton In ar_rb
            If rb.Visible = False And rb.Checked = True Then
                Dim searchflg As String = "0"
                cmnModule.GetIniFile("TYUMONSYO", "searchflg", searchflg)

                Select Case searchflg
                    Case "1"
                        rb5.Checked = True
                    Case "2"
                        rb1.Checked = True
                    Case "3"
                        rb6.Checked = True
                    Case Else
                        rb.Checked = False
                        ChangeCondition("")
                End Select

            ElseIf rb.Visible = True And rb.Checked = True Then
                Dim rb_name As String = rb.Name
                ' Mid from position 3 drops the "rb" prefix, so rb6 gives "6".
                is_conkbn = Mid(rb_name, 3)
                ChangeCondition(is_conkbn)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared CheckedChanged handler for the condition buttons in pnl_joken; it runs for the button
    ''' losing its check as well and does not test Checked.
    ''' </summary>
    Private Sub RbCheckedChange(sender As Object, e As EventArgs)
        Dim rb_name As String = CType(sender, RadioButton).Name
        is_conkbn = Mid(rb_name, 3)
        ChangeCondition(is_conkbn)
    End Sub

    ''' <summary>
    ''' Shows the input for a condition and sets the IME mode. Conditions 1, 2, 5, 6 and 8 use the
    ''' text box (IME off for 6, half-width katakana for 5, hiragana otherwise); 7 and 9 use both
    ''' date pickers; 3 uses cbo_dentype; 4 uses cbo_tekiyo; any other value, including empty, hides
    ''' all of them.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)
        Select Case kbn
            Case "1", "2", "5", "6", "8" '共通上段
                Dim vis() As Boolean = {True, False, False, False, False}
                ChangeVisible(vis)
                ' The text is cleared on every switch, so a value typed for one condition never
                ' carries over to another.
                txt_sitei.Text = ""
                Select Case kbn
                    Case "6"
                        txt_sitei.ImeMode = ImeMode.Disable
                    Case "5"
                        txt_sitei.ImeMode = ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = ImeMode.Hiragana
                End Select
                txt_sitei.Focus()
            Case "7", "9"
                Dim vis() As Boolean = {False, True, True, False, False}
                ChangeVisible(vis)
                dtp_hidukes.Focus()
            Case "3"
                Dim vis() As Boolean = {False, False, False, True, False}
                ChangeVisible(vis)
                cbo_dentype.Focus()
            Case "4"
                Dim vis() As Boolean = {False, False, False, False, True}
                ChangeVisible(vis)
                cbo_tekiyo.Focus()
            Case Else
                Dim vis() As Boolean = {False, False, False, False, False}
                ChangeVisible(vis)


        End Select
    End Sub

    ''' <summary>
    ''' Flag order is text box, start date (with its calendar button), end date (with its label and
    ''' calendar button), type combo, tekiyo combo.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi() As Boolean)
        txt_sitei.Visible = visi(0)
        dtp_hidukes.Visible = visi(1)
        dtp_hidukee.Visible = visi(2)
        lbl_kara.Visible = visi(2)
        cbo_dentype.Visible = visi(3)
        cbo_tekiyo.Visible = visi(4)

        cb_calendar2_s.Visible = visi(1)
        cb_calendar2_e.Visible = visi(2)

    End Sub

    ''' <summary>
    ''' Column 0 holds the row button. Pressing it reads the registration date, Denno and row_no
    ''' from columns 12, 16 and 17, sets ib_rt and closes the form for the caller.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column

            Case 0
                idt_uke = Convert.ToDateTime(fps_list.Cells(e.Row, 12).Value)
                il_denno = Convert.ToInt64(fps_list.Cells(e.Row, 16).Value)
                il_row = Convert.ToInt64(fps_list.Cells(e.Row, 17).Value)
                ib_rt = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The column menu needs Ctrl plus a right click on a column header, and it opens only after
    ''' tags has been filled.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        'ヘッダであればこのコードは実行しない
        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            If tags Is Nothing Then
                Exit Sub
            End If
            'Ctrlキー押下時
            If My.Computer.Keyboard.CtrlKeyDown Then
                '右クリック
                If e.Button = MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If
        Else
            'この処理を入れないとスクロールバーが消えることがある
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub


    ''' <summary>
    ''' Sets default dates. With no season date (the default Date), month mode covers the current
    ''' month and range mode runs from the 1st to today. With a season date, the start comes from it
    ''' and the end month from today, for example season month 10 and current month 03, which
    ''' ue_query treats as running into the next year.
    ''' </summary>
    Private Sub InitialSetup()
        '年月初期値
        If ClsGloval.gdt_season = Nothing Then
            mtb_y.Text = Date.Today.Year.ToString
            mtb_ms.Text = Date.Today.Month.ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = Date.Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        End If


        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = Date.Today.Date.ToString("yyyy/MM/dd")

        ' The combo lists must be loaded before searchflg preselects a condition;
        ' ChangeCondition("") first hides every input so only the preselected one shows.
        GetTekiyo()
        GetDentype()
        ChangeCondition("")
        Dim searchflg As String = "0"
        cmnModule.GetIniFile("TYUMONSYO", "searchflg", searchflg)
        ' searchflg from the TYUMONSYO ini section picks the starting condition: "1" rb5, "2" rb1,
        ' "3" rb6; any other value leaves no condition selected.
        Select Case searchflg
            Case "1"
                rb5.Checked = True
                is_conkbn = "5"
                ChangeCondition("5")
            Case "2"
                rb1.Checked = True
                is_conkbn = "1"
                ChangeCondition("1")
            Case "3"
                rb6.Checked = True
                is_conkbn = "6"
                ChangeCondition("6")
        End Select

        '電文以外はロック
        For i = 1 To 13
            ' Columns 1 to 13 are read-only, while column 0 stays editable so its button can be
            ' pressed.
            fps_list.Columns(i).Locked = True
        Next

        ' Denno and row_no stay in the grid for fp_list_ButtonClicked but are hidden from view.
        fps_list.Columns(16).Visible = False
        fps_list.Columns(17).Visible = False


    End Sub

    ''' <summary>
    ''' Fills cbo_tekiyo with tekiyo_name and TekiyoList with tekiyo_cd for the company's rows where
    ''' use_flg is 1, both starting with an empty entry so their indexes match. TekiyoList is not
    ''' cleared here, so this must run only once per form to keep the two aligned.
    ''' </summary>
    Private Sub GetTekiyo()
        Dim sql As String
        Dim dt As New DataSet

        cbo_tekiyo.Items.Clear()
        sql = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbNewLine
        sql &= "( company_cd = '" & ClsGloval.gs_company & "' ) ORDER BY tekiyo_cd"
        If cmn.modMSSSql.MySqlSelect(sql, dt, True) = False Then
            Exit Sub
        End If

        TekiyoList.Add("")
        cbo_tekiyo.Items.Add("")
        Dim cnt As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each wrow As DataRow In dt.Tables(0).Rows
                TekiyoList.Add(cmnModule.BlankCheckValue(wrow("tekiyo_cd"), cmnModule.TypeS.Str).ToString)
                cbo_tekiyo.Items.Add(cmnModule.BlankCheckValue(wrow("tekiyo_name"), cmnModule.TypeS.Str))
            Next
            cbo_tekiyo.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as GetTekiyo for invoice types where hyoji_flg and denflg are 1, ordered by
    ''' sort_no; DentypeList must also be filled only once.
    ''' </summary>
    Private Sub GetDentype()
        Dim sql As String
        Dim dt As New DataSet

        cbo_dentype.Items.Clear()
        sql = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbNewLine
        sql &= "( company_cd = '" & ClsGloval.gs_company & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"    'denflg追加
        If cmn.modMSSSql.MySqlSelect(sql, dt, True) = False Then
            Exit Sub
        End If

        DentypeList.Add("")
        cbo_dentype.Items.Add("")
        Dim cnt As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each wrow As DataRow In dt.Tables(0).Rows
                DentypeList.Add(cmnModule.BlankCheckValue(wrow("dentype"), cmnModule.TypeS.Str).ToString)
                cbo_dentype.Items.Add(cmnModule.BlankCheckValue(wrow("denname"), cmnModule.TypeS.Str))
            Next
            cbo_dentype.SelectedIndex = 0
        End If

    End Sub


    ''' <summary>
    ''' ClsGloval設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns the shared settings object so the host can read it back.
            Return (ClsGloval)
        End Get
    End Property

    ''' <summary>
    ''' ClsGloval取得
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks></remarks>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Replaces the shared settings; Load and every query read ClsGloval, so the host must call
        ' this before the form loads.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)

    End Sub

    ''' <summary>
    ''' Opens a new non-modal calendar just below dtp_s and preselects the field's date when its
    ''' text parses. A clicked day comes back through setdate_s; unparsable text leaves the
    ''' calendar's own default.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        '初期値設定
        Dim fc As New cmn.Frm_Calendar
        If dtp_s.Text = "" Then

        Else
            Try
                fc.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try
        End If
        fc.Location = dtp_s.PointToScreen(New Point(0, 20))
        AddHandler fc.Click_day, AddressOf setdate_s
        fc.Show()

    End Sub

    ''' <summary>
    ''' The yyyy/MM/dd format is one that Convert.ToDateTime in ue_query reads back.
    ''' </summary>
    Private Sub setdate_s(dt As Date)
        dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as cb_calendar_s_Click, but for dtp_e.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        '初期値設定
        Dim fc As New cmn.Frm_Calendar
        If dtp_e.Text = "" Then

        Else
            Try
                fc.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try
        End If

        fc.Location = dtp_e.PointToScreen(New Point(0, 20))
        AddHandler fc.Click_day, AddressOf setdate_e
        fc.Show()

    End Sub

    Private Sub setdate_e(dt As Date)
        dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as cb_calendar_s_Click, but for the condition start date dtp_hidukes.
    ''' </summary>
    Private Sub cb_calendar2_s_Click(sender As Object, e As EventArgs) Handles cb_calendar2_s.Click
        '初期値設定
        Dim fc As New cmn.Frm_Calendar
        If dtp_hidukes.Text = "" Then

        Else
            Try
                fc.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try
        End If
        fc.Location = dtp_hidukes.PointToScreen(New Point(0, 20))
        AddHandler fc.Click_day, AddressOf setdate2_s
        fc.Show()
    End Sub

    Private Sub setdate2_s(dt As Date)
        dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    ''' <summary>
    ''' Same as cb_calendar_s_Click, but for the condition end date dtp_hidukee.
    ''' </summary>
    Private Sub cb_calendar2_e_Click(sender As Object, e As EventArgs) Handles cb_calendar2_e.Click
        '初期値設定
        Dim fc As New cmn.Frm_Calendar
        If dtp_hidukee.Text = "" Then

        Else
            Try
                fc.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception
            End Try
        End If

        fc.Location = dtp_hidukee.PointToScreen(New Point(0, 20))
        AddHandler fc.Click_day, AddressOf setdate2_e
        fc.Show()
    End Sub

    Private Sub setdate2_e(dt As Date)
        dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Groups the non-empty inquiry numbers (column 7) by gyosya_cd (column 26): "1" to sollatec,
    ''' "5" to seino, "9" to sagawa, and "10" to yupack unless dentype (column 25) is "118" or
    ''' "140"; other codes are not tracked. Each object holding at least one number gets Jiko with
    ''' its code.
    ''' </summary>
    Private Sub DenNoSum()
        Dim yupack As New TuisekiTrack
        Dim sagawa As New TuisekiTrack
        Dim sollatec As New TuisekiTrack
        Dim seino As New TuisekiTrack

        ' Handlers are attached before any Jiko call, so results raised during that call are still
        ' received.
        AddHandler yupack.TrackComplete, AddressOf YupackTuiseki
        AddHandler sagawa.TrackComplete, AddressOf sagawaTuiseki
        AddHandler sollatec.TrackComplete, AddressOf sollatecTuiseki
        AddHandler seino.TrackComplete, AddressOf seinoTuiseki

        '追跡番号
        For i = 0 To fps_list.RowCount - 1
            If cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString <> "" Then
                '追跡方法（業者で判定）
                Select Case cmnModule.BlankCheckValue(fps_list.Cells(i, 26).Value, cmnModule.TypeS.Str).ToString
                    Case "1"
                        sollatec.ListDenNo.Add(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)

                    Case "5"
                        seino.ListDenNo.Add(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)

                    Case "9"
                        sagawa.ListDenNo.Add(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)
                    Case "10"
                        Select Case cmnModule.BlankCheckValue(fps_list.Cells(i, 25).Value, cmnModule.TypeS.Str).ToString
                            Case "118", "140"
                            Case Else
                                yupack.ListDenNo.Add(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)
                        End Select
                End Select
            End If
        Next

        If yupack.ListDenNo.Count > 0 Then
            yupack.Jiko("10", "")
        End If
        If sagawa.ListDenNo.Count > 0 Then
            sagawa.Jiko("9", "")
        End If
        If sollatec.ListDenNo.Count > 0 Then
            sollatec.Jiko("1", "")
        End If
        If seino.ListDenNo.Count > 0 Then
            seino.Jiko("5", "")
        End If
    End Sub

    ''' <summary>
    ''' Writes one batch of results to Print_status in a single transaction. For each Kanri_no it
    ''' sets kakunin_dt from Value(0), using NULL when empty, haitatu_status from Value(1), and
    ''' jikko_dt to now. Any failed update rolls back the whole batch. Keys are the zero-padded
    ''' texts from column 15 inserted without quotes, so 000042 is read as the number 42.
    ''' </summary>
    Private Sub UpdateTuisekiJoho(ByRef kek As Hashtable)

        Dim LinkSQL As String = ""
        Dim SQLConnection1 As New System.Data.OleDb.OleDbConnection

        Dim sqlTR As System.Data.OleDb.OleDbTransaction

        If cmn.modMSSSql.MSSSqlConnect(SQLConnection1, True) = False Then
            Exit Sub
        End If

        Try
            SQLConnection1.Open()

        Catch ex As Exception

            If SQLConnection1.State = ConnectionState.Open Then
                SQLConnection1.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        'プログレス表示
        Dim pr_form As New cmn.progressform
        'プログレスバー設定
        pr_form.Pgbar.Maximum = fps_list.RowCount
        pr_form.Pgbar.Minimum = 0

        pr_form.Is_syori = "更新中..."

        pr_form.Show()
        pr_form.Refresh()
        Application.DoEvents()


        ' The transaction begins only after the connection opened and the progress form is up.
        sqlTR = SQLConnection1.BeginTransaction()

        Try

            Dim aa As Long = 1
            'Hashtable
            For Each entry As DictionaryEntry In kek

                LinkSQL = ""
                Dim sts As String = ""


                ' An empty Value(0) stores NULL; otherwise the text is quoted with its single
                ' quotes doubled.
                If entry.Value(0) = "" Then
                    sts = "NULL"
                Else
                    sts = "'" + Replace(CStr(entry.Value(0)), "'", "''") + "'"
                End If

                LinkSQL = " Update Print_status "
                LinkSQL &= " SET kakunin_dt = " & sts & " ,"
                LinkSQL &= " jikko_dt = '" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & "' ,"
                LinkSQL = LinkSQL + " haitatu_status =  '" + Replace(CStr(entry.Value(1)), "'", "''") + "' "
                LinkSQL = LinkSQL + " WHERE ( Print_status.Kanri_no = " + entry.Key + " ) AND  "
                LinkSQL &= " ( Print_status.company_cd = '" & ClsGloval.gs_company & "' )  "
                If cmn.modMSSSql.MySqlUpdateTransaction(LinkSQL, SQLConnection1, sqlTR, True) = False Then
                    sqlTR.Rollback()
                    If SQLConnection1.State = ConnectionState.Open Then
                        SQLConnection1.Close()
                    End If
                    pr_form.Close()
                    pr_form.Dispose()
                    MessageBox.Show("配達状況の更新に失敗しました。")
                    Exit Sub
                End If

                'plus1カウント
                pr_form.Pgbar.Value = aa
                If aa Mod 20 = 0 Then
                    pr_form.Refresh()
                    Application.DoEvents()
                End If

                aa = aa + 1

            Next

            ' Commit runs only after every entry updated successfully.
            sqlTR.Commit()


        Catch ex As Exception

            sqlTR.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            If SQLConnection1.State = ConnectionState.Open Then
                SQLConnection1.Close()
            End If

        End Try
        SQLConnection1.Dispose()

        pr_form.Close()
        pr_form.Dispose()

    End Sub

    ''' <summary>
    ''' Matches returned results to grid rows by inquiry number, writes Value(0) to column 6 and
    ''' Value(1) to column 5, and collects the same value under the row's Kanri_no for
    ''' UpdateTuisekiJoho. It then empties the caller's table. Two matched rows with the same
    ''' Kanri_no make Hashtable.Add throw.
    ''' </summary>
    Private Sub YupackTuiseki(ByRef kek As Hashtable)
        Dim skek As New Hashtable

        For i = 0 To fps_list.RowCount - 1
            If cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString <> "" Then
                If kek.ContainsKey(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString) Then
                    fps_list.Cells(i, 6).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(0)
                    fps_list.Cells(i, 5).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(1)
                    skek.Add((cmnModule.BlankCheckValue(fps_list.Cells(i, 15).Value, cmnModule.TypeS.Str)).ToString, kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString))
                End If
            End If
        Next

        UpdateTuisekiJoho(skek)

        kek.Clear()
    End Sub

    ''' <summary>
    ''' Same as YupackTuiseki, for the results raised by sagawa.
    ''' </summary>
    Private Sub sagawaTuiseki(ByRef kek As Hashtable)

        Dim skek As New Hashtable

        For i = 0 To fps_list.RowCount - 1
            If cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString <> "" Then
                If kek.ContainsKey(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString) Then
                    fps_list.Cells(i, 6).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(0)
                    fps_list.Cells(i, 5).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(1)
                    skek.Add((cmnModule.BlankCheckValue(fps_list.Cells(i, 15).Value, cmnModule.TypeS.Str)).ToString, kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString))
                End If

            End If
        Next

        UpdateTuisekiJoho(skek)
        kek.Clear()

    End Sub

    ''' <summary>
    ''' Same as YupackTuiseki, for the results raised by sollatec.
    ''' </summary>
    Private Sub sollatecTuiseki(ByRef kek As Hashtable)

        Dim skek As New Hashtable

        For i = 0 To fps_list.RowCount - 1
            If cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString <> "" Then
                If kek.ContainsKey(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString) Then
                    fps_list.Cells(i, 6).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(0)
                    fps_list.Cells(i, 5).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(1)
                    skek.Add((cmnModule.BlankCheckValue(fps_list.Cells(i, 15).Value, cmnModule.TypeS.Str)).ToString, kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString))
                End If
            End If
        Next
        UpdateTuisekiJoho(skek)
        kek.Clear()
    End Sub

    ''' <summary>
    ''' Same as YupackTuiseki, for the results raised by seino.
    ''' </summary>
    Private Sub seinoTuiseki(ByRef kek As Hashtable)

        Dim skek As New Hashtable

        For i = 0 To fps_list.RowCount - 1
            If cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString <> "" Then
                If kek.ContainsKey(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString) Then
                    fps_list.Cells(i, 6).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(0)
                    fps_list.Cells(i, 5).Value = kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString)(1)
                    skek.Add((cmnModule.BlankCheckValue(fps_list.Cells(i, 15).Value, cmnModule.TypeS.Str)).ToString, kek.Item(cmnModule.BlankCheckValue(fps_list.Cells(i, 7).Value, cmnModule.TypeS.Str).ToString))
                End If
            End If
        Next
        UpdateTuisekiJoho(skek)
        kek.Clear()
    End Sub

    Private Sub cb_tuiseki_Click(sender As Object, e As EventArgs) Handles cb_tuiseki.Click

        ' Tracks every row currently in the grid; the button shows only after the connectivity
        ' check passes.
        DenNoSum()

    End Sub
End Class
