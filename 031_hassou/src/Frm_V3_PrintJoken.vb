''' <summary>
''' Print conditions of 送り状印刷 v3 (Frm_todoke): the common conditions plus the slip type.
''' </summary>
Public Class Frm_V3_PrintJoken
    Inherits PremiumCmnForm.frm_PrintJoken

    Private cmb_dentype As New ComboBox

    Private Sub Frm_V3_PrintJoken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Dim sql As String = "SELECT dentype, denname FROM DenType WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND dentype <> 999 ORDER BY dentype"
        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then Exit Sub
        cmb_dentype.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_dentype.DisplayMember = "denname"
        cmb_dentype.ValueMember = "dentype"
        cmb_dentype.DataSource = ds.Tables(0)
        cmb_dentype.Dock = DockStyle.Top
        Me.Controls.Add(cmb_dentype)
        If joken.DenType <> "" Then cmb_dentype.SelectedValue = joken.DenType
    End Sub

    Private Sub Frm_V3_PrintJoken_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ib_rt AndAlso cmb_dentype.SelectedValue IsNot Nothing Then joken.DenType = cmb_dentype.SelectedValue.ToString
    End Sub

End Class
