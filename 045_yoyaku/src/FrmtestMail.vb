' Builds and edits mail templates of one kind, chosen by is_kbn before the form loads. On load the
' form fills the sender address, lists the template categories for that kind, and turns each
' category's placeholders into buttons that insert tokens into the body. Templates are saved to
' t_mail_hinagata, updated or deleted there, and loaded back through FrmsearchHina. The test send
' uses ue_replace, which fills the placeholders with the sample values from m_hinagata. il_id is
' shared across these steps: 0 means the next save inserts a new row, and any other value means it
' updates that row.
Imports cmn

Public Class FrmtestMail
    Implements cls.If_plugin

    ''' <summary>
    ''' Template kind, filtered on by every query. Callers must set it before Load runs, because the
    ''' title and category list are built only once.
    ''' </summary>
    Public is_kbn As String = "1"
    ''' <summary>
    ''' Id of the template being edited, or 0 for a new one. It is reset to 0 after a save, a delete
    ''' or a "new" click.
    ''' </summary>
    Private il_id As Long = 0
    ''' <summary>
    ''' Holds one kbn for each cmb_syurui item, at the same index. Createcmb_syubutton uses it to
    ''' tell apart categories that share a bunrui_name.
    ''' </summary>
    Private arr_kbn As New List(Of String)
    Private arr_nyukincd As New List(Of String)
    ''' <summary>
    ''' arr_testrep and arr_repchar are parallel lists from gettestArr. Index i pairs a placeholder
    ''' token with its sample value for test mails.
    ''' </summary>
    Private arr_testrep As New List(Of String)
    Private arr_repchar As New List(Of String)

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_test.Click
        Dim li_mail As New Cls_mail
        ' The body sent is the edited text with its placeholders filled from the sample values.
        If li_mail.SendMail(txt_mail.Text, "", txt_kenmei.Text, ue_replace, "", True, False) = False Then
            MessageBox.Show("送信に失敗しました。")
            Return
        End If
        MessageBox.Show("テストメールを送信しました。")


    End Sub
    ''' <summary>
    ''' Fills the body's placeholders for a test mail. Longer tokens are handled first, so a short
    ''' token cannot break a longer token that contains it.
    ''' </summary>
    Private Function ue_replace() As String
        ue_replace = ""

        Dim replace_str As String = rt_honbun.Text
        For Each i As Integer In Enumerable.Range(0, arr_repchar.Count).OrderByDescending(Function(k) arr_repchar(k).Length)
            ' Turns a token such as 【氏名】 into 【[^】]*氏名[^【]*】. This also matches bracketed text
            ' around the name, for example 【お客様:氏名】.
            Dim matchline As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(arr_repchar.Item(i).Insert(arr_repchar.Item(i).Length - 1, "[^【]*").Insert(1, "[^】]*"))

            Dim mc As System.Text.RegularExpressions.MatchCollection = matchline.Matches(replace_str)
            Dim IsMatch As Boolean = False

            For Each m As System.Text.RegularExpressions.Match In mc

                While (m.Success)
                    Dim chk As String = arr_repchar.Item(i).Replace("【", "").Replace("】", "")

                    ' For 【お客様:氏名】 with the sample value 山田, the token text is replaced and the
                    ' brackets are dropped, giving お客様:山田.
                    Dim replace_val As String = m.Value.Replace(chk, arr_testrep.Item(i)).Replace("【", "").Replace("】", "")

                    ' An empty sample value removes the whole bracketed match, including any text
                    ' around the token inside the brackets.
                    If arr_testrep.Item(i) = "" Then
                        replace_str = replace_str.Replace(m.Value, "")
                    Else
                        replace_str = replace_str.Replace(m.Value, replace_val)
                    End If

                    m = m.NextMatch()
                End While
                IsMatch = True
            Next

            ' When the pattern found nothing, a plain text replace of the token is tried instead.
            If IsMatch = False Then
                replace_str = replace_str.Replace(arr_repchar.Item(i), arr_testrep.Item(i))
            End If

        Next
        ' 【タブ】 is always turned into a real tab, after all the placeholders are done.
        replace_str = replace_str.Replace("【タブ】", vbTab)
        Return replace_str

    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Close()

    End Sub

    Private Sub FrmtestMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        ' Kinds with no title given here, such as 1, keep the designer's title.
        If is_kbn = "2" Then
            Me.Text = "発送確認連絡メール雛形作成"
        ElseIf is_kbn = "3" Then
            Me.Text = "発送完了連絡メール雛形作成"
        ElseIf is_kbn = "5" Then
            Me.Text = "お知らせ連絡メール雛形作成"
        ElseIf is_kbn = "6" Then
            Me.Text = "受付確認連絡メール雛形作成"

        End If

        ' The steps run in this order: sender address, Enter-key moves, categories and buttons,
        ' then sample values for test mails.
        IntialAdd()
        AddHandler txt_hinagata.KeyPress, AddressOf Me.conKeyPress
        AddHandler txt_kenmei.KeyPress, AddressOf Me.conKeyPress
        AddHandler txt_mail.KeyPress, AddressOf Me.conKeyPress

        Createcmb_syurui()
        Createcmb_nyukin()
        gettestArr()
        txt_mail.Select()

    End Sub
    ''' <summary>
    ''' Enter moves focus along address, template name, subject, then body, and selects the text in
    ''' the next box. Each sender must be an ExTextBox.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then

            Select Case CType(sender, ExTextBoxs.ExTextBox).Name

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


    Private Sub IntialAdd()
        Dim li_mail As New Cls_mail
        ' If the server info cannot be read, the address box is left as it is.
        If li_mail.GetServerinfo = False Then
            Return
        End If

        txt_mail.Text = li_mail.fromadd


    End Sub
    Private Sub Createcmb_syurui()

        Dim ls_Sql As String = ""
        ' Each kind lists its own kbn together with the shared kbn 9. Kind 5 keeps only two
        ' category names, and kind 6 leaves out one. GROUP BY gives each distinct pair once.
        If is_kbn = "5" Then
            ls_Sql = "SELECT kbn, bunrui_name FROM m_hinagata Where kbn = '9' and ( bunrui_name = '依頼主'  or bunrui_name = 'その他' )  "
            ls_Sql += " GROUP BY kbn, bunrui_name "
        ElseIf is_kbn = "1" Then
            ls_Sql = "SELECT kbn, bunrui_name FROM m_hinagata Where kbn in ('1','9')  "
            ls_Sql += " GROUP BY kbn, bunrui_name "
        ElseIf is_kbn = "6" Then
            ls_Sql = "SELECT kbn, bunrui_name FROM m_hinagata Where kbn in ('5','9') and bunrui_name <> '請求先'  "
            ls_Sql += " GROUP BY kbn, bunrui_name "

        Else
            ls_Sql = "SELECT kbn, bunrui_name FROM m_hinagata Where kbn IN ('3','9')"
            ls_Sql += " GROUP BY kbn, bunrui_name "


        End If

        Dim ds As New DataSet
        If MySqlSelect(ls_Sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            ' Adding here keeps arr_kbn and the combo items at matching indexes.
            arr_kbn.Add(dr("kbn").ToString)
            cmb_syurui.Items.Add(dr("bunrui_name").ToString)
        Next

        If cmb_syurui.Items.Count > 0 Then
            ' Setting the index also raises SelectedIndexChanged, so the buttons are built twice.
            ' Createcmb_syubutton clears the old buttons first, so no duplicates appear.
            cmb_syurui.SelectedIndex = 0
            Createcmb_syubutton()
        End If

    End Sub
    ''' <summary>
    ''' Loads every placeholder from all categories, not just the selected one, so a test mail fills
    ''' tokens whatever category they came from.
    ''' </summary>
    Private Sub gettestArr()

        Dim ls_Sql As String = ""

        ls_Sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace FROM m_hinagata"
        Dim ds As New DataSet
        If MySqlSelect(ls_Sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            arr_testrep.Add(dr("test_replace").ToString)
            arr_repchar.Add(dr("replace_char").ToString)
        Next dr


    End Sub
    Private Sub Createcmb_syubutton()

        ' Disposing a control takes it out of the collection, so the loop runs from the end to
        ' keep the indexes valid.
        For i As Integer = flp_button.Controls.Count - 1 To 0 Step -1
            flp_button.Controls(i).Dispose()
        Next
        flp_button.Controls.Clear()
        Dim ls_Sql As String = ""
        ls_Sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace FROM m_hinagata"
        ' Quotes are doubled to keep the text a literal. The kbn comes from arr_kbn at the
        ' selected index, so two categories with the same name under different kbn values stay
        ' apart.
        ls_Sql += " Where bunrui_name = '" & cmb_syurui.Text.Replace("'", "''") & "' and kbn = ('" & arr_kbn.Item(cmb_syurui.SelectedIndex.ToString).Replace("'", "''") & "')"
        ls_Sql += " ORDER BY ID"

        Dim ds As New DataSet
        If MySqlSelect(ls_Sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows

            Dim li_exbut As New Cls_exbutton
            li_exbut.is_bunrui_name = dr("bunrui_name").ToString
            li_exbut.is_kbn = is_kbn
            li_exbut.is_replace = dr("replace_char").ToString
            ' ID is assigned unconverted from the row, which relies on an implicit conversion to
            ' il_id's type.
            li_exbut.il_id = dr("ID")
            li_exbut.Text = dr("button_name").ToString
            li_exbut.Dock = DockStyle.Top
            li_exbut.Height = 49


            AddHandler li_exbut.Click, AddressOf cmb_click
            flp_button.Controls.Add(li_exbut)
        Next dr

    End Sub
    Private Sub Createcmb_nyukin()


    End Sub


    Private Sub cmb_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The caret position is read before Text is replaced, because setting Text resets the
        ' selection. For a caret at 5 and the four-character token 【氏名】, the caret ends at 9, just
        ' after the inserted token.
        Dim li_str As Integer = rt_honbun.SelectionStart
        li_str += (CType(sender, Cls_exbutton).is_replace.Length)
        rt_honbun.Text = rt_honbun.Text.Insert(rt_honbun.SelectionStart, CType(sender, Cls_exbutton).is_replace)
        rt_honbun.SelectionStart = li_str
        rt_honbun.Focus()

    End Sub
    Private Sub cmb_syurui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syurui.SelectedIndexChanged

        Createcmb_syubutton()
    End Sub
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click


        ' Template name, subject and body must all be filled in before ue_save is called. The
        ' address is not checked.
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
    Private Sub ue_save()

        Dim ls_Sql As String = ""

        ' There are seven slots because the update needs seven values. The insert fills only six,
        ' and the statement's ? markers bind by position.
        Dim ars_param() As String = New String() {"", "", "", "", "", "", ""}
        Dim ars_value() As String = New String() {"", "", "", "", "", "", ""}

        If il_id = 0 Then
            ls_Sql = "INSERT INTO [t_mail_hinagata]"
            ls_Sql += " ([kbn] ,[nyukin_cd] ,[kenmei]  ,[honbun], hinagata_name, emailadd)"
            ls_Sql += " VALUES (?  ,?  ,?  ,?, ?, ?)"
            ars_param(0) = "@kbn"
            ars_param(1) = "@nyukin_cd"
            ars_param(2) = "@kenmei"
            ars_param(3) = "@honbun"
            ars_param(4) = "@hinagata"
            ars_param(5) = "@emailadd"

            ars_value(0) = is_kbn
            ' nyukin_cd is always saved as an empty string.
            ars_value(1) = ""
            ars_value(2) = txt_kenmei.Text
            ars_value(3) = rt_honbun.Text
            ars_value(4) = txt_hinagata.Text
            ars_value(5) = txt_mail.Text
        Else
            ls_Sql = "UPDATE t_mail_hinagata SET nyukin_cd = ?, kenmei = ?, honbun = ?, hinagata_name = ?, emailadd = ? "
            ' An update matches on both kbn and id, so it changes nothing if the row belongs to
            ' another kind.
            ls_Sql += " WHere kbn = ? AND id = ?"
            ars_param(0) = "@nyukin_cd"
            ars_param(1) = "@kenmei"
            ars_param(2) = "@honbun"
            ars_param(3) = "@hinagata"
            ars_param(4) = "@mail"
            ars_param(5) = "@kbn"
            ars_param(6) = "@id"

            ars_value(0) = ""
            ars_value(1) = txt_kenmei.Text
            ars_value(2) = rt_honbun.Text
            ars_value(3) = txt_hinagata.Text
            ars_value(4) = txt_mail.Text
            ars_value(5) = is_kbn
            ' The Long id is stored as a string in the value array.
            ars_value(6) = il_id
        End If


        If ParmExecute(ls_Sql, ars_param, ars_value, True) = False Then
            Return
        End If

        sWaitTime(1000, "保存しました")
        ' After a save the form goes back to new mode and keeps only the address. The next save
        ' therefore inserts, even right after an update.
        il_id = 0
        txt_hinagata.Text = ""
        txt_kenmei.Text = ""
        rt_honbun.Text = ""

    End Sub

    Private Sub cb_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_select.Click

        Dim li_form As New FrmsearchHina
        li_form.is_kbn = is_kbn
        li_form.ShowDialog()

        ' The dialog is disposed on both paths, and a template is loaded only when ib_rt reports a
        ' selection.
        If li_form.ib_rt = False Then
            li_form.Dispose()
            Return
        End If
        ue_query(li_form.il_id)
        li_form.Dispose()

    End Sub
    Private Sub ue_query(ByVal id As String)

        ' Set before the query, so if no row comes back, il_id keeps the requested id while the
        ' fields stay unchanged.
        il_id = id
        Dim ls_Sql As String = ""
        ls_Sql = "SELECT [kbn]"
        ls_Sql += ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, emailadd FROM [t_mail_hinagata]"
        ls_Sql += " Where id = '" & id & "' ORDER BY ID"
        Dim ds As New DataSet
        If MySqlSelect(ls_Sql, ds, True) = False Then
            Return
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            txt_kenmei.Text = dr("kenmei").ToString
            rt_honbun.Text = dr("honbun").ToString
            txt_hinagata.Text = dr("hinagata_name").ToString
            txt_mail.Text = dr("emailadd").ToString
            ' The row's own id is written back, converted to a Long.
            il_id = dr("id").ToString
        Next

    End Sub
    Private Sub cb_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del.Click

        If MessageBox.Show("削除しますがよろしいですか？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return
        End If
        Dim ls_Sql As String = ""

        ls_Sql = "DELETE FROM t_mail_hinagata"
        ' Deletes the loaded template by il_id. With nothing loaded, il_id is 0.
        ls_Sql += " Where id = '" & il_id.ToString & "' "
        If MySqlDelete(ls_Sql, True) = False Then
            Return

        End If
        il_id = 0
        txt_hinagata.Text = ""
        rt_honbun.Text = ""
        txt_kenmei.Text = ""
        sWaitTime(1000, "削除しました")

    End Sub

    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        ' Puts the form back in new mode, so the next save inserts. The address box is kept.
        il_id = 0
        txt_hinagata.Text = ""
        rt_honbun.Text = ""
        txt_kenmei.Text = ""
    End Sub

    ''' <summary>
    ''' Plugin hook that returns the application-wide object, shared with the host through
    ''' GlovalValiable.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' The host must pass a cls.Cls_GlovalValiable, otherwise the cast throws.
        GlovalValiable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

End Class
