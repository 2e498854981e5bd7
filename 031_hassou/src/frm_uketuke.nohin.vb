Imports cls

Partial Public Class frm_uketuke

    Private Sub cb_nohin_Click(sender As Object, e As EventArgs) Handles cb_nohin.Click
        ue_nohin()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    Private Sub cb_seikyu_Click(sender As Object, e As EventArgs) Handles cb_seikyu.Click
        ue_seikyu()
    End Sub

    ''' <summary>
    ''' 納品書印刷: saves, asks for the layout (Frm_NohinPrintJoken) and previews the delivery note.
    ''' </summary>
    Private Sub ue_nohin()
        If ue_save() = False Then Exit Sub
        Dim fj As New Frm_NohinPrintJoken
        fj.ShowDialog()
        If fj.ib_rt = False Then
            fj.Dispose()
            Exit Sub
        End If
        Dim frm As New FrmListPreview
        frm.list_name = fj.is_kbn
        fj.Dispose()
        frm.w_title = "納品書印刷"
        frm.denno = Convert.ToInt64(txt_no.Text)
        frm.dt = Convert.ToDateTime(txt_uke_dt.Text)
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' 送り状印刷: saves, then prints the slips of every line of this order and marks them printed.
    ''' </summary>
    Private Sub ue_print()
        If ue_save() = False Then Exit Sub
        Dim joken As New Cls_PrintJoken
        Dim frm_p As New PremiumCmnForm.frm_PrintJoken
        frm_p.joken = joken
        frm_p.ShowDialog()
        If frm_p.ib_rt = False Then
            frm_p.Dispose()
            Exit Sub
        End If
        joken = frm_p.joken
        frm_p.Dispose()

        Dim dendt As String = Convert.ToDateTime(txt_uke_dt.Text).ToString("yyyy/MM/dd")
        Dim order As New str_buy
        Dim lines() As str_buydetail = Nothing
        order.Denno = txt_no.Text
        order.den_toroku_dt = dendt
        order.company_cd = ClsGloval.gs_company
        Dim tyumon As New Cls_Tyumon
        If tyumon.SearchKeyTyumon(order, lines) = False Then
            MessageBox.Show("注文書の検索に失敗しました。")
            Exit Sub
        End If
        tyumon.Dispose()

        Dim buys As New List(Of str_buy)
        Dim buydetails As New List(Of str_buydetail)
        For Each line As str_buydetail In lines
            Dim cls_buy As New Cls_Tyumon
            Dim buy As New str_buy
            Dim buydetail As New str_buydetail
            buydetail.Denno = txt_no.Text
            buydetail.den_toroku_dt = dendt
            buydetail.company_cd = ClsGloval.gs_company
            buydetail.row_no = line.row_no
            If cls_buy.SearchKeyTyumonPrint(buy, buydetail) = False Then
                MessageBox.Show("注文書の検索に失敗しました。")
                cls_buy.Dispose()
                Exit Sub
            End If
            cls_buy.Dispose()
            buys.Add(buy)
            buydetails.Add(buydetail)
        Next
        If PrintSlips(buys.ToArray, buydetails.ToArray, joken, ClsGloval) = False Then Exit Sub

        '送り状印刷後、再表示
        ue_query(Convert.ToInt64(txt_no.Text), txt_uke_dt.Text, ClsGloval.gs_company, 0)
    End Sub

    ''' <summary>
    ''' Gives table the columns of the DataTable class named tablename in the plug-in dll beside
    ''' the program; table stays as it is when the dll or the class is not there.
    ''' </summary>
    Private Sub ClassExistsCheck(ByVal tablename As String, ByRef table As DataTable, ByVal dllname As String)
        Dim path As String = Application.StartupPath & "\" & dllname
        If My.Computer.FileSystem.FileExists(path) = False Then Exit Sub
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(path)
        For Each t As System.Type In asm.GetTypes()
            If String.Compare(t.Name, tablename, True) = 0 AndAlso GetType(DataTable).IsAssignableFrom(t) Then
                table = CType(System.Activator.CreateInstance(t), DataTable)
                Exit Sub
            End If
        Next
    End Sub

End Class
