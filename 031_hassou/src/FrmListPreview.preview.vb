Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmListPreview

    ''' <summary>
    ''' Builds the report named by list_name from the caller's ds, the order (denno, dt) or the
    ''' date range in the boxes, and shows it in the viewer.
    ''' </summary>
    Private Sub ue_preview()
        Dim rpt As ReportClass
        Dim dsh As New Ds_hassou
        dsh.EnforceConstraints = False
        Select Case list_name
            Case "nohintate", "nohintate2", "nohinyoko", "ryosyusyo"
                Dim ta As New Ds_hassouTableAdapters.NohinsyoTableAdapter
                cmn.modMSSSql.GetSQLCLIConnection(ta.Connection, True)
                Select Case list_name
                    Case "nohinyoko"
                        ta.FillNohinsyoYoko(dsh.Nohinsyo, denno, dt, ClsGloval.gs_company)
                        rpt = New rpt_NohinsyoYoko
                    Case "nohintate2"
                        ta.FillBy1(dsh.Nohinsyo, denno, dt, ClsGloval.gs_company)
                        rpt = New RptNohinsyo
                    Case "ryosyusyo"
                        ta.Fill(dsh.Nohinsyo, denno, dt, ClsGloval.gs_company)
                        rpt = New ReportClass
                    Case Else
                        ta.Fill(dsh.Nohinsyo, denno, dt, ClsGloval.gs_company)
                        rpt = New RptNohinsyo
                End Select
                rpt.SetDataSource(CType(dsh.Nohinsyo, DataTable))
            Case "nohinmeisai"
                Dim ta As New Ds_hassouTableAdapters.NohinMeisaiTableAdapter
                cmn.modMSSSql.GetSQLCLIConnection(ta.Connection, True)
                ta.Fill(dsh.NohinMeisai, denno, dt, ClsGloval.gs_company)
                rpt = New ReportClass
                rpt.SetDataSource(CType(dsh.NohinMeisai, DataTable))
            Case "YoteiList", "HassouCheckList", "HassouTyuiList"
                Dim ls_sql As String = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name irai_name, Buy_detail.sort_no, Buy_detail.Customer_name todoke_name, " &
                    "Buy_detail.syohin_name1, Buy_detail.Syohin_su1, Buy_detail.syohin_name2, Buy_detail.Syohin_su2, Buy_detail.syohin_name3, Buy_detail.Syohin_su3, " &
                    "Buy_detail.haitatsu_kibo_dt, Buy_detail.hasou_dt FROM Buy, Buy_detail WHERE Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt " &
                    "AND Buy.company_cd = Buy_detail.company_cd AND Buy.company_cd = ? "
                Dim datecol As String = If(rb_hassou.Checked And list_name <> "YoteiList", "Buy_detail.hasou_dt", "Buy.den_toroku_dt")
                ls_sql &= "AND " & datecol & " BETWEEN ? AND ? "
                If rb_hassou.Checked Then ls_sql &= "AND Buy_detail.hasou_dt IS NOT NULL "
                If rb_mihassou.Checked Then ls_sql &= "AND Buy_detail.hasou_dt IS NULL "
                If list_name = "HassouTyuiList" Then ls_sql &= "AND Buy.tyui_flg = '1' "
                ls_sql &= "ORDER BY Buy.den_toroku_dt, Buy.Denno, Buy_detail.sort_no"
                Dim table As New DataTable
                Dim cn As New OleDb.OleDbConnection
                If cmn.modMSSSql.MSSSqlConnect(cn, True) = False Then Exit Sub
                Using cm As New OleDb.OleDbCommand(ls_sql, cn)
                    cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
                    cm.Parameters.AddWithValue("?", CDate(txt_dts.Text))
                    cm.Parameters.AddWithValue("?", CDate(txt_dte.Text))
                    Using da As New OleDb.OleDbDataAdapter(cm)
                        da.Fill(table)
                    End Using
                End Using
                cn.Close()
                rpt = New ReportClass
                rpt.SetDataSource(table)
            Case "IraiList"
                Dim ls_sql As String = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_tel, Customer.Customer_keitai, Customer.Customer_zip, " &
                    "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, m_company.company_name, Customer.Customer_name2 " &
                    "FROM Customer LEFT OUTER JOIN m_company ON m_company.company_cd = Customer.company_cd " &
                    "WHERE Customer.company_cd = ? AND Customer.non_search_flg = '0' AND Customer.send_flg = '1' ORDER BY Customer.Customer_kana, Customer.Customer_id"
                Dim cn As New OleDb.OleDbConnection
                If cmn.modMSSSql.MSSSqlConnect(cn, True) = False Then Exit Sub
                Using cm As New OleDb.OleDbCommand(ls_sql, cn)
                    cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
                    Using da As New OleDb.OleDbDataAdapter(cm)
                        da.Fill(dsh.IraiList)
                    End Using
                End Using
                cn.Close()
                rpt = New ReportClass
                rpt.SetDataSource(CType(dsh.IraiList, DataTable))
            Case "UketukeList"
                rpt = New rpt_UketukeList
                rpt.SetDataSource(ds.Tables(0))
            Case "TuisekiItiran"
                rpt = New rpt_tuiseki_itiran
                rpt.SetDataSource(ds.Tables(0))
            Case Else
                rpt = New ReportClass
                rpt.SetDataSource(ds.Tables(0))
        End Select
        CrystalReportViewer1.ReportSource = rpt
    End Sub

End Class
