Imports Xunit

''' <summary>The 保守 tab of mitumori.exe's menu: the database backed up to a file and restored from it.</summary>
Public Class MaintenanceTest

    ''' <summary>Shows the tab page holding the button, as a user does before pressing it.</summary>
    Private Shared Sub PressOnItsTab(form As Form, name As String)
        Dim button = form.Controls.Find(name, True)(0)
        Dim page = button.Parent
        While page IsNot Nothing AndAlso TypeOf page IsNot TabPage
            page = page.Parent
        End While
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
        Application.DoEvents()
        DirectCast(button, IButtonControl).PerformClick()
    End Sub

    <Fact>
    Public Sub DatabaseIsBackedUpAndRestored()
        ProgramSettings.PointAtTestDatabase("mitumori", "TAKUHAI2008ConnectionString")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "mitumori-" & Guid.NewGuid().ToString("N") & ".2008")
        Dim messages = Dialogs.CollectMessages()
        ' The trial's key entry window opens at start; the user closes it and goes on with the trial.
        Dialogs.CloseWhenShown("Frm_ninsyo")
        Using menu As New mitumori.Frm_menu
            menu.Show()
            Application.DoEvents()
            Dialogs.AnswerFileDialog(file)
            PressOnItsTab(menu, "cb_backup")
            Assert.True(IO.File.Exists(file))
            Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('859', N'復元で消える会社')")
            Dialogs.AnswerFileDialog(file)
            PressOnItsTab(menu, "cb_restore")
        End Using
        Assert.DoesNotContain(messages, Function(m) m.Contains("失敗"))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_company WHERE company_cd = '859'")))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ChosenCompanyIsTheOneTheScreensOpen()
        EstimateTest.Company("874")
        Dim messages = Dialogs.CollectMessages()
        Dialogs.CloseWhenShown("Frm_ninsyo")
        Dim shown As String = Nothing
        Using menu As New mitumori.Frm_menu
            menu.Show()
            Application.DoEvents()
            DirectCast(menu.Controls.Find("cbo_company", True)(0), ComboBox).SelectedItem = "見積商会874"
            Dialogs.OnNextDialog(Sub(company)
                                     shown = company.Controls.Find("txt_company_name", True)(0).Text
                                     company.Close()
                                 End Sub)
            PressOnItsTab(menu, "cb_com")
        End Using
        Assert.Equal("見積商会874", shown)
    End Sub

    <Fact>
    Public Sub DatabaseIsCompacted()
        ProgramSettings.PointAtTestDatabase("mitumori", "TAKUHAI2008ConnectionString")
        Dim messages = Dialogs.CollectMessages()
        Dialogs.CloseWhenShown("Frm_ninsyo")
        Using menu As New mitumori.Frm_menu
            menu.Show()
            Application.DoEvents()
            PressOnItsTab(menu, "cb_asyuku")
        End Using
        Assert.Empty(messages.Where(Function(m) Not m.Contains("利用可能")))
        Assert.True(CInt(Db.Scalar("SELECT COUNT(*) FROM m_company")) > 0)
    End Sub

End Class
