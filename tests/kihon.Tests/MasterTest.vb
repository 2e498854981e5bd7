Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The master screens of the 基本情報 menu, each opened as the menu opens it and saved through its own button.</summary>
Public Class MasterTest

    Friend Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Types a value into a grid cell as a user does: edit mode on, text, edit mode off.</summary>
    Friend Shared Sub Type(grid As FpSpread, row As Integer, col As Integer, text As String)
        grid.ActiveSheet.SetActiveCell(row, col)
        grid.EditMode = True
        grid.EditingControl.Text = text
        grid.EditMode = False
    End Sub

    Friend Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    ''' <summary>Opens a menu screen as 037's menu does: the shared settings handed over through SetValue.</summary>
    Friend Shared Function Open(Of T As {Form, cls.If_plugin, New})(company As String) As T
        ProgramSettings.PointAtTestDatabase("kihon", "TAKUHAIConnectionString")
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = company}
        Dim form As New T
        form.SetValue(glovals)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub PriorityIsAddedAndRenamed()
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_priority)("821")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Type(grid, 0, 0, "1")
            Type(grid, 0, 1, "最重要")
            Type(grid, 0, 2, "#FF0000")
            Press(form, "cb_update")
            Type(grid, 0, 1, "重要")
            Press(form, "cb_update")
        End Using
        Dim rows = Db.Rows("SELECT priority_cd, priority_name, colorcd FROM m_priority WHERE company_cd = '821'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("重要", rows.Rows(0)("priority_name"))
        Assert.Equal("#FF0000", rows.Rows(0)("colorcd"))
    End Sub

    <Fact>
    Public Sub PriorityCodeMustBeUnique()
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_priority)("822")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Type(grid, 0, 0, "1")
            Type(grid, 0, 1, "A")
            Press(form, "cb_detail_add")
            Type(grid, 1, 0, "1")
            Type(grid, 1, 1, "B")
            Press(form, "cb_update")
            grid.ActiveSheet.RowCount = 0
        End Using
        Assert.Contains("2行目のコードは既に使用されています。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_priority WHERE company_cd = '822'")))
    End Sub

    <Fact>
    Public Sub ProductClassIsSaved()
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_syo_bunrui)("823")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Type(grid, 0, 0, "A01")
            Type(grid, 0, 1, "果物")
            Press(form, "cb_update")
        End Using
        Assert.Equal("果物", Db.Scalar("SELECT hinsyu_name FROM m_hinsyu WHERE company_cd = '823' AND hinsyu_cd = 'A01'"))
    End Sub

    <Fact>
    Public Sub FeesAreAddedWithNewIdsAndDeleted()
        Db.Exec("DELETE FROM m_soryo")
        Db.Exec("INSERT INTO m_soryo (soryo, id) VALUES (500, 7)")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_soryo)("001")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Type(grid, 1, 0, "800")
            Press(form, "cb_update")
            grid.ActiveSheet.SetActiveCell(0, 0)
            Press(form, "cb_detail_delete")
        End Using
        Dim rows = Db.Rows("SELECT soryo, id FROM m_soryo")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(800, CInt(rows.Rows(0)("soryo")))
        Assert.Equal(8, CInt(rows.Rows(0)("id")))
    End Sub

    <Fact>
    Public Sub CustomerClassesOfBothTabsAreSaved()
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_cust_bunrui)("825")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Type(grid, 0, 0, "常連")
            Type(grid, 0, 3, "J")
            Press(form, "cb_update")
        End Using
        Dim rows = Db.Rows("SELECT cust_bunrui, searchcd FROM m_cust_bunrui WHERE company_cd = '825'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("常連", rows.Rows(0)("cust_bunrui"))
        Assert.Equal("J", rows.Rows(0)("searchcd"))
    End Sub

    <Fact>
    Public Sub CustomerClassIsRenamedTwice()
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_cust_bunrui)("981")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            For Each name In {"常連", "上得意", "特選"}
                Type(grid, 0, 0, name)
                Press(form, "cb_update")
            Next
        End Using
        Dim rows = Db.Rows("SELECT cust_bunrui FROM m_cust_bunrui WHERE company_cd = '981'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("特選", rows.Rows(0)("cust_bunrui"))
    End Sub

    <Fact>
    Public Sub ProductIsSavedWithItsClass()
        Db.Exec("INSERT INTO m_hinsyu (hinsyu_cd, hinsyu_name, company_cd) VALUES ('B01', N'野菜', '826')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_syohin)("826")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Dim row = grid.ActiveSheet.RowCount - 1
            Type(grid, row, 0, "S001")
            Type(grid, row, 1, "じゃがいも")
            Type(grid, row, 3, "300")
            Press(form, "cb_update")
        End Using
        Dim rows = Db.Rows("SELECT syohin_name, tanka FROM m_syohin WHERE company_cd = '826' AND syohin_cd = 'S001'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("じゃがいも", rows.Rows(0)("syohin_name"))
        Assert.Equal(300, CInt(rows.Rows(0)("tanka")))
    End Sub

    <Fact>
    Public Sub ProductLabelsAndListArePrinted()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('845', N'商品印刷845')")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, print_flg) VALUES ('845', 'L01', N'ラベル梨', 400, '1'), ('845', 'L02', N'印字なし柿', 300, '0')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_syohin)("845")
            Dim started = Date.Now
            Printed.PrintFromPreview()
            Press(form, "cb_print")
            Dim labels = Printed.PdfText(started, "ラベル梨")
            Assert.NotNull(labels)
            Assert.DoesNotContain("印字なし柿", labels)
            started = Date.Now
            Printed.PrintFromPreview()
            Press(form, "cb_list_print")
            Assert.Contains("印字なし柿", Printed.PdfText(started, "商品印刷845"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomersAreTakenOutOfTheSearch()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg) VALUES (1, '827', N'山田', N'ﾔﾏﾀﾞ', '0'), (2, '827', N'佐藤', N'ｻﾄｳ', '0')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_cust_search_flg)("827")
            Press(form, "cb_on")
            Press(form, "cb_update")
        End Using
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '827' AND non_search_flg = '1'")))
    End Sub

    <Fact>
    Public Sub OneTickedCustomerIsTakenOutOfTheSearch()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg) VALUES (1, '828', N'山田', N'ﾔﾏﾀﾞ', '0'), (2, '828', N'佐藤', N'ｻﾄｳ', '0')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_cust_search_flg)("828")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Dim cell = grid.GetCellRectangle(0, 0, 1, 0)
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
            For Each name In {"OnMouseDown", "OnMouseUp"}
                GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {click})
            Next
            Find(Of Button)(form, "cb_update").Focus()
            Press(form, "cb_update")
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '828' AND non_search_flg = '1'")))
    End Sub

    <Fact>
    Public Sub AllOnAsksToBeSavedOnClose()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg) VALUES (1, '982', N'山田', N'ﾔﾏﾀﾞ', '0')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_cust_search_flg)("982")
            Press(form, "cb_on")
            form.Close()
        End Using
        Assert.Contains("表示されているデータには変更が加えられています。保存しますか？", messages)
    End Sub

    <Fact>
    Public Sub FeeTableIsLookedUpBySlipTypeGroupAndWeight()
        Db.Exec("INSERT INTO DenType (dentype, denname, hyoji_flg, denflg, sort_no, company_cd) VALUES ('K1', N'宅急便', '1', '1', 1, '847'), ('K2', N'ゆうパック', '1', '1', 2, '847')")
        Db.Exec("INSERT INTO m_ken_soryo (company_cd, dentype, soryo_group, juryo, ken_id, soryo) VALUES ('847', 'K1', 'A', 2, 13, 1200), ('847', 'K1', 'A', 5, 13, 1500), ('847', 'K2', 'A', 2, 13, 900)")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_ken_soryo)("847")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Find(Of ComboBox)(form, "cbo_group").SelectedItem = "A"
            Find(Of ComboBox)(form, "cbo_juryo").SelectedItem = "5.0"
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("東京都", CStr(sheet.Cells(0, 0).Value))
            Assert.Equal(1500, CInt(sheet.Cells(0, 3).Value))
            Find(Of ComboBox)(form, "cbo_juryo").SelectedItem = "2.0"
            Find(Of ComboBox)(form, "cbo_dentype").SelectedIndex = 1
            Assert.Equal(900, CInt(sheet.Cells(0, 3).Value))
        End Using
    End Sub

    <Fact>
    Public Sub PrefectureFeesAreMadeAndCopiedWithTheWizard()
        For Each ken In {(1, "北海道", "北海道"), (13, "東京都", "関東")}
            If CInt(Db.Scalar("SELECT COUNT(*) FROM KEN_DATA WHERE ID = @p0", ken.Item1)) = 0 Then
                Db.Exec("INSERT INTO KEN_DATA (KEN_NAME, BUNRUI_NAME, ID, SORTNO_TAKUHAI, SORTNO) VALUES (@p0, @p1, @p2, @p2, @p2)", ken.Item2, ken.Item3, ken.Item1)
            End If
        Next
        Db.Exec("INSERT INTO DenType (dentype, denname, hyoji_flg, denflg, sort_no, company_cd) VALUES ('K1', N'宅急便', '1', '1', 1, '840')")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open(Of kihon.Frm_ken_soryo)("840")
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            For Each step1 In {("cb_new", "A"), ("cb_copy", "B")}
                Printed.WhenShown("Frm_ken_soryo_wiz", Sub(wiz)
                                                            Find(Of ComboBox)(wiz, "cbo_group").Text = step1.Item2
                                                            Find(Of ComboBox)(wiz, "cbo_juryo").Text = "2"
                                                            ' A click moves the focus to the button before its page is hidden.
                                                            Find(Of Control)(wiz, "cb_next").Select()
                                                            Press(wiz, "cb_next")
                                                            If step1.Item1 = "cb_copy" Then Press(wiz, "cb_next")
                                                        End Sub)
                Press(form, step1.Item1)
                Dim tokyo = Enumerable.Range(0, grid.ActiveSheet.RowCount).First(Function(r) CStr(grid.ActiveSheet.Cells(r, 0).Value) = "東京都")
                If step1.Item1 = "cb_new" Then Type(grid, tokyo, 3, "1200")
                Press(form, "cb_update")
            Next
        End Using
        Dim rows = Db.Rows("SELECT soryo_group, juryo, soryo FROM m_ken_soryo WHERE company_cd = '840' AND dentype = 'K1' AND ken_id = 13 ORDER BY soryo_group")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal({"A", "B"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("soryo_group"))))
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(1200, CInt(r("soryo"))))
        Assert.Equal(2D, CDec(rows.Rows(0)("juryo")))
    End Sub

End Class
