' Provides a screen for editing, saving, loading, deleting and test-sending deposit mail templates
' stored in t_mail_hinagata, filtered by the kind code in is_kbn. On load it fills the category
' and deposit combos from the database, builds one insert button per placeholder of the chosen
' category, and reads every placeholder with its test value from m_hinagata. The buttons insert
' placeholders into the body, and a test send swaps them for their test values. il_id links the
' loaded record to save and delete, with 0 meaning the next save inserts a new row.
Imports System.Text.RegularExpressions
Imports cmn

Public Class FrmtestMail_nyukin
    Implements cls.If_plugin

    ''' <summary>
    ''' Kind code used to filter categories, tag buttons, filter the search dialog and fill the kbn
    ''' column on save and update.
    ''' </summary>
    Public is_kbn As String = "4"
    ''' <summary>
    ''' Id of the template currently loaded; 0 means none, so ue_save inserts instead of updating.
    ''' </summary>
    Private il_id As Long = 0

    ''' <summary>
    ''' arr_kbn runs parallel to cmb_syurui items and arr_nyukincd to cmb_nyukin items, matched by
    ''' index; arr_repchar and arr_testrep are parallel by m_hinagata row.
    ''' </summary>
    Dim arr_kbn As New List(Of String)
    Dim arr_nyukincd As New List(Of String)
    Dim arr_testrep As New List(Of String)
    Dim arr_repchar As New List(Of String)
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_test.Click
        Dim cl_mail As New Cls_mail
        ' Sends to the address in txt_mail, using the subject box and the body after placeholders
        ' are swapped for test values.
        If cl_mail.SendMail(txt_mail.Text, "", txt_kenmei.Text, ue_replace(), "", True, False) = False Then
            MessageBox.Show("送信に失敗しました。")
            Return
        End If
        MessageBox.Show("テストメールを送信しました。")
    End Sub

    Private Function ue_replace() As String

        Dim ls_text As String = rt_honbun.Text
        ' Placeholders are handled longest first: the pattern for 【名前】 would also match 【名前カナ】, so
        ' the longer one must be replaced before the shorter pattern can consume it.
        For Each i As Integer In Enumerable.Range(0, arr_repchar.Count).OrderByDescending(Function(k) arr_repchar(k).Length)
            ' The pattern allows extra text inside the brackets on either side of the name: for
            ' "【名前】", inserting at Length-1 gives "【名前[^【]*】", then inserting at 1 gives
            ' "【[^】]*名前[^【]*】".
            Dim rgx As New Regex(arr_repchar(i).Insert(arr_repchar(i).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            Dim mc As MatchCollection = rgx.Matches(ls_text)
            Dim tf As Boolean = False
            For Each mch As Match In mc
                Do While mch.Success
                    Dim ls_str As String = arr_repchar(i).Replace("【", "").Replace("】", "")
                    ' The match keeps its surrounding text and drops only the brackets: with test
                    ' value "テスト", "【御名前様】" becomes "御テスト様".
                    Dim ls_rep As String = mch.Value.Replace(ls_str, arr_testrep(i)).Replace("【", "").Replace("】", "")
                    ' An empty test value removes the whole match, including any text around the
                    ' name.
                    If arr_testrep(i) = "" Then
                        ls_text = ls_text.Replace(mch.Value, "")
                    Else
                        ls_text = ls_text.Replace(mch.Value, ls_rep)
                    End If
                    mch = mch.NextMatch
                Loop
                tf = True
            Next
            ' If the pattern found nothing, a literal replacement of the placeholder is still
            ' tried.
            If tf = False Then
                ls_text = ls_text.Replace(arr_repchar(i), arr_testrep(i))
            End If
        Next
        ' The tab placeholder is turned into a real tab character only after all table
        ' placeholders are done.
        ls_text = ls_text.Replace("【タブ】", vbTab)

        Return ls_text
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the category combo must be filled before its buttons are built, and
    ''' gettestArr must fill the replacement lists before a test send.
    ''' </summary>
    Private Sub FrmtestMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Maximized
        AddHandler cmb_nyukin.KeyPress, AddressOf conKeyPress2
        AddHandler txt_hinagata.KeyPress, AddressOf conKeyPress
        AddHandler txt_kenmei.KeyPress, AddressOf conKeyPress
        AddHandler txt_mail.KeyPress, AddressOf conKeyPress
        IntialAdd()
        Createcmb_syurui()
        Createcmb_nyukin()
        gettestArr()
        cmb_nyukin.Select()
    End Sub
    ''' <summary>
    ''' Enter moves focus along the chain mail, template name, subject, body, selecting the target's
    ''' text; it is attached only to these ExTextBox controls.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case DirectCast(sender, ExTextBoxs.ExTextBox).Name
                Case "txt_mail"
                    txt_hinagata.Select()
                    txt_hinagata.SelectAll()
                Case "txt_hinagata"
                    txt_kenmei.Select()
                    txt_kenmei.SelectAll()
                Case "txt_kenmei"
                    rt_honbun.Select()
                    rt_honbun.SelectAll()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Attached only to cmb_nyukin, so Enter there moves focus to the mail address box.
    ''' </summary>
    Private Sub conKeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case DirectCast(sender, ComboBox).Name
                Case "cmb_nyukin"
                    txt_mail.Select()
                    txt_mail.SelectAll()
                Case "txt_mail"
                    txt_hinagata.Select()
                    txt_hinagata.SelectAll()
                Case "txt_hinagata"
                    txt_kenmei.Select()
                    txt_kenmei.SelectAll()
                Case "txt_kenmei"
                    rt_honbun.Select()
                    rt_honbun.SelectAll()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Fills the sender address from the mail server settings, leaving it unchanged if they cannot
    ''' be read.
    ''' </summary>
    Private Sub IntialAdd()
        Dim cl_mail As New Cls_mail
        If cl_mail.GetServerinfo = False Then

        Else
            txt_mail.Text = cl_mail.fromadd
        End If
    End Sub

    Private Sub Createcmb_syurui()
        Dim ls_sql As String = ""

        'm_hinagata
        ls_sql = "SELECT kbn, bunrui_name FROM m_hinagata Where kbn = '" & Replace(is_kbn, "'", "''") & "' or ( kbn = '9' and bunrui_name = '請求先' ) or ( kbn = '9' and bunrui_name = 'その他' ) "
        ls_sql &= " GROUP BY kbn, bunrui_name "

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return
        End If


        For Each dr As DataRow In ds.Tables(0).Rows
            arr_kbn.Add(dr("kbn").ToString)
            cmb_syurui.Items.Add(dr("bunrui_name").ToString)
        Next
        If cmb_syurui.Items.Count > 0 Then
            ' Selecting index 0 raises SelectedIndexChanged, which also rebuilds the buttons; the
            ' rebuild clears old buttons first, so repeating it is harmless.
            cmb_syurui.SelectedIndex = 0
            Createcmb_syubutton()
        End If

    End Sub
    ''' <summary>
    ''' Loads every placeholder from all categories, so test sends replace placeholders whatever
    ''' category is shown.
    ''' </summary>
    Private Sub gettestArr()
        Dim ls_sql As String = ""

        'm_hinagata
        ls_sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace FROM m_hinagata"

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            arr_testrep.Add(dr("test_replace").ToString)
            arr_repchar.Add(dr("replace_char").ToString)
        Next
    End Sub
    Private Sub Createcmb_syubutton()
        ' Disposing a control removes it from the panel, so the loop shrinks the collection until
        ' it is empty.
        Do While flp_button.Controls.Count > 0
            flp_button.Controls(0).Dispose()
        Loop
        flp_button.Controls.Clear()
        Dim ls_sql As String = ""

        'm_hinagata
        ls_sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace FROM m_hinagata"

        ' The category's kind comes from arr_kbn at the same index, since the same name may exist
        ' under different kinds.
        ls_sql &= " Where bunrui_name = '" & Replace(cmb_syurui.Text, "'", "''") & _
            "' and kbn = ('" + Replace(arr_kbn.Item(cmb_syurui.SelectedIndex.ToString), "'", "''") + "')"

        ls_sql &= " ORDER BY ID"

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return
        End If

        Dim btn As Cls_exbutton
        For Each dr As DataRow In ds.Tables(0).Rows
            btn = New Cls_exbutton
            btn.is_bunrui_name = dr("bunrui_name").ToString
            btn.is_kbn = is_kbn
            btn.is_replace = dr("replace_char").ToString
            btn.il_id = CLng(dr("ID"))
            btn.Text = dr("button_name").ToString
            btn.Dock = DockStyle.Top
            btn.Height = 49
            ' Each button keeps its placeholder text in is_replace for cmb_click.
            AddHandler btn.Click, AddressOf cmb_click
            flp_button.Controls.Add(btn)
        Next

    End Sub
    ''' <summary>
    ''' Deposit types are limited to the current company from the global settings; the first entry
    ''' is selected by default.
    ''' </summary>
    Private Sub Createcmb_nyukin()
        Dim ls_sql As String = ""

        ls_sql = "SELECT nyukin_cd, nyukin_name FROM Nyukin"
        ls_sql &= " Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return
        End If


        For Each dr As DataRow In ds.Tables(0).Rows
            cmb_nyukin.Items.Add(dr("nyukin_name").ToString)
            arr_nyukincd.Add(dr("nyukin_cd").ToString)

        Next
        cmb_nyukin.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Assigning Text resets the caret, so the new position is worked out first: caret at 5 with a
    ''' 4-character placeholder ends at 9.
    ''' </summary>
    Private Sub cmb_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim li_cursor As Integer
        li_cursor = rt_honbun.SelectionStart
        li_cursor = li_cursor + DirectCast(sender, Cls_exbutton).is_replace.Length
        rt_honbun.Text = rt_honbun.Text.Insert(rt_honbun.SelectionStart, DirectCast(sender, Cls_exbutton).is_replace)
        rt_honbun.SelectionStart = li_cursor
        rt_honbun.Focus()
    End Sub

    Private Sub cmb_syurui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syurui.SelectedIndexChanged
        Createcmb_syubutton()
    End Sub


    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        If txt_hinagata.Text = "" Then
            MessageBox.Show("雛形名が入力されていません")
            Return
        End If
        If txt_kenmei.Text = "" Then
            MessageBox.Show("件名が入力されていません。")
            Return
        End If
        If rt_honbun.Text = "" Then
            MessageBox.Show("本文が入力されていません。")
            Return
        End If
        ue_save()
    End Sub
    ''' <summary>
    ''' Parameters are positional "?", so the ls_vals order must follow the column order in each
    ''' statement; the ls_para names only label them. The insert fills six slots and leaves the
    ''' seventh empty.
    ''' </summary>
    Private Sub ue_save()

        Dim ls_sql As String = ""
        Dim ls_para() As String = {"", "", "", "", "", "", ""}
        Dim ls_vals() As String = {"", "", "", "", "", "", ""}

        If il_id = 0 Then
            ls_sql = "INSERT INTO [t_mail_hinagata]"
            ls_sql &= " ([kbn] ,[nyukin_cd] ,[kenmei]  ,[honbun], hinagata_name, emailadd)"
            ls_sql &= " VALUES (?  ,?  ,?  ,?, ?, ?)"
            ls_para(0) = "@kbn"
            ls_para(1) = "@nyukin_cd"
            ls_para(2) = "@kenmei"
            ls_para(3) = "@honbun"
            ls_para(4) = "@hinagata"
            ls_para(5) = "@emailadd"

            ls_vals(0) = is_kbn
            ls_vals(1) = arr_nyukincd.Item(cmb_nyukin.SelectedIndex)
            ls_vals(2) = txt_kenmei.Text
            ls_vals(3) = rt_honbun.Text
            ls_vals(4) = txt_hinagata.Text
            ls_vals(5) = txt_mail.Text
        Else
            ls_sql = "UPDATE t_mail_hinagata SET nyukin_cd = ?, kenmei = ?, honbun = ?, hinagata_name = ?, emailadd = ? "
            ls_sql &= " WHere kbn = ? AND id = ?"

            ls_para(0) = "@nyukin_cd"
            ls_para(1) = "@kenmei"
            ls_para(2) = "@honbun"
            ls_para(3) = "@hinagata"
            ls_para(4) = "@mail"
            ls_para(5) = "@kbn"
            ls_para(6) = "@id"

            ls_vals(0) = arr_nyukincd.Item(cmb_nyukin.SelectedIndex)
            ls_vals(1) = txt_kenmei.Text
            ls_vals(2) = rt_honbun.Text
            ls_vals(3) = txt_hinagata.Text
            ls_vals(4) = txt_mail.Text
            ls_vals(5) = is_kbn
            ls_vals(6) = CStr(il_id)

        End If
        If ParmExecute(ls_sql, ls_para, ls_vals, True) = False Then
            Return
        End If
        ' After a save the form returns to new-template mode, but the mail address is kept.
        sWaitTime(1000, "保存しました")
        il_id = 0
        txt_hinagata.Text = ""
        txt_kenmei.Text = ""
        rt_honbun.Text = ""
    End Sub
    Private Sub cb_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_select.Click
        Dim frmSe As New FrmsearchHina
        frmSe.is_kbn = is_kbn
        frmSe.ShowDialog()
        ' ib_rt false means the dialog closed without a choice, so nothing is loaded.
        If frmSe.ib_rt = False Then
            frmSe.Dispose()
            Return
        End If
        ue_query(CStr(frmSe.il_id))
        frmSe.Dispose()

    End Sub
    Private Sub ue_query(ByVal id As String)
        ' il_id is set before the query runs, so it keeps the chosen id even if loading fails.
        il_id = CLng(id)
        Dim ls_sql As String = ""

        ls_sql = "SELECT [kbn]"
        ls_sql &= ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, emailadd FROM [t_mail_hinagata]"
        ls_sql &= " Where id = '" & id & "' ORDER BY ID"

        Dim ds As New DataSet
        If MySqlSelect(ls_sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            txt_kenmei.Text = dr("kenmei").ToString
            rt_honbun.Text = dr("honbun").ToString
            txt_hinagata.Text = dr("hinagata_name").ToString
            txt_mail.Text = dr("emailadd").ToString

            ' If the saved deposit code is not in this company's list, the combo falls back to the
            ' first entry.
            If arr_nyukincd.IndexOf(dr("nyukin_cd").ToString) >= 0 Then
                cmb_nyukin.SelectedIndex = arr_nyukincd.IndexOf(dr("nyukin_cd").ToString)
            Else
                cmb_nyukin.SelectedIndex = 0
            End If
            il_id = CLng(dr("id").ToString)
        Next

    End Sub

    Private Sub cb_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del.Click
        If MessageBox.Show("削除しますがよろしいですか？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return
        End If
        Dim ls_sql As String = ""

        ls_sql = "DELETE FROM t_mail_hinagata"

        ' Deletes the currently loaded id, then clears the form back to new-template mode.
        ls_sql &= " Where id = '" & il_id.ToString & "' "
        If MySqlDelete(ls_sql, True) = False Then
            Return
        End If
        il_id = 0
        txt_hinagata.Text = ""
        rt_honbun.Text = ""
        txt_kenmei.Text = ""
        sWaitTime(1000, "削除しました")
    End Sub

    ''' <summary>
    ''' Clears the fields and il_id so the next save inserts; the mail address and deposit choice
    ''' stay as they are.
    ''' </summary>
    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        il_id = 0
        txt_hinagata.Text = ""
        rt_honbun.Text = ""
        txt_kenmei.Text = ""
    End Sub

    ''' <summary>
    ''' グロバール変数の管理
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the shared global object, which must be a cls.Cls_GlovalValiable or DirectCast
    ''' throws.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
    End Sub
End Class
