Imports Xunit

''' <summary>会員名簿印刷: a roster made on 頒布会データ作成 (Frm_create_tyumon) previewed with its members.</summary>
Public Class YoyakuRosterTest

    <Fact>
    Public Sub APrintedRosterListsItsMembersWithTheirPriorityComment()
        ProgramSettings.PointAtTestDatabase("yoyaku", "TAKUHAI2008ConnectionString")
        YoyakuCreateTest.Company("Y7M")
        Db.Exec("UPDATE Customer SET Customer_tel = '03-5555-000' + CAST(Customer_id AS nvarchar) WHERE company_cd = 'Y7M'")
        Db.Exec("UPDATE Customer SET priority_comment = N'要冷蔵' WHERE company_cd = 'Y7M' AND Customer_id = 2")
        Db.Exec("DELETE FROM m_hanpukai WHERE company_cd = 'Y7M'")
        Db.Exec("DELETE FROM m_hanpu_meibo WHERE company_cd = 'Y7M'")
        Dim messages = Dialogs.CollectMessages()
        Dim shown As DataTable = Nothing
        Using form As New yoyaku.Frm_create_tyumon
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y7M"})
            form.Show()
            Application.DoEvents()
            YoyakuCreateTest.Find(Of TextBox)(form, "txt_meiboname").Text = "花の会"
            For Each tel In {"0355550001", "0355550002"}
                YoyakuCreateTest.Find(Of TextBox)(form, "txt_tel").Text = tel
                YoyakuCreateTest.Press(form, "cb_tel_add")
            Next
            Dialogs.OnNextDialog(Sub(preview)
                                     Dim viewer = YoyakuCreateTest.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(preview, "CrystalReportViewer1")
                                     shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataSet).Tables("meibo_list")
                                     preview.Close()
                                 End Sub)
            YoyakuCreateTest.Press(form, "cb_print_hanpu")
        End Using
        Assert.Empty(messages)
        Assert.Equal({"CUST1", "CUST2"}, shown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Customer_name"))))
        Assert.Equal({"花の会", "花の会"}, shown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("meibo_name"))))
        Assert.Equal("要冷蔵", shown.Rows(1)("priority_comment"))
    End Sub

End Class
