Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>発送状況照会: frm_haso_jokyo as 037's menu opens it; counts per product, and the lines behind a count.</summary>
Public Class HasoJokyoTest

    <Fact>
    Public Sub UnprintedCountOpensItsOrderLines()
        SlipPrintTest.Order("372", 37201, "101", "JOKYO TODOKE")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '372'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'りんご', 1200, '372')")
        Dim messages = Dialogs.CollectMessages()
        Dim lines As New List(Of String)
        Using form As New hassou.frm_haso_jokyo
            form.SetValue(Ui.Glovals("372"))
            form.Show()
            Application.DoEvents()
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list")
            Dim sheet = spread.ActiveSheet
            Assert.Equal("りんご", CStr(sheet.Cells(0, 1).Value))
            Assert.Equal(1, CInt(sheet.Cells(0, 6).Value))
            Assert.Equal(0, CInt(If(sheet.Cells(0, 8).Value, 0)))
            Ui.OnShown("frm_hasou_jokyo_detail", Sub(detail)
                                                     Try
                                                         For Each r As DataGridViewRow In detail.Controls.OfType(Of DataGridView)().First().Rows
                                                             lines.Add(r.Cells(0).Value.ToString())
                                                         Next
                                                     Finally
                                                         detail.Close()
                                                     End Try
                                                 End Sub)
            Ui.ClickCell(spread, 0, 2)
        End Using
        Assert.Equal({"37201"}, lines)
        Assert.Empty(messages)
    End Sub

    ''' <summary>A search by sender over a period with no orders leaves the grid empty; 印刷 with an empty date box says so.</summary>
    <Fact>
    Public Sub EmptySearchClearsTheGridAndPrintChecksTheDates()
        SlipPrintTest.Order("376", 37601, "101", "JOKYO KARA")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '376'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'りんご', 1200, '376')")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.frm_haso_jokyo
            form.SetValue(Ui.Glovals("376"))
            form.Show()
            Application.DoEvents()
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Ui.Find(Of RadioButton)(form, "rb_irai").Checked = True
            Ui.Press(form, "Button1")
            Assert.NotEqual(0, sheet.RowCount)
            Ui.Find(Of Control)(form, "txt_dts").Text = "2001/01/01"
            Ui.Find(Of Control)(form, "txt_dte").Text = "2001/01/31"
            Ui.Press(form, "Button1")
            Assert.Equal(0, sheet.RowCount)
            Ui.Find(Of Control)(form, "txt_dts").Text = ""
            Ui.Press(form, "cb_print")
        End Using
        Assert.Equal({"日付の指定が正しくありません。"}, messages)
    End Sub

End Class
