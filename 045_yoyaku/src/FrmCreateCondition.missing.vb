Partial Public Class FrmCreateCondition

    Private Sub rb_period_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If rb_period.Checked Then
            TpMng.ChangeTabPageVisible(0, True)
            TpMng.ChangeTabPageVisible(1, False)
        End If
    End Sub

    Private Sub rb_spot_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If rb_spot.Checked Then
            TpMng.ChangeTabPageVisible(0, False)
            TpMng.ChangeTabPageVisible(1, True)
        End If
    End Sub

    ''' <summary>
    ''' サイクルの単位: 0=週, 1=日, 2=月, as in FrmReservation.
    ''' </summary>
    Private Sub SetPeriodSycle()
        Dim tbl As New DataTable
        tbl.Columns.Add("cd")
        tbl.Columns.Add("name")
        tbl.Rows.Add("0", "週")
        tbl.Rows.Add("1", "日")
        tbl.Rows.Add("2", "月")
        cmb_period_cycle.DataSource = tbl
        cmb_period_cycle.ValueMember = "cd"
        cmb_period_cycle.DisplayMember = "name"
    End Sub

    ''' <summary>
    ''' 商品一覧 for the three period and the three spot combos (blank first).
    ''' </summary>
    Private Sub GetSyohin()
        Dim ds As DataSet = Nothing
        Dim cmbs As ComboBox() = {cmb_period_syohins, cmb_period_syohins2, cmb_period_syohins3, cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3}
        ListSyohin.Clear()
        ListSyohinTanka.Clear()
        For Each cmb As ComboBox In cmbs
            cmb.Items.Clear()
            cmb.Items.Add("")
        Next
        ListSyohin.Add("")
        ListSyohinTanka.Add(0)
        If Not MySqlSelectParm("SELECT syohin_cd, syohin_name, serchcd, tanka FROM m_syohin WHERE company_cd = ? ORDER BY serchcd, syohin_cd", {"@company_cd"}, {ClsGloval.gs_company}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            ListSyohin.Add(dr("syohin_cd").ToString)
            ListSyohinTanka.Add(CLng(Val(dr("tanka").ToString)))
            For Each cmb As ComboBox In cmbs
                cmb.Items.Add(BlankCheckValue(dr("serchcd"), TypeS.TypeS).ToString.PadRight(5) & ":" & BlankCheckValue(dr("syohin_name"), TypeS.TypeS).ToString)
            Next
        Next
    End Sub

    ''' <summary>
    ''' 伝票種類; the company's default slip type is selected first.
    ''' </summary>
    Private Sub GetDentype()
        Dim ds As DataSet = Nothing
        cmb_dentype.Items.Clear()
        ListDentype.Clear()
        If Not MySqlSelectParm("SELECT dentype, denname FROM dentype WHERE hyoji_flg = '1' and denflg = '1' and company_cd = ? ORDER BY sort_no", {"@company_cd"}, {ClsGloval.gs_company}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            ListDentype.Add(dr("dentype").ToString)
            cmb_dentype.Items.Add(BlankCheckValue(dr("denname"), TypeS.TypeS))
        Next
        If ListDentype.IndexOf(ClsGloval.gs_inidenpyo) >= 0 Then
            ini_dentype = ListDentype.IndexOf(ClsGloval.gs_inidenpyo)
        End If
    End Sub

End Class
