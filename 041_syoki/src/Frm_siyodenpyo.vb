''' <summary>
''' 使用送り状登録: every slip type the program knows (INI_DenType); a ticked one is the company's (DenType, hyoji_flg '1')
''' and shows in the slip lists of the order screens.
''' </summary>
Public Class Frm_siyodenpyo
    Implements cls.If_plugin

    Private dt As New DataTable

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub Frm_siyodenpyo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ue_query()
    End Sub

    Private Sub ue_query()
        dt = SelectTable("SELECT i.dentype, i.denname, CASE WHEN d.hyoji_flg = '1' THEN 1 ELSE 0 END AS hyoji" _
                         & " FROM INI_DenType i LEFT JOIN DenType d ON d.dentype = i.dentype AND d.company_cd = @p0" _
                         & " ORDER BY i.dentype", ClsGloval.gs_company)
        dt.Columns.Add("use", GetType(Boolean))
        For Each row As DataRow In dt.Rows
            row("use") = (CInt(row("hyoji")) = 1)
        Next
        dt.Columns.Remove("hyoji")
        dt.AcceptChanges()
        dgv_list.DataSource = dt
        dgv_list.Columns("use").HeaderText = "使用"
        dgv_list.Columns("dentype").HeaderText = "コード"
        dgv_list.Columns("dentype").ReadOnly = True
        dgv_list.Columns("denname").HeaderText = "送り状"
        dgv_list.Columns("denname").ReadOnly = True
        dgv_list.Columns("denname").Width = 300
    End Sub

    Private Function ue_update() As Boolean
        dgv_list.EndEdit()
        For Each row As DataRow In dt.Rows
            If row.RowState <> DataRowState.Modified Then Continue For
            Dim flg As String = If(CBool(row("use")), "1", "0")
            Dim cd As String = row("dentype").ToString
            If SelectTable("SELECT dentype FROM DenType WHERE dentype = @p0 AND company_cd = @p1", cd, ClsGloval.gs_company).Rows.Count = 0 Then
                If flg = "0" Then Continue For
                If Not Execute("INSERT INTO DenType (dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, toroku_dt, koshin_dt, papersizeno, prtname, sort_no, prnport, company_cd, denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword)" _
                               & " SELECT dentype, denname, '1', left_margin, top_margin, default_printer, GETDATE(), GETDATE(), papersizeno, prtname, sort_no, prnport, @p1, denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword FROM INI_DenType WHERE dentype = @p0",
                               cd, ClsGloval.gs_company) Then Return False
            Else
                If Not Execute("UPDATE DenType SET hyoji_flg = @p2, koshin_dt = GETDATE() WHERE dentype = @p0 AND company_cd = @p1", cd, ClsGloval.gs_company, flg) Then Return False
            End If
        Next
        dt.AcceptChanges()
        Return True
    End Function

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        If ue_update() Then cmn.sWaitTime(1000, "保存しました")
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub Frm_siyodenpyo_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        dgv_list.EndEdit()
        If dt.GetChanges Is Nothing Then Exit Sub
        If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ue_update()
        End If
    End Sub

End Class
