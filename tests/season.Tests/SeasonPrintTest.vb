Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>注文書一括印刷 and the screens beside it, opened as 037's menu opens them.</summary>
Public Class SeasonPrintTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared Function Open(company As String) As season.Frm_season_print
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = company}
        Dim form As New season.Frm_season_print
        form.SetValue(glovals)
        form.w_title = "注文書一括印刷"
        form.MenuKbn = season.EnumMenuKbn.Tyumonsyo
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub AddCustomers(company As String, ParamArray names() As String)
        For i = 0 To names.Length - 1
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, dmejectflg, send_flg) VALUES (@p0, @p1, @p2, @p3, '0', @p4, '1')",
                    i + 1, company, names(i), "ｶﾅ" & (i + 1), If(names(i).EndsWith("不要"), "1", "0"))
        Next
    End Sub

    <Fact>
    Public Sub TagFlagsAreSaved()
        AddCustomers("S01", "佐藤", "鈴木")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S01")
            Assert.Equal(2, Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Find(Of RadioButton)(form, "rb_tag1").Checked = True
            Press(form, "cb_on")
            Press(form, "cb_update")
        End Using
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = 'S01' AND tag1 = '1'")))
    End Sub

    <Fact>
    Public Sub DmRefusersAreListedOnlyWhenAsked()
        AddCustomers("S02", "佐藤", "鈴木DM不要")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S02")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Find(Of CheckBox)(form, "dm_eject").Checked = True
            Assert.Equal(2, sheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub SavedPrintTargetListIsLoaded()
        AddCustomers("S03", "佐藤", "鈴木", "高橋")
        Db.Exec("INSERT INTO m_print_taisyo (id, company_cd, Customer_id, bunrui, save_name, print_dt, toroku_dt, koshin_dt) VALUES (7, 'S03', 2, '1', N'春の案内', GETDATE(), GETDATE(), GETDATE())")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S03")
            Dialogs.OnNextDialog(Sub(dlg)
                                     Dim list = Find(Of DataGridView)(dlg, "dg_list")
                                     list.CurrentCell = list.Rows(0).Cells(0)
                                     Press(dlg, "cb_ok")
                                 End Sub)
            Press(form, "cb_print_taisyo")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("鈴木", sheet.Cells(0, 5).Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrintTargetListIsRenamed()
        Db.Exec("INSERT INTO m_print_taisyo (id, company_cd, Customer_id, bunrui, save_name) VALUES (3, 'S04', 1, '1', N'旧名'), (3, 'S04', 2, '1', N'旧名')")
        Dim messages = Dialogs.CollectMessages()
        Dim form As New season.Frm_print_taisyo
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "S04"})
        form.Show()
        Application.DoEvents()
        Find(Of TextBox)(form, "txt_name").Text = "夏の案内"
        Press(form, "cb_update")
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S04' AND save_name = N'夏の案内'")))
        form.Close()
    End Sub

    <Fact>
    Public Sub PrintTargetListIsDeleted()
        Db.Exec("INSERT INTO m_print_taisyo (id, company_cd, Customer_id, bunrui, save_name) VALUES (5, 'S05', 1, '1', N'冬の案内'), (5, 'S05', 2, '1', N'冬の案内')")
        Dim messages = Dialogs.CollectMessages()
        Dim form As New season.Frm_print_taisyo
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "S05"})
        form.Show()
        Application.DoEvents()
        Press(form, "cb_delete")
        Assert.Equal({"選択された印刷対象者を削除します。よろしいですか？"}, messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S05'")))
        form.Close()
    End Sub

End Class
