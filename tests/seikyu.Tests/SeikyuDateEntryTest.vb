Imports Xunit

''' <summary>請求日入力 (Frm_entry_seikyudt): 保存 of the rows whose invoice date was changed.</summary>
Public Class SeikyuDateEntryTest

    <Fact>
    Public Sub ARefusedSaveWritesNoRowAndTheCorrectedSaveWritesThemAll()
        InvoiceTest.Company("H56D")
        InvoiceTest.Invoice("H56D", 1, 1001, 1000, 500, "0", False)
        InvoiceTest.Invoice("H56D", 2, 1002, 2000, 0, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_seikyudt
            form.SetValue(CObj(InvoiceTest.Gloval("H56D")))
            form.Show()
            InvoiceTest.Find(Of RadioButton)(form, "rb_dt2").Checked = True
            InvoiceTest.Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            InvoiceTest.Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            InvoiceTest.Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            InvoiceTest.Find(Of Button)(form, "cb_search").PerformClick()
            Dim grid = InvoiceTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim sheet = grid.ActiveSheet
            Assert.True(sheet.RowCount = 2, String.Join(" | ", messages))
            Dim type = Sub(row As Integer, text As String)
                           sheet.SetActiveCell(row, 1)
                           grid.EditMode = True
                           grid.EditingControl.Text = text
                           grid.EditMode = False
                       End Sub
            type(0, "2024/06/01")
            type(1, "1899/12/31")
            InvoiceTest.Find(Of Button)(form, "cb_update").PerformClick()
            Assert.Contains(messages, Function(m) m.StartsWith("2行目の請求日に誤りがあります。"))
            Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = 'H56D' AND seikyu_dt <> '2024-05-20'")))
            type(1, "2024/06/02")
            InvoiceTest.Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Dim dates = Db.Rows("SELECT seikyu_dt FROM t_seikyu WHERE company_cd = 'H56D' ORDER BY seikyu_dt")
        Assert.Equal({#2024-06-01#, #2024-06-02#}, dates.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray())
    End Sub
End Class
