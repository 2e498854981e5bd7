' Loads, edits and saves the option screen's settings. On load the form sets up its controls,
' menus, the small-printer list and the font list, then fills the screen through ue_query. Ctrl+S
' saves at once, and closing the form saves only if the user confirms. ue_update turns each radio
' button, check box, combo box and text box into a string and writes it to the INI file through
' SetIniFile, copying several choices into shared ClsGloval fields for the running session. After
' writing, it calls CheckOrginal on the same containers the close handler passes to CheckEdit,
' then clears picture_modflg.
Imports System.Data.SqlClient
Imports cls
Imports cmn.cmnModule
Imports ExTextBoxs

Partial Public Class Frm_option
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A prompt appears when any container gives False from CheckEdit or picture_modflg is set, and
    ''' the default button is No. The close is never cancelled: No discards the edits, and Yes saves
    ''' before the form closes.
    ''' </summary>
    Private Sub Frm_option_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim ret As DialogResult
        ' Or does not short-circuit, so every container is checked. This list holds the same
        ' eighteen containers that ue_update passes to CheckOrginal, so a new settings group must
        ' be added to both lists.
        If CheckEdit(Me.GroupBox2) = False Or CheckEdit(Me.GroupBox3) = False Or _
            CheckEdit(Me.GroupBox7) = False Or CheckEdit(Me.GroupBox8) = False Or CheckEdit(Me.GroupBox14) = False Or _
            CheckEdit(Me.GroupBox9) = False Or CheckEdit(Me.GroupBox10) = False Or _
            CheckEdit(Me.GroupBox11) = False Or CheckEdit(Me.GroupBox12) = False Or CheckEdit(Me.GroupBox13) = False Or _
            CheckEdit(Me.gb_seikyu_nyukin3) = False Or CheckEdit(Me.GroupBox15) = False Or CheckEdit(Me.GroupBox17) = False Or _
            CheckEdit(Me.GroupBox1) = False Or CheckEdit(GroupBox4) = False Or CheckEdit(GroupBox19) = False Or CheckEdit(FlowLayoutPanel2) = False Or _
            CheckEdit(GroupBox5) = False Or picture_modflg = True Then
            ret = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, _
                 MessageBoxDefaultButton.Button2)

            If ret = System.Windows.Forms.DialogResult.Yes Then
                Me.ue_update()
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves without asking. Only Control alone matches, so Ctrl+Shift+S does nothing.
    ''' </summary>
    Private Sub Frm_option_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '更新
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then

            Me.ue_update()

        End If
    End Sub

    Private Sub Frm_option_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '画面項目初期設定処理
        Call InitialSetup()

        'メニュー制御
        Call MenuControl()

        '画面を初期表示する

        SetKogutiKbn()
        SetFont()
        ' Runs last, after SetKogutiKbn and SetFont have filled their combo boxes.
        Me.ue_query()
    End Sub

    ''' <summary>
    ''' Enter (character 13) moves focus forward in tab order, entering nested containers and
    ''' wrapping at the end. No Handles clause is shown, so it acts only on controls that attach it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = Chr(13) Then

            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim strName As String = Me.ActiveControl.GetType().Name

            ' The name is compared exactly, and the cast to TextBox needs ExTextBox to derive from
            ' TextBox. Selecting all lets typing replace the old value.
            If strName = "ExTextBox" Then

                CType(Me.ActiveControl, TextBox).SelectAll()

            End If

        End If

    End Sub

    '前更新処理
    Private Function ue_preupdate() As Boolean

        Return True
    End Function

    '更新
    Private Sub ue_update()

        ' strIni is reused for each setting and overwritten before every write, so no value
        ' carries over between keys.
        Dim strIni As String = ""
        ' The four search radio buttons map to 0 through 3 in the order tested. If none is
        ' checked, SearchFlg keeps its initial value.
        Dim SearchFlg As String = ""

        If Me.rb_search_nasi.Checked = True Then
            SearchFlg = "0"
        ElseIf Me.rb_search_kana.Checked = True Then
            SearchFlg = "1"
        ElseIf Me.rb_search_name.Checked = True Then
            SearchFlg = "2"
        ElseIf Me.rb_search_tel.Checked = True Then
            SearchFlg = "3"
        End If

        cmn.cmnModule.SetIniFile("TYUMONSYO", "searchflg", SearchFlg)

        ' With the check box off, a color whose HTML form is buttonface is still stored as
        ' default. So picking the system control color counts the same as resetting. Other colors
        ' are stored as ToHtml text, such as #FF0000 for an unnamed RGB 255,0,0.
        If Me.CheckBox1.Checked = True Then

            cmn.cmnModule.SetIniFile("SELECTCOLOR", "COLOR", "default")
            Me.cb_color.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Else
            If System.Drawing.ColorTranslator.ToHtml(Me.cb_color.BackColor) = "buttonface" Then

                cmn.cmnModule.SetIniFile("SELECTCOLOR", "COLOR", "default")
                Me.cb_color.BackColor = System.Windows.Forms.Control.DefaultBackColor
            Else

                cmn.cmnModule.SetIniFile("SELECTCOLOR", "COLOR", System.Drawing.ColorTranslator.ToHtml(Me.cb_color.BackColor))
            End If

        End If

        ' The value is written to the INI file and also kept in gs_tyumon_entry for the current
        ' session.
        If rb_v3.Checked = True Then
            Mod_variable.ClsGloval.gs_tyumon_entry = "v3"
        Else
            Mod_variable.ClsGloval.gs_tyumon_entry = "def"
        End If

        cmn.cmnModule.SetIniFile("TYUMONSYO", "tyumon_entry", Mod_variable.ClsGloval.gs_tyumon_entry)
        '***請求書表示区分
        If rb_sei_print.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If

        cmn.cmnModule.SetIniFile("TYUMONSYO", "seikyu_print", strIni)


        If rb_zoom_on.Checked = True Then
            strIni = "1"
            Mod_variable.ClsGloval.gs_zoom = True
        Else
            strIni = "0"
            Mod_variable.ClsGloval.gs_zoom = False
        End If

        cmn.cmnModule.SetIniFile("TYUMONSYO", "zoom", strIni)


        ' The file gets 1 or 0, but gs_rowcopy gets CStr(True), which is "True". The file and the
        ' global use different spellings.
        If rb_copy.Checked = True Then
            strIni = "1"
            Mod_variable.ClsGloval.gs_rowcopy = CStr(True)
        Else
            strIni = "0"
            Mod_variable.ClsGloval.gs_rowcopy = CStr(False)
        End If

        cmn.cmnModule.SetIniFile("TYUMONSYO", "rowcopy", strIni)


        '商品検索・登録結果全行表示
        If rb_allvisi.Checked = True Then
            strIni = "1"
            Mod_variable.ClsGloval.gs_allSyoVisi = "1"
        Else
            strIni = "0"
            Mod_variable.ClsGloval.gs_allSyoVisi = "0"
        End If
        cmn.cmnModule.SetIniFile("TYUMONSYO", "allvisible", strIni)

        '商品単価コピー
        If rb_syotanka_copy.Checked = True Then
            strIni = "copy"
            Mod_variable.ClsGloval.gs_syotankaCopy = CStr(True)
        Else
            strIni = "master"
            Mod_variable.ClsGloval.gs_syotankaCopy = CStr(False)
        End If
        cmn.cmnModule.SetIniFile("TYUMONSYO", "syomaster", strIni)

        '***送り状****************************************

        If rb_hasou_type_te.Checked = True Then
            strIni = "te"
        ElseIf rb_hasou_type_bar.Checked = True Then
            strIni = "bar"
        Else
            strIni = "ka"
        End If
        cmn.cmnModule.SetIniFile("HASSOU", "barcode", strIni)

        If chk_hassou_print.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "hassou_print", strIni)

        If chk_custno_print.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "custno_print", strIni)

        ' takuhai_print has three states, 1, 2 or 0, with 0 as the fallback.
        If rb_takuhai_print.Checked = True Then
            strIni = "1"
        ElseIf rb_irai_nonprint.Checked = True Then
            strIni = "2"
        Else
            strIni = "0"
        End If

        cmn.cmnModule.SetIniFile("OKURIJOU", "takuhai_print", strIni)

        ' This flag is inverted: checked writes 0. The same holds for haitatu_print, soryo_print
        ' and denno_print, while hassou, custno, tekiyo and nosi write 1 when checked.
        If chk_uketuke_print.Checked = True Then
            strIni = "0"
        Else
            strIni = "1"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "uketuke_print", strIni)

        If rb_ukedt_sitei.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "uketuke_sitei", strIni)

        If chk_haitatu_print.Checked = True Then
            strIni = "0"
        Else
            strIni = "1"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "haitatu_print", strIni)

        If chk_soryo_print.Checked = True Then
            strIni = "0"
        Else
            strIni = "1"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "soryo_print", strIni)

        If chk_denno_print.Checked = True Then
            strIni = "0"
        Else
            strIni = "1"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "denno_print", strIni)

        If chk_tekiyo_print.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "tekiyo_print", strIni)

        If chk_nosi_print.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "nosi_print", strIni)

        '***古都プリンタ区分
        strIni = CType(Me.cbo_koguti_print.SelectedValue, String)
        ' With nothing selected, SelectedValue is Nothing, and CType passes Nothing on to
        ' SetIniFile.
        cmn.cmnModule.SetIniFile("OKURIJOU", "koguti_print_kbn", strIni)


        ''***フォント
        strIni = CType(Me.cbo_font.SelectedItem, String)
        ' Uses SelectedItem rather than SelectedValue, so the font list's items themselves are
        ' stored as the string.
        cmn.cmnModule.SetIniFile("OKURIJOU", "okuri_font", strIni)


        If Me.rb_rireki_on.Checked = True Then
            strIni = "1"
        Else
            strIni = "0"
        End If
        cmn.cmnModule.SetIniFile("OKURIJOU", "tyumon_rireki", strIni)

        ' The bank setting uses 1 and 2 rather than 1 and 0, and the same holds for dt_kbn below.
        If rb_sei_bank.Checked = True Then
            Mod_variable.ClsGloval.gs_bankflg = "1"
        Else
            Mod_variable.ClsGloval.gs_bankflg = "2"
        End If

        cmn.cmnModule.SetIniFile("SEIKYU", "bank", Mod_variable.ClsGloval.gs_bankflg)


        If rb_nyu_type_te.Checked Then
            strIni = "te"
        Else
            strIni = "auto"
        End If

        cmn.cmnModule.SetIniFile("SEIKYU", "nyukin_entry", strIni)


        If rb_sei_ukedt.Checked = True Then
            Mod_variable.ClsGloval.gs_seidt_kbn = "1"
        Else
            Mod_variable.ClsGloval.gs_seidt_kbn = "2"
        End If

        cmn.cmnModule.SetIniFile("SEIKYU", "dt_kbn", Mod_variable.ClsGloval.gs_seidt_kbn)

        ' Inverted like the print flags: the non-shrink radio button stores 0 and any other choice
        ' stores 1.
        If Me.rb_nonshrink.Checked Then
            Mod_variable.ClsGloval.gs_shrink = "0"
        Else
            Mod_variable.ClsGloval.gs_shrink = "1"
        End If
        cmn.cmnModule.SetIniFile("SEIKYU", "shrink", Mod_variable.ClsGloval.gs_shrink)

        ' The four note lines are written exactly as typed, with no trimming or length check.
        strIni = Me.txt_sei_biko1.Text
        cmn.cmnModule.SetIniFile("SEIKYU", "biko1", strIni)

        strIni = Me.txt_sei_biko2.Text
        cmn.cmnModule.SetIniFile("SEIKYU", "biko2", strIni)

        strIni = Me.txt_sei_biko3.Text
        cmn.cmnModule.SetIniFile("SEIKYU", "biko3", strIni)
        strIni = Me.txt_sei_biko4.Text
        cmn.cmnModule.SetIniFile("SEIKYU", "biko4", strIni)

        Try
            ' Saved as BMP beside the executable. Any exception, including a missing image, is
            ' ignored, so the settings above stay written and the save message still appears.
            Me.syaban.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        Catch ex As Exception

        End Try

        ' These are the eighteen containers the close handler checks with CheckEdit.
        CheckOrginal(Me.GroupBox11)
        CheckOrginal(Me.GroupBox1)
        CheckOrginal(Me.GroupBox13)
        CheckOrginal(Me.GroupBox2)
        CheckOrginal(Me.GroupBox8)
        CheckOrginal(Me.GroupBox12)
        CheckOrginal(Me.GroupBox9)
        CheckOrginal(Me.GroupBox3)
        CheckOrginal(Me.GroupBox7)
        CheckOrginal(Me.GroupBox10)
        CheckOrginal(Me.gb_seikyu_nyukin3)
        CheckOrginal(Me.GroupBox15)
        CheckOrginal(Me.GroupBox17)
        CheckOrginal(Me.GroupBox19) '請求書発行日付
        CheckOrginal(Me.GroupBox4)
        CheckOrginal(Me.FlowLayoutPanel2)
        CheckOrginal(Me.GroupBox5)
        CheckOrginal(Me.GroupBox14)
        ' Cleared only here, once the image save has been attempted.
        picture_modflg = False

        ' Shown only after every INI write, the image save and the CheckOrginal calls.
        cmn.cmnModule.sWaitTime(1000, "保存しました")

    End Sub


End Class
