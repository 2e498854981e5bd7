Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>問合せ番号登録 保存: a typed tracking number, and with 自動採番 the next slips of the same type numbered on from it.</summary>
Public Class ToiawaseSaveTest

    <Fact>
    Public Sub TypedNumberIsCountedOnAndSaved()
        SlipPrintTest.Order("319", 31901, "101", "TOI ONE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti) VALUES ('319', 31901, @p0, 2, 2, 101, 3, N'TOI TWO', '0', 1, 0)", Date.Today)
        Db.Exec("UPDATE User_DenType SET gyosya_cd = '1' WHERE company_cd = '319'")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.frm_toiawase_set
            form.SetValue(Ui.Glovals("319"))
            form.Show()
            Application.DoEvents()
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list")
            Dim sheet = spread.ActiveSheet
            Ui.Press(form, "cb_search_mi")
            Assert.Equal(2, sheet.RowCount)
            Ui.Find(Of CheckBox)(form, "chk_saiban").Checked = True
            Dim first = If(CStr(sheet.Cells(0, 2).Value) = "TOI ONE", 0, 1)
            sheet.SetActiveCell(first, 4)
            spread.EditMode = True
            spread.EditingControl.Text = "1234-5678-9011"
            spread.EditMode = False
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal("1234-5678-9011", Db.Scalar("SELECT p.Den_toiawase FROM Print_status p JOIN Buy_detail d ON d.company_cd = p.company_cd AND d.Denno = p.Denno AND d.row_no = p.row_no WHERE p.company_cd = '319' AND d.Customer_name = N'TOI ONE'"))
        Assert.Equal("123456789024", Db.Scalar("SELECT p.Den_toiawase FROM Print_status p JOIN Buy_detail d ON d.company_cd = p.company_cd AND d.Denno = p.Denno AND d.row_no = p.row_no WHERE p.company_cd = '319' AND d.Customer_name = N'TOI TWO'"))
        Assert.Empty(messages)
    End Sub

End Class
