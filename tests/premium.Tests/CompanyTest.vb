Imports GrapeCity.Win.Containers
Imports Xunit

''' <summary>宅配管理者登録 (初期設定 → 宅配管理者登録) on the database as a new install makes it (payment method 001 of db/data.sql).</summary>
Public Class CompanyTest

    <Fact>
    Public Sub TheCompanyAndASecondOneAreSavedAsANewInstallHasThem()
        Db.Exec("DELETE FROM m_company WHERE company_cd = '391'")
        Dim failures As New List(Of String)
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Shell2010.SelectCompany(shell, CStr(Db.Scalar("SELECT company_name FROM m_company WHERE company_cd = '001'")))
            Shell2010.WhenShown("Frm_company", Sub(f)
                                                   ' 保存 before anything is entered, then 新規作成 of a second company and 保存.
                                                   Try
                                                       Shell2010.Press(f, "cb_update")
                                                       Shell2010.Press(f, "cb_new")
                                                       Shell2010.Find(Of Control)(f, "txt_compny_cd").Text = "391"
                                                       Shell2010.Find(Of Control)(f, "txt_company_name").Text = "第二農園"
                                                       Shell2010.Press(f, "cb_update")
                                                   Catch ex As Exception
                                                       failures.Add(ex.ToString())
                                                   End Try
                                                   f.Close()
                                               End Sub)
            Dim menu = Shell2010.Menu(shell)
            Shell2010.Press(menu, "cb_gyomu")
            Dim button = Shell2010.Find(Of Button)(menu, "cb_company")
            Shell2010.Find(Of GcTabControl)(menu, "GcTabControl1").SelectedTab = DirectCast(button.Parent, TabPage)
            button.PerformClick()
        Finally
            Shell2010.Close(shell)
        End Try
        Try
            Assert.Empty(failures)
            Assert.Equal("001", Db.Scalar("SELECT Customer_nyukin FROM m_company WHERE company_cd = '391'"))
        Finally
            Db.Exec("DELETE FROM m_company WHERE company_cd = '391'")
            Db.Exec("DELETE FROM Customer WHERE company_cd = '391'")
        End Try
    End Sub

End Class
