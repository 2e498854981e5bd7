Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_seikyu_meisai

    ''' <summary>
    ''' Builds the invoice of every temp_seikyu row (one row per product line, with its customer,
    ''' company and invoice values, as DsSeikyu.Seikyusyo holds them) in the layout of
    ''' is_type, with the title, comments, honorific, tel, remarks and tax rate chosen on screen.
    ''' </summary>
    Private Sub ue_preview()
        Dim ds As New DsSeikyu
        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        Try
            Using cm As New OleDb.OleDbCommand(SeikyuSql, cn)
                cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
                Using da As New OleDb.OleDbDataAdapter(cm)
                    da.Fill(ds.Seikyusyo)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("請求データの取得に失敗しました。" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            cn.Close()
        End Try

        Dim rpt As ReportClass = NewSeikyuReport()
        rpt.SetDataSource(CType(ds.Seikyusyo, DataTable))
        SetReportParameters(rpt)
        Try
            CrystalReportViewer1.ReportSource.close()
        Catch ex As Exception
        End Try
        PrintPreviewControl1.Visible = False
        CrystalReportViewer1.Visible = True
        CrystalReportViewer1.ReportSource = rpt

        If chk_hikae.Checked Then
            rpt_hikae = NewSeikyuReport()
            rpt_hikae.SetDataSource(CType(ds.Seikyusyo, DataTable))
            SetReportParameters(rpt_hikae)
            rpt_hikae.SetParameterValue("title", is_title & "(控)")
        End If
    End Sub

    Private Const SeikyuSql As String =
        "SELECT 1 AS union_no, temp_seikyu.seikyu_cd, Customer.Customer_name, Customer.Customer_zip, Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, " &
        "Customer.Customer_tel, Customer.keisyo, Customer.Customer_name2, m_company.company_cd, m_company.company_name, m_company.company_zip, m_company.company_add1, " &
        "m_company.company_add2, m_company.company_tel, m_company.company_fax, m_company.company_bank, m_company.company_bankaccount_name, m_company.company_bankaccount_no, " &
        "m_company.daihyo_name, m_company.company_yubinaccount_no, m_company.company_bank_branch, m_company.company_yubinaccount_name, m_company.company_email, " &
        "v.hasou_dt, v.Customer_id AS todoke_id, v.Customer_name AS todoke_name, v.keisyo AS todoke_keisyo, Buy.Customer_id AS irai_id, Buy.Customer_name AS irai_name, " &
        "v.syohin_id1 AS syohin_cd, ISNULL( v.syohin_name1, v.Syohin_name ) AS syohin_name, v.Syohin_su1 AS suryo, v.Syohin_tanka1 AS tanka, v.Syohin_amount1 AS amount, " &
        "CASE v.kbn WHEN 1 THEN v.Soryo ELSE 0 END AS soryo, v.Denno, v.sort_no, temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, " &
        "ISNULL( temp_seikyu.nebiki_amount, 0 ) AS nebiki_amount, temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, temp_seikyu.biko4, temp_seikyu.tax_kbn " &
        "FROM temp_seikyu INNER JOIN Buy ON Buy.company_cd = temp_seikyu.company_cd AND Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt " &
        "INNER JOIN v_syohin_detail AS v ON v.company_cd = Buy.company_cd AND v.Denno = Buy.Denno AND v.den_toroku_dt = Buy.den_toroku_dt " &
        "INNER JOIN m_company ON m_company.company_cd = temp_seikyu.company_cd " &
        "LEFT OUTER JOIN Customer ON Customer.company_cd = temp_seikyu.company_cd AND Customer.Customer_id = temp_seikyu.seikyu_cd " &
        "WHERE temp_seikyu.company_cd = ? ORDER BY temp_seikyu.seikyu_no, v.Denno, v.row_no, v.kbn"

    Private Function NewSeikyuReport() As ReportClass
        Select Case is_type
            Case "2", "6", "13"
                Return New rpt_Seikyu_IraiSyoTax
            Case "21", "16", "17"
                Return New rpt_Seikyu_SyoOutTax
            Case "3"
                Return New rpt_Seikyu_IraiSyo
            Case "4"
                Return New rpt_Seikyu_IraiSyoTax
            Case "15"
                Return New rpt_Seikyu_IraiSyoOutTax
            Case "8", "10"
                Return New rpt_Seikyu_IraiTodokeSyo
            Case "9", "11"
                Return New rpt_Seikyu_IraiTodokeSyoTax
            Case "18", "19"
                Return New rpt_Seikyu_IraiTodokeSyoOutTax
            Case Else
                Return New rpt_Seikyu_IraiSyo
        End Select
    End Function

    Private Sub SetReportParameters(rpt As ReportDocument)
        rpt.SetParameterValue("title", is_title)
        rpt.SetParameterValue("comment", is_comment)
        rpt.SetParameterValue("amount_title", is_amountTitle)
        rpt.SetParameterValue("dt_title", is_DtTitle)
        rpt.SetParameterValue("keisyo", is_keisyo)
        rpt.SetParameterValue("tel", is_tel)
        rpt.SetParameterValue("tax_rates", idc_taxrate)
    End Sub

    ''' <summary>
    ''' Prints the copy (控え) of the invoice just printed, to the printer chosen for the original.
    ''' </summary>
    Private Sub ue_print_hikae()
        If rpt_hikae Is Nothing Then Exit Sub
        rpt_hikae.PrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName
        rpt_hikae.PrintToPrinter(1, False, 0, 0)
    End Sub
End Class
