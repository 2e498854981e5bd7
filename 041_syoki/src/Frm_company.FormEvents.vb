' Edits a company record (name, address, tax rate, bank and postal accounts) and manages unsaved
' changes. On load it wires Enter-key navigation into the input controls of the main panel and
' three group boxes, runs InitialSetup, then calls ue_query with the company value held in the
' shared global object. Closing asks whether to save when any container reports edits through
' CheckEdit, and saving there goes through ue_preupdate before ue_update. ue_new clears the fields
' and calls CheckOrginal on the same four containers that CheckEdit later checks. GetValue and
' SetValue expose that global object through the plugin interface.
Partial Public Class Frm_company
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub Frm_company_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Or, not OrElse, so all four CheckEdit calls run. Any one returning False shows the
        ' prompt, and its default button is No.
        If CheckEdit(pnl_main) = False Or CheckEdit(GroupBox1) = False Or CheckEdit(GroupBox2) = False Or CheckEdit(GroupBox3) = False Then
            Dim res As System.Windows.Forms.DialogResult = _
                                MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                                                "保存の確認", _
                                                MessageBoxButtons.YesNo, _
                                                MessageBoxIcon.None, _
                                                MessageBoxDefaultButton.Button2)
            ' Answering No, or having no edits at all, lets the form close without saving.
            If res = DialogResult.Yes Then
                ' If the entered data does not pass ue_preupdate, e.Cancel keeps the form open so
                ' the edits are not lost.
                If ue_preupdate() = False Then
                    e.Cancel = True
                    Return
                End If
                ' Reached only after ue_preupdate succeeds. The close then goes ahead.
                ue_update()
            End If
        End If
    End Sub

    Private Sub Frm_company_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must equal Control exactly, so Ctrl+Shift+S does not trigger the save.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ue_update()
        End If
    End Sub

    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Controls are matched by type name. An ExTextBox is cast to TextBox, so it must derive
        ' from it, while a plain TextBox matches no branch. Only direct children are scanned, and
        ' each group box accepts fewer types than the panel; GroupBox3 accepts only ExTextBox.
        For Each obj As Object In pnl_main.Controls
            Dim s As String = obj.GetType.Name
            If s = "ExTextBox" Then
                AddHandler CType(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
            ElseIf s = "MaskedTextBox" Then
                AddHandler CType(obj, MaskedTextBox).KeyPress, AddressOf Me.conKeyPress
            ElseIf s = "ComboBox" Then
                AddHandler CType(obj, ComboBox).KeyPress, AddressOf Me.conKeyPress
            ElseIf s = "RadioButton" Then
                AddHandler CType(obj, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End If
        Next
        For Each obj As Object In GroupBox1.Controls
            Dim s As String = obj.GetType.Name
            If s = "ExTextBox" Then
                AddHandler CType(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
            ElseIf s = "ComboBox" Then
                AddHandler CType(obj, ComboBox).KeyPress, AddressOf Me.conKeyPress
            End If
        Next
        For Each obj As Object In GroupBox2.Controls
            Dim s As String = obj.GetType.Name
            If s = "ExTextBox" Then
                AddHandler CType(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
            ElseIf s = "ComboBox" Then
                AddHandler CType(obj, ComboBox).KeyPress, AddressOf Me.conKeyPress
            End If
        Next
        For Each obj As Object In GroupBox3.Controls
            Dim s As String = obj.GetType.Name
            If s = "ExTextBox" Then
                AddHandler CType(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
            End If
        Next

        ' Handlers are attached before InitialSetup and the initial query run.
        InitialSetup()

        ue_query(Mod_variable.ClsGloval.gs_company)
    End Sub

    ''' <summary>
    ''' On Enter, focus moves to the next tab stop, including nested controls and wrapping to the
    ''' first. The newly focused text box then has its text selected, so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        ' 入力されたキーはEnterキーですか？
        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Enterキーが押されたとき、次のコントロールへフォーカスを移動
            Dim ret As Boolean

            '次のコントロールにフォーカスを移動する
            ret = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ' Other control types, such as ComboBox, get the focus move only.
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the shared global object itself, so callers see later changes made to it.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Replaces the module-level global. CType throws if val is not a Cls_GlovalValiable.
        Mod_variable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
        Return
    End Sub

    Private Sub ue_new()
        ' With is_dbcd empty, ue_preupdate requires a code and calls DoubleChack before the save.
        is_dbcd = Nothing

        txt_compny_cd.Enabled = True
        txt_compny_cd.Text = ""
        txt_company_name.Text = ""
        txt_daihyo_name.Text = ""
        txt_company_zip.Text = ""
        txt_company_add1.Text = ""
        txt_company_add2.Text = ""
        txt_company_tel.Text = ""
        txt_company_fax.Text = ""
        txt_company_email.Text = ""
        ' Written as yyyy/MM so that ue_preupdate can append "/01" and parse it as a date.
        txt_season_dt.Text = DateTime.Today.ToString("yyyy/MM")
        txt_tax_rates.Text = "8"
        rb_intax.Checked = True
        cbo_hasusyori_kbn.SelectedIndex = 0
        txt_lcd.Text = ""
        txt_rcd.Text = ""
        cbx_company_bank_flg.SelectedIndex = 0
        txt_company_bank.Text = ""
        txt_company_bank_branch.Text = ""
        txt_company_bankaccount_name.Text = ""
        txt_company_bankaccount_no.Text = ""
        cbx_company_bank_flg2.SelectedIndex = 0
        txt_company_bank2.Text = ""
        txt_company_bank_branch2.Text = ""
        txt_company_bankaccount_name2.Text = ""
        txt_company_bankaccount_no2.Text = ""
        cbx_company_yubinaccount_flg.SelectedIndex = 0
        txt_company_yubinaccount_name.Text = ""
        txt_company_yubinaccount_no.Text = ""
        cbx_company_yubinaccount_flg2.SelectedIndex = 0
        txt_company_yubinaccount_name2.Text = ""
        txt_company_yubinaccount_no2.Text = ""
        ' Clears every label in the AccountNo and AccountNo2 collections.
        For Each obj As System.Windows.Forms.Label In AccountNo
            obj.Text = ""
        Next
        For Each obj As System.Windows.Forms.Label In AccountNo2
            obj.Text = ""
        Next
        bank_flg1 = 0
        bank_flg2 = 0
        yubin_flg1 = 0
        yubin_flg2 = 0

        cbo_ini_dentype.SelectedIndex = 0
        ' If "001" is not in ListNyukin, IndexOf gives -1, which leaves no item selected.
        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf("001")


        ' Called only after every default has been set.
        CheckOrginal(pnl_main)

        CheckOrginal(GroupBox1)
        CheckOrginal(GroupBox2)
        CheckOrginal(GroupBox3)

        txt_compny_cd.Select()
    End Sub

    Private Function ue_preupdate() As Boolean
        If is_dbcd = Nothing Then
            If txt_compny_cd.Text = "" Then
                MessageBox.Show("コードを入力して下さい。", "確認")
                txt_compny_cd.Select()
                Return False
            End If

            ' When DoubleChack returns False, the save is refused and focus goes back to the code
            ' box.
            If DoubleChack() = False Then
                txt_compny_cd.Select()
                Return False
            End If
        End If

        Dim date_str As String
        ' An empty field gives a Nothing string, which Convert.ToDateTime turns into
        ' DateTime.MinValue, so an empty date passes.
        If txt_season_dt.Text = "" Then
            date_str = Nothing
        Else
            ' For example, "2023/13" becomes "2023/13/01", which fails to parse and shows the
            ' invalid-date message.
            date_str = txt_season_dt.Text + "/01"

        End If

        Dim newdate As DateTime
        Try
            newdate = Convert.ToDateTime(date_str)
        Catch ex As Exception
            MessageBox.Show("日付の指定が無効です")
            Return False
        End Try

        Return True
    End Function


End Class
