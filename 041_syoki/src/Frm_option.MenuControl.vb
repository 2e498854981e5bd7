Partial Public Class Frm_option
    Inherits System.Windows.Forms.Form

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' Shows only the options of the units this licence holds.
    ''' </summary>
    Private Sub MenuControl()
        GroupBox2.Enabled = ClsGloval.ClsUnit.Premium
        gb_premium.Visible = ClsGloval.ClsUnit.Premium Or ClsGloval.ClsUnit.V3
        gb_kanri.Visible = ClsGloval.ClsUnit.Hassou
        tp_hassou.Visible = ClsGloval.ClsUnit.Premium Or ClsGloval.ClsUnit.V3
        tp_seikyu.Visible = ClsGloval.ClsUnit.Seikyu
        gb_season.Visible = ClsGloval.ClsUnit.Season
    End Sub

    '小口プリンタ区分
    Private Sub SetKogutiKbn()
        Dim al As New System.Collections.ArrayList()
        al.Add(New cmn.clsComboList("1", "送り状のみ印刷"))
        al.Add(New cmn.clsComboList("2", "小口伝票の印刷"))
        al.Add(New cmn.clsComboList("3", "送り状と小口伝票を印刷(異なるプリンタの設定が必要です)"))
        cbo_koguti_print.DataSource = al
        cbo_koguti_print.DisplayMember = "strDisplay"
        cbo_koguti_print.ValueMember = "strValue"
        cbo_koguti_print.SelectedIndex = 0
    End Sub

    '送り状フォント
    Private Sub SetFont()
        Using fonts As New System.Drawing.Text.InstalledFontCollection
            For Each f As FontFamily In fonts.Families
                cbo_font.Items.Add(f.Name)
            Next
        End Using
    End Sub

    Private Sub cbo_font_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles cbo_font.DrawItem
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim name As String = CStr(cbo_font.Items(e.Index))
            Using f As New Font(name, cbo_font.Font.Size), b As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(name, f, b, e.Bounds.X, e.Bounds.Y)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' The order-entry options 2 to 6 belong to the standard entry screen; with the simple (v3) entry they do not apply.
    ''' </summary>
    Private Sub EntryTypeChanged() Handles rb_v3.CheckedChanged
        Dim std As Boolean = rb_def.Checked
        GroupBox8.Enabled = std
        GroupBox12.Enabled = std
        GroupBox1.Enabled = std
        GroupBox4.Enabled = std
        GroupBox14.Enabled = std
    End Sub

    Private Sub chk_uketuke_print_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_uketuke_print.CheckedChanged
        rb_ukedt.Enabled = chk_uketuke_print.Checked
        rb_ukedt_sitei.Enabled = chk_uketuke_print.Checked
    End Sub

    Private Sub cb_color_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_color.Click
        Using cd As New ColorDialog
            cd.Color = cb_color.BackColor
            If cd.ShowDialog() = DialogResult.OK Then
                cb_color.BackColor = cd.Color
                CheckBox1.Checked = False
            End If
        End Using
    End Sub

    Private Sub cb_del_syaban_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_del_syaban.Click
        syaban.Image = My.Resources.syaban
        picture_modflg = True
    End Sub

    Private Sub cb_syaban_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_syaban.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "イメージファイル(*.gif; *.jpg; *.jpeg; *.bmp; *.wmf; *.png)|*.gif; *.jpg; *.jpeg; *.bmp; *.wmf; *.png"
        ofd.Title = "社判ファイルの選択"
        If ofd.ShowDialog() = DialogResult.Cancel Then
            ofd.Dispose()
            Exit Sub
        End If
        syaban.ImageLocation() = ofd.FileName
        picture_modflg = True
    End Sub

    Private Sub CheckOrginal(ByVal o As Object)
        For Each ctrl As Object In o.Controls
            Select Case ctrl.GetType.Name
                Case "ExTextBox", "MaskedTextBox"
                    ht(ctrl.name.ToString) = ctrl.text
                Case "CheckBox", "RadioButton"
                    ht(ctrl.name.ToString) = ctrl.checked
                Case "ComboBox"
                    ht(ctrl.name.ToString) = ctrl.SelectedIndex
                Case "Panel", "GroupBox"
                    CheckOrginal(ctrl)
            End Select
        Next
    End Sub

    Private Function CheckEdit(ByVal o As Object) As Boolean
        For Each v As Object In o.Controls
            Select Case v.GetType.Name
                Case "ExTextBox", "MaskedTextBox"
                    If ht.Item(v.name.ToString) <> v.text Then Return False
                Case "CheckBox", "RadioButton"
                    If ht.Item(v.name.ToString) <> v.checked Then Return False
                Case "ComboBox"
                    If ht.Item(v.name.ToString) <> v.SelectedIndex Then Return False
                Case "Panel", "GroupBox"
                    If CheckEdit(v) = False Then Return False
            End Select
        Next
        Return True
    End Function

End Class
