' Edits one company's record in m_company: the cool-delivery flag, three ypri_tori lines, the kok
' codes and names, a postal or bank account, and representative details. A receiving-office text
' is kept separately in fixyprint.xml next to the executable. On load, ue_query fills the controls
' from the row for the global company code and from the XML. It then calls CheckOrginal to
' snapshot every control value into ht. Closing compares the controls against that snapshot with
' CheckEdit and offers to save. Saving runs ue_update, which writes the XML and database and
' re-snapshots only after both succeed.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports GrapeCity.Win.Spreads 'spreadsのプロパティーで必要
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class Frm_yprikihon
    Implements cls.If_plugin
    ''' <summary>
    ''' Snapshot of control values keyed by control Name, filled by CheckOrginal and compared by
    ''' CheckEdit. Nested containers share this one flat table.
    ''' </summary>
    Dim ht As New Hashtable
    Dim AccountNo() As Label
    ''' <summary>
    ''' Company code read back from the loaded row, used as the WHERE key when saving. It stays
    ''' Nothing if no row was found.
    ''' </summary>
    Dim is_dbcd As String
    Dim ListDentype As New List(Of String)
    Dim ListNyukin As New List(Of String)
    ''' <summary>
    ''' The fourteen digit labels, one character each, showing the postal account number. It must be
    ''' assigned before ue_query runs, because ue_query calls SetAccountNo2.
    ''' </summary>
    Dim AccountNo2() As Label
    ''' <summary>
    ''' The Yes/No prompt appears only when a container differs from its last snapshot. Choosing No,
    ''' or a failed save, does not cancel the close, because e.Cancel is never set.
    ''' </summary>
    Private Sub Frm_company_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '---------------------------------------------------------------
        ' 概　要： 画面が閉じられる前のイベントを処理する
        '---------------------------------------------------------------

        If CheckEdit(pnl_main) = False Or CheckEdit(GroupBox1) = False Or _
            CheckEdit(GroupBox2) = False Or CheckEdit(GroupBox3) = False Or _
            CheckEdit(pnl_yutyo) = False Or CheckEdit(pnl_bank) = False Or CheckEdit(grp_irai) = False Then

            ' Button2 (No) is the default, so pressing Enter discards the changes.
            Dim result As DialogResult = MessageBox.Show(
            "表示されているデータには変更が加えられています。保存しますか？",
            "保存の確認",
            MessageBoxButtons.YesNo,
            MessageBoxIcon.None,
            MessageBoxDefaultButton.Button2)

            If result = DialogResult.Yes Then
                ue_update()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Ctrl+S saves. Modifiers must equal Control exactly, so Ctrl+Shift+S does nothing.
    ''' </summary>
    Private Sub Frm_company_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then

            ue_update()

        End If
    End Sub

    ''' <summary>
    ''' The order matters: handlers are wired, the digit-label array is built and the combo boxes
    ''' get a starting index before ue_query loads data and takes the snapshot.
    ''' </summary>
    Private Sub Frm_company_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Mod_variable.ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False

        End If
        Me.WindowState = FormWindowState.Maximized

        ' The GroupBox1 section is shown only when wakayama.dll sits in the application folder.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") = True Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If

        ' Only direct children are wired, matched by exact type name, so a plain TextBox or a
        ' control inside a nested panel gets no Enter handling. RadioButton is wired only in
        ' GroupBox3, pnl_bank, pnl_yutyo and grp_irai.
        For Each c In pnl_main.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In GroupBox1.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In GroupBox2.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In GroupBox3.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each c In pnl_bank.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In pnl_yutyo.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In grp_irai.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next


        '口座番号表示用ラベル配列
        AccountNo2 = New Label() {lbl_d1, lbl_d2, lbl_d3, lbl_d4, lbl_d5, lbl_d6, lbl_d7, lbl_d8, lbl_d9, lbl_d10, lbl_d11, lbl_d12, lbl_d13, lbl_d14}
        ' Index 0 is the fallback left in place when no company row is found. The loaded row can
        ' still override it.
        cmb_bank.SelectedIndex = 0
        cmb_syubetu.SelectedIndex = 0

        ue_query(Mod_variable.ClsGloval.gs_company) '変数　顧客コード
    End Sub
    ''' <summary>
    ''' Makes Enter behave like Tab: focus moves forward through tab stops, into nested containers
    ''' and wrapping at the end. The text of the newly focused box is then selected so typing
    ''' replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Return) Then '13 'エンター

            Dim ret As Boolean = SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Plugin interface members pass the shared ClsGloval object into and out of this form.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Forgets the loaded company key and re-snapshots every container, so the current control
    ''' values count as unchanged.
    ''' </summary>
    Private Sub ue_new()
        is_dbcd = Nothing
        CheckOrginal(pnl_main)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)
        CheckOrginal(pnl_bank)
        CheckOrginal(pnl_yutyo)
        CheckOrginal(grp_irai)
    End Sub

    ''' <summary>
    ''' ue_update stops when this returns False. As written it always returns True.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Runs in this order: receiving-office XML, then the database UPDATE, then the re-snapshot. A
    ''' failure at either write leaves the snapshot stale, so the form still reports unsaved
    ''' changes.
    ''' </summary>
    Private Sub ue_update()
        Dim i As Integer = 0
        Dim ls_sql, ls_cool As String
        Dim lb_xml As Boolean = True
        Dim ls_para() As String
        Dim ls_params() As String
        If ue_preupdate() = False Then
            Return
        End If
        Try

            ' Keeps a template copy. If only the live fixyprint.xml exists it is copied to
            ' fixyprint_hina.xml; if only the template exists it restores the live file. If both
            ' exist, nothing is copied.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint_hina.xml") = True Then

                Else
                    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\fixyprint.xml", My.Application.Info.DirectoryPath & "\fixyprint_hina.xml")
                End If
            Else
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint_hina.xml") = True Then
                    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\fixyprint_hina.xml", My.Application.Info.DirectoryPath & "\fixyprint.xml")
                End If
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then
                Dim lds_print As New DataSet
                lds_print = New DataSet
                ' The output is always rebuilt from the template, not the live file. Every row's
                ' moji column gets the same value, for example "受付局：" followed by "X" when the box
                ' holds "X", or an empty string when the box is blank.
                lds_print.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint_hina.xml")
                If lds_print.Tables.Count > 0 Then
                    For Each row As DataRow In lds_print.Tables(0).Rows
                        If txt_uketuke.Text <> "" Then
                            row.Item("moji") = "受付局：" & txt_uketuke.Text
                        Else
                            row.Item("moji") = ""
                        End If
                    Next

                End If
                ' Any failure in this file step is caught below. The database update still runs, but
                ' the save is then reported as incomplete.
                lds_print.Tables(0).WriteXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                lds_print.Dispose()
            Else
                ' Neither the live file nor the template exists, so a receiving office cannot be stored.
                lb_xml = (txt_uketuke.Text = "")
            End If
        Catch ex As Exception
            lb_xml = False
        End Try
        ' Radio choice to stored flag: rb_reito gives "0", anything else gives "1". ue_query maps
        ' these back the same way.
        If rb_reito.Checked = True Then
            ls_cool = "0"
        Else
            ls_cool = "1"
        End If

        '１回目
        ReDim ls_para(26)
        ReDim ls_params(26)

        ' Every slot starts as an empty string, so no parameter value is Nothing.
        For idx As Integer = 0 To ls_para.GetUpperBound(0)
            ls_para(idx) = ""
            ls_params(idx) = ""
        Next

        ' The ? markers are filled in array order. Index 0 to 26 must follow the column order
        ' here, with company_cd last, and both arrays must grow together if a column is added.
        ls_sql = " Update m_company set coolreito_reizokbn = ?, ypri_tori1 = ? , ypri_tori2 = ? , ypri_tori3 = ?,  " & vbCrLf
        ls_sql = ls_sql & " kok1 = ?, kok2 = ?, kok3 = ?, kok4 = ?, kokname1 = ?, kokname2 = ?, " & vbCrLf

        ls_sql = ls_sql & " bank_yutyo_kbn = ?, yubinaccount_no = ?, bank_kbn = ?, bank_name = ?, bank_siten_name = ?, bank_cd = ?, " & vbCrLf
        ls_sql = ls_sql & " bank_siten_cd = ?, koza_kbn = ?, bank_koza_no = ?, dai_yubin = ?, dai_add1 = ?, dai_add2 = ?, " & vbCrLf
        ls_sql = ls_sql & " dai_add3 = ?, dai_tel = ?, dai_name = ?, dai_koza_name = ? " & vbCrLf

        ls_sql = ls_sql & "Where company_cd = ?"

        ls_para(0) = "@coolreito_reizokbn"
        ls_params(0) = ls_cool

        ls_para(1) = "@ypri_tori1"
        ls_params(1) = txt_l1.Text

        ls_para(2) = "@ypri_tori2"
        ls_params(2) = txt_l2.Text

        ls_para(3) = "@ypri_tori3"
        ls_params(3) = txt_l3.Text

        ls_para(4) = "@kok1"
        ls_params(4) = txt_kok1.Text.Trim

        ls_para(5) = "@kok2"
        ls_params(5) = txt_kok2.Text.Trim

        ls_para(6) = "@kok3"
        ls_params(6) = txt_kok3.Text.Trim

        ls_para(7) = "@kok4"
        ls_params(7) = txt_kok4.Text.Trim

        ls_para(8) = "@kokname1"
        ls_params(8) = txt_kokname1.Text.Trim

        ls_para(9) = "@kokname2"
        ls_params(9) = txt_kokname2.Text.Trim

        ls_para(10) = "@bank_yutyo_kbn"
        ' "0" means postal account (rb_yutyo), "1" means bank.
        If rb_yutyo.Checked = True Then
            ls_params(10) = "0"
        Else
            ls_params(10) = "1"
        End If

        ls_para(11) = "@yubinaccount_no"
        ls_params(11) = txt_company_yubinaccount_no2.Text.Trim

        ls_para(12) = "@bank_kbn"
        ' The combo's position is stored as text, for example "2" for the third item, not the
        ' item's caption.
        ls_params(12) = cmb_bank.SelectedIndex.ToString

        ls_para(13) = "@bank_name"
        ls_params(13) = txt_bankname.Text.Trim

        ls_para(14) = "@bank_siten_name"
        ls_params(14) = txt_sitenname.Text.Trim

        ls_para(15) = "@bank_cd"
        ls_params(15) = txt_kinyucd.Text.Trim

        ls_para(16) = "@bank_siten_cd"
        ls_params(16) = txt_sitencd.Text.Trim

        ls_para(17) = "@koza_kbn"
        ls_params(17) = cmb_syubetu.SelectedIndex.ToString.Trim

        ls_para(18) = "@bank_koza_no"
        ls_params(18) = txt_bankkoza.Text.Trim

        ls_para(19) = "@dai_yubin"
        ls_params(19) = txt_company_zip.Text.Trim

        ls_para(20) = "@dai_add1"
        ls_params(20) = txt_company_add1.Text.Trim

        ls_para(21) = "@dai_add2"
        ls_params(21) = txt_company_add2.Text.Trim

        ls_para(22) = "@dai_add3"
        ls_params(22) = txt_company_name.Text.Trim

        ls_para(23) = "@dai_tel"
        ls_params(23) = txt_company_tel.Text.Trim

        ls_para(24) = "@dai_name"
        ls_params(24) = txt_daihyo_name.Text.Trim

        ls_para(25) = "@dai_koza_name"
        ' Normalised to half-width katakana, for example "やまだ" becomes "ヤマダ" and then "ﾔﾏﾀﾞ".
        ' ue_query applies the same conversion on display.
        ls_params(25) = StrConv(StrConv(BlankCheckValue(txt_meigi.Text.Trim, TypeS.Str).ToString(), vbKatakana), vbNarrow)


        ls_para(26) = "@company_cd"
        ' The key comes from the loaded row, not from ClsGloval, so an unloaded form updates with
        ' a Nothing key.
        ls_params(26) = is_dbcd


        ' On a failed database update the method exits before the XML warning or the re-snapshot.
        If ParmExecute(ls_sql, ls_para, ls_params, True) = False Then
            Return
        End If
        ' At this point the database row is already updated; only the warning shows and the
        ' snapshot is left unchanged.
        If lb_xml = False Then
            MessageBox.Show("受付局を保存できませんでした。", "保存の確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' The new values become the baseline, so closing right after a save does not prompt.
        CheckOrginal(pnl_main)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)
        CheckOrginal(pnl_bank)
        CheckOrginal(pnl_yutyo)
        CheckOrginal(grp_irai)
        sWaitTime(1000, "保存しました")
    End Sub

    ''' <summary>
    ''' Loads the company row and the receiving-office text into the controls, then snapshots them
    ''' as the unchanged state. Every failure path leaves the controls as they were.
    ''' </summary>
    Private Sub ue_query(cd As String)
        'DB内容　→　画面

        '-----------------------------------------------------------
        Dim ls_sql As String
        Dim LDs_result As New DataSet
        ls_sql = "SELECT b2members_id, b2members_eda, b2members_pass, company_cd, coolreito_reizokbn, ypri_tori1, ypri_tori2, ypri_tori3, "
        ls_sql = ls_sql & "kok1, kok2, kok3, kok4, kokname1, kokname2, " & vbCrLf
        ls_sql = ls_sql & " bank_yutyo_kbn, yubinaccount_no , bank_kbn , bank_name, bank_siten_name , bank_cd , " & vbCrLf
        ls_sql = ls_sql & " bank_siten_cd , koza_kbn , bank_koza_no , dai_yubin , dai_add1 , dai_add2 , " & vbCrLf
        ls_sql = ls_sql & " dai_add3 , dai_tel , dai_name, dai_koza_name  " & vbCrLf
        ' Single quotes in cd are doubled so the code is embedded as one string literal.
        ls_sql = ls_sql & "FROM m_company WHERE company_cd = '" & Replace(cd, "'", "''") & "'"

        If MySqlSelect(ls_sql, LDs_result, True) = False Then
            Return
        End If
        Dim li_cnt As Integer = 0
        ' If several rows match, each one overwrites the controls and the last row's values
        ' remain. With no row, only the XML text is loaded.
        If LDs_result.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In LDs_result.Tables(0).Rows
                is_dbcd = row.Item("company_cd").ToString
                ' Only "0" or "1" selects a radio button. Empty or other values leave the current
                ' selection untouched.
                If row.Item("coolreito_reizokbn").ToString <> vbNullString Then
                    If row.Item("coolreito_reizokbn").ToString = "0" Then
                        rb_reito.Checked = True
                    ElseIf row.Item("coolreito_reizokbn").ToString = "1" Then
                        rb_reizo.Checked = True

                    End If
                End If
                txt_l1.Text = BlankCheckValue(row.Item("ypri_tori1"), TypeS.Str).ToString
                txt_l2.Text = BlankCheckValue(row.Item("ypri_tori2"), TypeS.Str).ToString
                txt_l3.Text = BlankCheckValue(row.Item("ypri_tori3"), TypeS.Str).ToString
                txt_kok1.Text = BlankCheckValue(row.Item("kok1"), TypeS.Str).ToString
                txt_kok2.Text = BlankCheckValue(row.Item("kok2"), TypeS.Str).ToString
                txt_kok3.Text = BlankCheckValue(row.Item("kok3"), TypeS.Str).ToString
                txt_kok4.Text = BlankCheckValue(row.Item("kok4"), TypeS.Str).ToString
                txt_kokname1.Text = BlankCheckValue(row.Item("kokname1"), TypeS.Str).ToString
                txt_kokname2.Text = BlankCheckValue(row.Item("kokname2"), TypeS.Str).ToString

                ' An empty bank_yutyo_kbn counts as postal. Setting the radios also fires their
                ' CheckedChanged handlers, which switch pnl_yutyo and pnl_bank.
                If BlankCheckValue(row.Item("bank_yutyo_kbn"), TypeS.Str).ToString = "0" Or BlankCheckValue(row.Item("bank_yutyo_kbn"), TypeS.Str).ToString = "" Then
                    rb_yutyo.Checked = True
                    rb_bank.Checked = False
                Else
                    rb_yutyo.Checked = False
                    rb_bank.Checked = True
                End If

                txt_company_yubinaccount_no2.Text = BlankCheckValue(row.Item("yubinaccount_no"), TypeS.Str).ToString
                If BlankCheckValue(row.Item("bank_kbn"), TypeS.Str).ToString = "" Then
                    ' The stored text is assigned to SelectedIndex; an empty value falls back to
                    ' the first item.
                    cmb_bank.SelectedIndex = "0"
                Else
                    cmb_bank.SelectedIndex = BlankCheckValue(row.Item("bank_kbn"), TypeS.Str).ToString

                End If

                txt_bankname.Text = BlankCheckValue(row.Item("bank_name"), TypeS.Str).ToString
                txt_sitenname.Text = BlankCheckValue(row.Item("bank_siten_name"), TypeS.Str).ToString
                txt_kinyucd.Text = BlankCheckValue(row.Item("bank_cd"), TypeS.Str).ToString
                txt_sitencd.Text = BlankCheckValue(row.Item("bank_siten_cd"), TypeS.Str).ToString
                If BlankCheckValue(row.Item("koza_kbn"), TypeS.Str).ToString = "" Then
                    cmb_syubetu.SelectedIndex = "0"
                Else
                    cmb_syubetu.SelectedIndex = BlankCheckValue(row.Item("koza_kbn"), TypeS.Str).ToString

                End If

                txt_bankkoza.Text = BlankCheckValue(row.Item("bank_koza_no"), TypeS.Str).ToString
                txt_company_zip.Text = BlankCheckValue(row.Item("dai_yubin"), TypeS.Str).ToString
                txt_company_add1.Text = BlankCheckValue(row.Item("dai_add1"), TypeS.Str).ToString
                txt_company_add2.Text = BlankCheckValue(row.Item("dai_add2"), TypeS.Str).ToString
                txt_company_name.Text = BlankCheckValue(row.Item("dai_add3"), TypeS.Str).ToString
                txt_company_tel.Text = BlankCheckValue(row.Item("dai_tel"), TypeS.Str).ToString
                txt_daihyo_name.Text = BlankCheckValue(row.Item("dai_name"), TypeS.Str).ToString

                ' Shown with the same half-width katakana conversion applied on save.
                txt_meigi.Text = StrConv(StrConv(BlankCheckValue(row.Item("dai_koza_name"), TypeS.Str).ToString(), vbKatakana), vbNarrow)

            Next

            ' The digit labels are refreshed only for a non-empty number. An empty value leaves
            ' whatever the labels held.
            If txt_company_yubinaccount_no2.Text <> "" Then
                SetAccountNo2() '口座番号　2018/02/02
            End If

        End If


        Try
            ' Reads the live file, not the template. Any read error is swallowed and the
            ' receiving-office box keeps its text.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then

                Dim lds_print As New DataSet
                lds_print = New DataSet
                lds_print.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                If lds_print.Tables.Count > 0 Then
                    For Each row As DataRow In lds_print.Tables(0).Rows
                        ' Only the first row is used. The "受付局：" prefix added on save is stripped,
                        ' so "受付局：X" shows as "X".
                        txt_uketuke.Text = BlankCheckValue(row.Item("moji"), TypeS.Str).ToString().Replace("受付局：", "")
                        Exit For


                    Next

                End If
                lds_print.Dispose()
            End If
        Catch ex As Exception

        End Try

        ' The snapshot is taken after all loading so the loaded values count as unchanged.
        CheckOrginal(pnl_main)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)
        CheckOrginal(pnl_bank)
        CheckOrginal(pnl_yutyo)
        CheckOrginal(grp_irai)

    End Sub


    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()

    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    ''' <summary>
    ''' Returns False as soon as one control's current value differs from its ht entry. Text boxes
    ''' compare text, check and radio boxes compare Checked, combo boxes compare SelectedIndex. A
    ''' nested Panel or GroupBox is visited by a recursive call.
    ''' </summary>
    Private Function CheckEdit(o As Object) As Boolean

        For Each c In o.Controls
            Select Case c.GetType.Name 'コントロールタイプ名
                Case "ExTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        Return False
                    End If
                Case "CheckBox"
                    If ht(c.name.ToString) <> c.checked Then
                        Return False
                    End If
                Case "RadioButton"
                    If ht(c.name.ToString) <> c.checked Then
                        Return False
                    End If
                Case "ComboBox"
                    ' The comparison is on position, matching what CheckOrginal stored.
                    If ht(c.name.ToString) <> c.SelectedIndex Then
                        Return False
                    End If
                Case "Panel"
                    CheckEdit(c)
                Case "GroupBox"
                    CheckEdit(c)
                Case "MaskedTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        Return False
                    End If
            End Select
        Next

        Return True
    End Function
    ''' <summary>
    ''' Records each control's current value under its Name, adding the key the first time and
    ''' overwriting it afterwards. Panels and group boxes are walked recursively, so their children
    ''' land in the same table.
    ''' </summary>
    Private Sub CheckOrginal(o As Object)

        For Each c In o.Controls
            Select Case c.GetType.Name 'コントロールタイプ名
                Case "ExTextBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If
                Case "CheckBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If
                Case "RadioButton"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If
                Case "ComboBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.SelectedIndex)
                    Else
                        ht(c.name) = c.SelectedIndex
                    End If
                Case "Panel"
                    CheckOrginal(c)
                Case "GroupBox"
                    CheckOrginal(c)
                Case "MaskedTextBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' This handler and the next one keep only the panel for the checked account type visible.
    ''' </summary>
    Private Sub rb_yutyo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_yutyo.CheckedChanged
        pnl_yutyo.Visible = rb_yutyo.Checked
    End Sub

    Private Sub rb_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bank.CheckedChanged
        pnl_bank.Visible = rb_bank.Checked
    End Sub
    ''' <summary>
    ''' Spreads the postal account number over the fourteen labels, one character per label. An
    ''' empty number clears all of them.
    ''' </summary>
    Private Sub SetAccountNo2() '口座番号　2018/02/02
        Dim TmpKouzaNo As String
        Dim A As Label
        Dim i As Integer = 1
        TmpKouzaNo = txt_company_yubinaccount_no2.Text
        If TmpKouzaNo = "" Then
            For Each A In AccountNo2
                A.Text = ""
                i += 1
            Next
            Exit Sub
        End If
        For Each A In AccountNo2
            ' Mid returns "" past the end of the text, so "12345" fills lbl_d1 to lbl_d5 with 1 to
            ' 5 and blanks lbl_d6 to lbl_d14. Characters beyond the fourteenth are not shown.
            A.Text = Mid(TmpKouzaNo, i, 1)
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the digit labels whenever the account box is validated on leaving it, including
    ''' when it has been emptied.
    ''' </summary>
    Private Sub txt_company_yubinaccount_no2_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles txt_company_yubinaccount_no2.Validating
        SetAccountNo2() '口座番号　2018/02/02
    End Sub
End Class
