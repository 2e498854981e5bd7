''' <summary>
''' Lets the user choose the register number, receipt layout, print mode, print margins and two
''' comment lines, and stores them in the application settings. On load, the three combo boxes are
''' first filled with fixed value and display pairs, and then the saved settings are shown in the
''' controls. The set button writes the controls back to the settings and saves them. It then copies
''' the register number and print mode into the shared global variables.
''' </summary>
Public Class frm_option


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 設定
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Each combo box stores the strValue of its chosen item, such as "80mm" or "PREV", not the
        ' display text.
        My.Settings.regno = cmb_reg.SelectedValue
        My.Settings.Receptmode = cmb_layout.SelectedValue
        My.Settings.Recceipt = cmb_preview.SelectedValue
        My.Settings.Syogo = cmb_preview.SelectedValue

        ' Commas are removed before conversion, so "1,234.5" becomes 1234.5. Non-numeric text
        ' makes CDec throw.
        My.Settings.xmagin = CDec(txt_left.Text.Replace(",", ""))
        My.Settings.ymargin = CDec(txt_top.Text.Replace(",", ""))
        My.Settings.comment1 = txt_comment1.Text
        My.Settings.comment2 = txt_comment2.Text

        My.Settings.Save()

        ' The globals are updated only after Save, from the settings just stored. The register
        ' number goes into both the prefix and regno.
        Mod_variable.ClsGloval.gs_denban_prefix = My.Settings.regno
        Mod_variable.ClsGloval.gs_Recceipt = My.Settings.Recceipt
        Mod_variable.ClsGloval.gs_regno = My.Settings.regno
        Mod_variable.ClsGloval.gs_Syogo = My.Settings.Syogo

        cmn.cmnModule.sWaitTime(1000, "設定しました")
    End Sub

    Private Sub frm_option_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The lists must be bound first, or Ue_query's SelectedValue assignments have no items to
        ' match.
        Call InitialSetUP()
        Call Ue_query() '設定を開いた時点で表示

    End Sub

    ''' <summary>
    ''' レジ名称などのComboBox セット
    ''' </summary>
    Private Sub InitialSetUP()
        Dim Lst As New ArrayList

        Lst.Add(New cmn.clsComboList("58mm", "58mmレシート(サーマルプリンタを使用した用紙になります)"))
        Lst.Add(New cmn.clsComboList("80mm", "80mmレシート(サーマルプリンタを使用した用紙になります)"))
        Lst.Add(New cmn.clsComboList("A5", "B5領収書及び控え(B5用紙に領収書と控えを印字します)"))
        Lst.Add(New cmn.clsComboList("B5", "B5領収書(領収書と控えをB5用紙に別々に印刷します)"))

        cmb_layout.DataSource = Lst
        cmb_layout.DisplayMember = "strDisplay"
        cmb_layout.ValueMember = "strValue"
        cmb_layout.SelectedIndex = 0


        Dim Lst2 As New ArrayList

        Lst2.Add(New cmn.clsComboList("PREV", "プレビュー表示"))
        Lst2.Add(New cmn.clsComboList("PRINT", "直接印刷"))
        Lst2.Add(New cmn.clsComboList("NO", "印刷しない"))

        cmb_preview.DataSource = Lst2
        cmb_preview.DisplayMember = "strDisplay"
        cmb_preview.ValueMember = "strValue"
        cmb_preview.SelectedIndex = 0


        Dim Lst3 As New ArrayList

        Lst3.Add(New cmn.clsComboList("1", "レジ　1"))
        Lst3.Add(New cmn.clsComboList("2", "レジ　2"))
        Lst3.Add(New cmn.clsComboList("3", "レジ　3"))
        Lst3.Add(New cmn.clsComboList("4", "レジ　4"))


        cmb_reg.DataSource = Lst3
        cmb_reg.DisplayMember = "strDisplay"
        cmb_reg.ValueMember = "strValue"
        cmb_reg.SelectedIndex = 0
    End Sub

    Private Sub Ue_query()
        ' The saved values select items by strValue.
        cmb_layout.SelectedValue = My.Settings.Receptmode
        cmb_preview.SelectedValue = My.Settings.Recceipt
        cmb_reg.SelectedValue = My.Settings.regno

        txt_left.Text = My.Settings.xmagin
        txt_top.Text = My.Settings.ymargin

        txt_comment1.Text = My.Settings.comment1
        txt_comment2.Text = My.Settings.comment2
    End Sub
End Class
