Imports Xunit

''' <summary>名寄せ: duplicate customers found by the ticked fields, and the simple tool's merge.</summary>
Public Class NayoseTest

    <Fact>
    Public Sub DuplicatesAreFoundByName()
        For Each c In {(1, "鈴木一郎"), (2, "鈴木一郎"), (3, "佐藤花子")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES ('861', @p0, @p1)", c.Item1, c.Item2)
        Next
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "861"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            Assert.Equal(1, grid.ActiveSheet.RowCount)
            Assert.Equal("鈴木一郎", grid.ActiveSheet.Cells(0, 1).Value.ToString)
            Assert.Equal("2", grid.ActiveSheet.Cells(0, 12).Value.ToString)
        End Using
    End Sub

End Class
