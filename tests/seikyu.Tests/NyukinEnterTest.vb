Imports Xunit

''' <summary>入金入力: the Enter key in its invoice list, and 保存 after a refused one.</summary>
Public Class NyukinEnterTest

    ''' <summary>Shows the screen for the company and searches May 2024's unpaid invoices by invoice date.</summary>
    Private Shared Sub Search(form As seikyu.Frm_entry_nyukin, company As String)
        form.SetValue(CObj(InvoiceTest.Gloval(company)))
        form.Show()
        InvoiceTest.Find(Of RadioButton)(form, "rb_dt2").Checked = True
        InvoiceTest.Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
        InvoiceTest.Find(Of RadioButton)(form, "rb_minyukin").Checked = True
        InvoiceTest.Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
        InvoiceTest.Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
        InvoiceTest.Find(Of Button)(form, "cb_search").PerformClick()
    End Sub

    <Fact>
    Public Sub EnterAfterAnAmountInTheLastInvoiceRowMovesOnAndThePaymentSaves()
        InvoiceTest.Company("895")
        InvoiceTest.Invoice("895", 1, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_nyukin
            Search(form, "895")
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

    <Fact>
    Public Sub ARefusedSaveKeepsTheRowsMarkedSoTheCorrectedSaveWritesThemAll()
        InvoiceTest.Company("896")
        InvoiceTest.Invoice("896", 1, 1001, 1000, 500, "0", False)
        InvoiceTest.Invoice("896", 2, 1002, 2000, 0, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_nyukin
            Search(form, "896")
            Dim grid = InvoiceTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim sheet = grid.ActiveSheet
            Dim type = Sub(row As Integer, column As Integer, text As String)
                           sheet.SetActiveCell(row, column)
                           grid.EditMode = True
                           grid.EditingControl.Text = text
                           grid.EditMode = False
                       End Sub
            type(0, 9, "1500")
            type(1, 9, "2000")
            type(1, 7, "1899/12/31")
            InvoiceTest.Find(Of Button)(form, "cb_update").PerformClick()
            Assert.Contains(messages, Function(m) m.StartsWith("2行目の入金日に誤りがあります。"))
            type(1, 7, "2024/06/01")
            InvoiceTest.Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Dim paid = Db.Rows("SELECT nyukin_amount FROM t_seikyu WHERE company_cd = '896' ORDER BY nyukin_amount")
        Assert.Equal({1500D, 2000D}, paid.Rows.Cast(Of DataRow).Select(Function(r) If(IsDBNull(r(0)), 0D, CDec(r(0)))).ToArray())
    End Sub
End Class
