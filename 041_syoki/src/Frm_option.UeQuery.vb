' Loads saved option settings into this options form and wires keyboard handling for its input
' controls. ue_query reads one key at a time with GetIniFile into the shared string path. It
' substitutes a default when the value is empty and turns the result into a checked radio button,
' a check box state, a combo selection or text. After all values are loaded it calls
' EntryTypeChanged, picks the image for syaban, passes each settings container to CheckOrginal and
' clears picture_modflg. InitialSetup attaches conKeyPress to the KeyPress event of selected
' controls in those containers, and the two buttons either close the form or hand off to
' ue_update.
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports cmn.cmnModule

Partial Public Class Frm_option
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


#Region "内部変数"

#End Region

#Region "外観項目処理"
    ''' <summary>
    ''' Every setting follows the same pattern: clear path, read the key, replace an empty or
    ''' Nothing result with a per-key default, then select one control of a group. The defaults
    ''' differ from key to key, so a missing entry does not always mean "off".
    ''' </summary>
    Private Sub ue_query()

        '注文入力項目設定処理

        'condition1 : 検索キー
        Dim path As String
        path = ""
        GetIniFile("TYUMONSYO", "searchflg", path)
        ' A missing search key defaults to "0", which selects rb_search_nasi.
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' Values outside "0" to "3", such as "7", fall to Case Else and behave like "0".
        Select Case path

            Case "0"
                rb_search_nasi.Checked = True

            Case "1"
                rb_search_kana.Checked = True
            Case "2"
                rb_search_name.Checked = True
            Case "3"
                rb_search_tel.Checked = True
            Case Else
                rb_search_nasi.Checked = True
        End Select

        path = ""
        ' ColorTranslator.FromHtml throws on text it cannot parse, and the empty Catch swallows
        ' that. In that case the color check box and button keep whatever state they had before.
        Try
            GetIniFile("SELECTCOLOR", "COLOR", path)
            ' The literal "default" or a blank value means no custom color, so the control's
            ' default back color is used. Anything else is parsed as an HTML color, so "#FF0000"
            ' paints cb_color red and unchecks CheckBox1.
            If path = "default" Or cmn.cmnModule.BlankCheckValue(path, cmn.cmnModule.TypeS.Str).ToString.Trim = "" Then
                CheckBox1.Checked = True
                cb_color.BackColor = System.Windows.Forms.Control.DefaultBackColor
            Else
                CheckBox1.Checked = False
                cb_color.BackColor = System.Drawing.ColorTranslator.FromHtml(path)
            End If

        Catch ex As Exception

        End Try

        path = ""
        GetIniFile("TYUMONSYO", "tyumon_entry", path)
        If path = "" Or path Is Nothing Then
            path = "def"
        End If
        ' When ClsGloval.ClsUnit.Premium is False, the stored value is overridden with "v3", so
        ' rb_v3 is selected whatever the INI file says.
        If Not ClsGloval.ClsUnit.Premium Then path = "v3"
        If path = "v3" Then
            rb_v3.Checked = True
        Else
            rb_def.Checked = True
        End If

        GetIniFile("TYUMONSYO", "seikyu_print", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        ' Only "1" selects rb_sei_print, and every other value selects rb_sei_nonprint.
        If path = "1" Then
            rb_sei_print.Checked = True
        Else
            rb_sei_nonprint.Checked = True
        End If

        path = ""
        GetIniFile("TYUMONSYO", "zoom", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' The zoom default is "0", so zoom is off unless the key explicitly holds "1".
        If path = "1" Then
            rb_zoom_on.Checked = True
        Else
            rb_zoom_off.Checked = True
        End If

        path = ""
        GetIniFile("TYUMONSYO", "rowcopy", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        If path = "1" Then
            rb_copy.Checked = True
        Else
            rb_noncopy.Checked = True
        End If

        path = ""
        GetIniFile("TYUMONSYO", "allvisible", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        If path = "1" Then
            rb_allvisi.Checked = True
        Else
            rb_nonvisi.Checked = True
        End If

        path = ""
        GetIniFile("TYUMONSYO", "syomaster", path)
        If path = "" Or path Is Nothing Then
            path = "copy"
        End If

        ' Only the exact value "copy", which is also the default, selects rb_syotanka_copy; any
        ' other text selects rb_syomaster_copy.
        If path = "copy" Then
            rb_syotanka_copy.Checked = True
        Else
            rb_syomaster_copy.Checked = True
        End If

        path = ""
        GetIniFile("HASSOU", "barcode", path)
        If path = "" Or path Is Nothing Then
            path = "te"
        End If

        ' Three outcomes: "te" (the default) and "bar" each select their own button, and any other
        ' stored text selects rb_sakuseikan.
        If path = "te" Then
            rb_hasou_type_te.Checked = True
        ElseIf path = "bar" Then
            rb_hasou_type_bar.Checked = True
        Else
            rb_sakuseikan.Checked = True
        End If

        '送り状印刷設定
        path = ""
        GetIniFile("OKURIJOU", "hassou_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "1" Then
            chk_hassou_print.Checked = True
        Else
            chk_hassou_print.Checked = False
        End If
        path = ""
        GetIniFile("OKURIJOU", "custno_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "1" Then
            chk_custno_print.Checked = True
        Else
            chk_custno_print.Checked = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "takuhai_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' Here "1" selects rb_takuhai_print and "2" selects rb_irai_nonprint. The default "0", or
        ' any unknown value, selects rb_irai_print.
        Select Case path
            Case "1"
                rb_takuhai_print.Checked = True
            Case "2"
                rb_irai_nonprint.Checked = True
            Case Else
                rb_irai_print.Checked = True
        End Select

        path = ""
        GetIniFile("OKURIJOU", "uketuke_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' The sense is inverted for this key: "0" (also the default) means checked. The two date
        ' radio buttons are enabled only while this box is checked, so a stored "1" leaves them
        ' disabled.
        If path = "0" Then
            chk_uketuke_print.Checked = True
            rb_ukedt.Enabled = True
            rb_ukedt_sitei.Enabled = True
        Else
            chk_uketuke_print.Checked = False
            rb_ukedt.Enabled = False
            rb_ukedt_sitei.Enabled = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "uketuke_sitei", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' The date choice is restored even when the buttons were just disabled above, so the saved
        ' selection survives until printing is turned back on.
        If path = "1" Then
            rb_ukedt_sitei.Checked = True
        Else
            rb_ukedt.Checked = True
        End If

        path = ""
        GetIniFile("OKURIJOU", "haitatu_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' Like uketuke_print, "0" or a missing value means checked for haitatu_print, soryo_print
        ' and denno_print.
        If path = "0" Then
            chk_haitatu_print.Checked = True
        Else
            chk_haitatu_print.Checked = False
        End If


        path = ""
        GetIniFile("OKURIJOU", "soryo_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "0" Then
            chk_soryo_print.Checked = True
        Else
            chk_soryo_print.Checked = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "denno_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "0" Then
            chk_denno_print.Checked = True
        Else
            chk_denno_print.Checked = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "tekiyo_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        ' By contrast, tekiyo_print and nosi_print use "1" for checked, so a missing key leaves
        ' them unchecked.
        If path = "1" Then
            chk_tekiyo_print.Checked = True
        Else
            chk_tekiyo_print.Checked = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "nosi_print", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "1" Then
            chk_nosi_print.Checked = True
        Else
            chk_nosi_print.Checked = False
        End If

        path = ""
        GetIniFile("OKURIJOU", "koguti_print_kbn", path)

        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        ' The value is matched against the combo's value member, not its display text, with "1" as
        ' the default.
        cbo_koguti_print.SelectedValue = path
        path = ""

        GetIniFile("OKURIJOU", "okuri_font", path)
        ' Nothing is normalised first so a single blank test can fall back to the font name "ＭＳ
        ' ゴシック". A stored font is applied through SelectedItem and must equal one of the combo's
        ' items to be selected.
        If path Is Nothing Then
            path = ""
        End If
        If path = "" Then
            cbo_font.SelectedItem = "ＭＳ ゴシック"
        Else
            cbo_font.SelectedItem = path
        End If
        path = ""
        GetIniFile("OKURIJOU", "tyumon_rireki", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        If path = "1" Then
            rb_rireki_on.Checked = True
        Else
            rb_rireki_off.Checked = True
        End If
        ' Called only after the order-entry and printing choices above are set, so it sees the
        ' loaded state rather than the designer defaults.
        EntryTypeChanged()


        '請求書入金
        path = ""
        ' Only "1" (the default) selects rb_sei_bank, and anything else selects rb_sei_yubin.
        GetIniFile("SEIKYU", "bank", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        If path = "1" Then
            rb_sei_bank.Checked = True
        Else
            rb_sei_yubin.Checked = True
        End If

        path = ""
        ' "te" is the default and selects manual entry; any other value selects rb_nyu_type_auto.
        GetIniFile("SEIKYU", "nyukin_entry", path)
        If path = "" Or path Is Nothing Then
            path = "te"
        End If

        If path = "te" Then
            rb_nyu_type_te.Checked = True
        Else
            rb_nyu_type_auto.Checked = True
        End If

        path = ""
        GetIniFile("SEIKYU", "dt_kbn", path)
        If path = "" Or path Is Nothing Then
            path = "1"
        End If

        If path = "1" Then
            rb_sei_ukedt.Checked = True
        Else
            rb_sei_seidt.Checked = True
        End If

        path = ""
        ' The default "0" selects rb_nonshrink; only "1" turns on rb_shrink.
        GetIniFile("SEIKYU", "shrink", path)
        If path = "" Or path Is Nothing Then
            path = "0"
        End If

        If path = "1" Then
            rb_shrink.Checked = True
        Else
            rb_nonshrink.Checked = True
        End If


        'コメント取得
        path = ""
        ' The four remark lines are copied as read with no default, so a missing key leaves its
        ' text box empty.
        GetIniFile("SEIKYU", "biko1", path)
        txt_sei_biko1.Text = path

        path = ""
        GetIniFile("SEIKYU", "biko2", path)
        txt_sei_biko2.Text = path

        path = ""
        GetIniFile("SEIKYU", "biko3", path)
        txt_sei_biko3.Text = path

        path = ""
        GetIniFile("SEIKYU", "biko4", path)
        txt_sei_biko4.Text = path

        ' A syaban.bmp placed next to the executable takes precedence over the image embedded in
        ' the resources.
        If My.Computer.FileSystem.FileExists(IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp")) Then
            '柄を表示
            syaban.ImageLocation = IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp")
        Else
            '標準画像を表示
            syaban.Image = My.Resources.syaban
        End If
        ' These calls come after every control has been given its loaded value and after the image
        ' has been chosen, so each container is inspected in its final loaded state.
        CheckOrginal(GroupBox11)
        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox13)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox8)
        CheckOrginal(GroupBox12)
        CheckOrginal(GroupBox9)
        CheckOrginal(GroupBox3)
        CheckOrginal(GroupBox7)
        CheckOrginal(GroupBox10)
        CheckOrginal(gb_seikyu_nyukin3)
        CheckOrginal(GroupBox15)
        CheckOrginal(GroupBox17)
        CheckOrginal(GroupBox19)
        CheckOrginal(GroupBox4)
        CheckOrginal(FlowLayoutPanel2)
        CheckOrginal(GroupBox5)
        CheckOrginal(GroupBox14)
        ' Cleared last, after the ImageLocation or Image assignment above, so the flag is False
        ' once loading finishes.
        picture_modflg = False

    End Sub
    ''' <summary>
    ''' Closes the form without calling ue_update, so nothing is written back.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving is delegated entirely to ue_update.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub
    ''' <summary>
    ''' Controls are matched by the exact runtime type name, so a class derived from RadioButton
    ''' reports its own name and is skipped. Only direct children of each container are visited;
    ''' controls inside a nested panel get no handler.
    ''' </summary>
    Private Sub InitialSetup()
        For Each obj In GroupBox11.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        '発送ラベルの発行設定
        For Each obj In GroupBox2.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox8.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox12.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox1.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each obj In GroupBox14.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each obj In GroupBox4.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox9.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        ' GroupBox3 is the only group whose check boxes and combo boxes receive the handler as
        ' well as its radio buttons.
        For Each obj In GroupBox3.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "CheckBox"
                    AddHandler CType(obj, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(obj, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select

        Next
        For Each obj In GroupBox7.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' This panel contributes check boxes only, which matches the print check boxes being
        ' loaded individually above.
        For Each obj In FlowLayoutPanel2.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "CheckBox"
                    AddHandler CType(obj, CheckBox).KeyPress, AddressOf conKeyPress

            End Select
        Next
        For Each obj In GroupBox15.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox10.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox17.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each obj In GroupBox19.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each obj In gb_seikyu_nyukin3.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                ' The match is on the name "ExTextBox", and the CType to TextBox succeeds only if
                ' that type derives from TextBox; otherwise it throws InvalidCastException at
                ' setup.
                Case "ExTextBox"
                    AddHandler CType(obj, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        ' GroupBox5 is the last container, and GroupBox13, which ue_query passes to CheckOrginal,
        ' gets no key handler here.
        For Each obj In GroupBox5.Controls
            Dim strTypName = obj.GetType.Name

            Select Case strTypName
                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

    End Sub
#End Region


End Class
