Imports Xunit

''' <summary>入金入力's Enter key in its invoice list.</summary>
Public Class NyukinEnterTest

    <Fact>
    Public Sub EnterAfterAnAmountInTheLastInvoiceRowMovesOnAndThePaymentSaves()
        InvoiceTest.Company("895")
        InvoiceTest.Invoice("895", 1, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(InvoiceTest.Gloval("895")))
            form.Show()
            InvoiceTest.Find(Of RadioButton)(form, "rb_dt2").Checked = True
            InvoiceTest.Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            InvoiceTest.Find(Of RadioButton)(form, "rb_minyukin").Checked = True
            InvoiceTest.Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            InvoiceTest.Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            InvoiceTest.Find(Of Button)(form, "cb_search").PerformClick()
            Dim grid = InvoiceTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim sheet = grid.ActiveSheet
            ' The last invoice row sits above the total row.
            Dim last = sheet.RowCount - 2
            sheet.SetActiveCell(last, 9)
            grid.EditMode = True
            grid.EditingControl.Text = "1650"
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid.EditingControl, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal(last + 1, sheet.ActiveRowIndex)
            Assert.Equal(5, sheet.ActiveColumnIndex)
            InvoiceTest.Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Dim paid = Db.Rows("SELECT nyukin_amount FROM t_seikyu WHERE company_cd = '895'").Rows(0)
        Assert.True(Not IsDBNull(paid("nyukin_amount")), String.Join(" | ", messages))
        Assert.Equal(1650D, CDec(paid("nyukin_amount")))
    End Sub
End Class
