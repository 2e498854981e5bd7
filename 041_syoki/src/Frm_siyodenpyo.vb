''' <summary>
''' 使用送り状登録: every slip type the program knows (INI_DenType); a ticked one is the company's (DenType, hyoji_flg '1')
''' and shows in the slip lists of the order screens. 初期 is the login's default slip (syoki_flg); each slip keeps
''' the printer, paper and margins its prints read.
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
        dt = SelectTable("SELECT i.dentype, i.denname, CASE WHEN d.hyoji_flg = '1' THEN 1 ELSE 0 END AS hyoji, CASE WHEN d.syoki_flg = '1' THEN 1 ELSE 0 END AS syoki_on," _
                         & " d.default_printer, d.prtname, d.papersizeno, d.left_margin, d.top_margin" _
                         & " FROM INI_DenType i LEFT JOIN DenType d ON d.dentype = i.dentype AND d.company_cd = @p0" _
                         & " ORDER BY i.dentype", ClsGloval.gs_company)
        dt.Columns.Add("use", GetType(Boolean)).SetOrdinal(0)
        dt.Columns.Add("syoki", GetType(Boolean)).SetOrdinal(1)
        For Each row As DataRow In dt.Rows
            row("use") = (CInt(row("hyoji")) = 1)
            row("syoki") = (CInt(row("syoki_on")) = 1)
        Next
        dt.Columns.Remove("hyoji")
        dt.Columns.Remove("syoki_on")
        dt.AcceptChanges()
        dgv_list.DataSource = dt
        dgv_list.Columns("use").HeaderText = "使用"
        dgv_list.Columns("syoki").HeaderText = "初期"
        dgv_list.Columns("dentype").HeaderText = "コード"
        dgv_list.Columns("dentype").ReadOnly = True
        dgv_list.Columns("denname").HeaderText = "送り状"
        dgv_list.Columns("denname").ReadOnly = True
        dgv_list.Columns("denname").Width = 300
        dgv_list.Columns("default_printer").HeaderText = "プリンタ"
        dgv_list.Columns("default_printer").ReadOnly = True
        dgv_list.Columns("prtname").HeaderText = "用紙"
        dgv_list.Columns("prtname").ReadOnly = True
        dgv_list.Columns("papersizeno").Visible = False
        dgv_list.Columns("left_margin").HeaderText = "左余白"
        dgv_list.Columns("top_margin").HeaderText = "上余白"
    End Sub

    Private Function ue_update() As Boolean
        dgv_list.EndEdit()
        dgv_list.BindingContext(dt).EndCurrentEdit()
        For Each row As DataRow In dt.Rows
            If row.RowState <> DataRowState.Modified Then Continue For
            Dim flg As String = If(CBool(row("use")), "1", "0")
            Dim syoki As String = If(CBool(row("syoki")), "1", "0")
            Dim cd As String = row("dentype").ToString
            If SelectTable("SELECT dentype FROM DenType WHERE dentype = @p0 AND company_cd = @p1", cd, ClsGloval.gs_company).Rows.Count = 0 Then
                If flg = "0" AndAlso syoki = "0" AndAlso row("default_printer").ToString = "" Then Continue For
                If Not Execute("INSERT INTO DenType (dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, toroku_dt, koshin_dt, papersizeno, prtname, sort_no, prnport, company_cd, denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword)" _
                               & " SELECT dentype, denname, '1', left_margin, top_margin, default_printer, GETDATE(), GETDATE(), papersizeno, prtname, sort_no, prnport, @p1, denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword FROM INI_DenType WHERE dentype = @p0",
                               cd, ClsGloval.gs_company) Then Return False
            End If
            If Not Execute("UPDATE DenType SET hyoji_flg = @p2, syoki_flg = @p3, default_printer = @p4, prtname = @p5, papersizeno = @p6, left_margin = @p7, top_margin = @p8, koshin_dt = GETDATE() WHERE dentype = @p0 AND company_cd = @p1",
                           cd, ClsGloval.gs_company, flg, syoki, row("default_printer"), row("prtname"), row("papersizeno"), row("left_margin"), row("top_margin")) Then Return False
        Next
        dt.AcceptChanges()
        Return True
    End Function

    ''' <summary>The login has one default slip: ticking 初期 on one slip clears it on the others.</summary>
    Private Sub dgv_list_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_list.CellValueChanged
        If e.RowIndex < 0 OrElse dgv_list.Columns(e.ColumnIndex).Name <> "syoki" Then Exit Sub
        If Not CBool(dgv_list.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then Exit Sub
        Dim cd As String = dgv_list.Rows(e.RowIndex).Cells("dentype").Value.ToString
        For Each row As DataRow In dt.Rows
            If CBool(row("syoki")) AndAlso row("dentype").ToString <> cd Then row("syoki") = False
        Next
    End Sub

    Private Sub dgv_list_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_list.CurrentCellDirtyStateChanged
        If dgv_list.IsCurrentCellDirty Then dgv_list.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>The chosen slip's printer and paper, through the program's printer-and-paper chooser.</summary>
    Private Sub cb_printer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_printer.Click
        If dgv_list.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataRow = CType(dgv_list.CurrentRow.DataBoundItem, DataRowView).Row
        Dim frmprt As New cmn.Frm_printerSet
        frmprt.ShowDialog()
        If frmprt.DialogResult = DialogResult.OK Then
            row("default_printer") = frmprt.printer_name
            row("prtname") = frmprt.paper_name
            row("papersizeno") = Val(frmprt.paperno)
            dgv_list.Refresh()
        End If
        frmprt.Dispose()
    End Sub

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        If ue_update() Then cmn.sWaitTime(1000, "保存しました")
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub Frm_siyodenpyo_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        dgv_list.EndEdit()
        dgv_list.BindingContext(dt).EndCurrentEdit()
        If dt.GetChanges Is Nothing Then Exit Sub
        If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ue_update()
        End If
    End Sub

End Class
