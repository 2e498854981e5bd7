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

    <Fact>
    Public Sub GroupIsMergedWithItsOrdersMoved()
        For Each c In {(1, "0311112222"), (2, "0311113333")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_tel, send_flg) VALUES ('862', @p0, N'鈴木一郎', N'ｽｽﾞｷｲﾁﾛｳ', @p1, '1')", c.Item1, c.Item2)
            Db.Exec("INSERT INTO t_jutyu_h (company_cd, jutyu_no, jutyu_reg_dt, Customer_id) VALUES ('862', @p0, '2024-06-01', @p0)", c.Item1)
        Next
        Dim messages = Dialogs.CollectMessages()
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "862"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim closeDetail As New Timer With {.Interval = 200}
            AddHandler closeDetail.Tick, Sub()
                                             Dim detail = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is nayose.Frm_nayose_detail AndAlso f.Visible)
                                             If detail Is Nothing Then Return
                                             closeDetail.Stop()
                                             DirectCast(detail.Controls.Find("cb_exe", True)(0), Button).PerformClick()
                                             detail.Close()
                                         End Sub
            closeDetail.Start()
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            grid.ActiveSheet.SetActiveCell(0, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
        Dim ids = Db.Rows("SELECT Customer_id FROM Customer WHERE company_cd = '862'")
        Assert.Equal(1, ids.Rows.Count)
        Dim kept = CInt(ids.Rows(0)(0))
        Dim owners = Db.Rows("SELECT DISTINCT Customer_id FROM t_jutyu_h WHERE company_cd = '862'")
        Assert.Equal(1, owners.Rows.Count)
        Assert.Equal(kept, CInt(owners.Rows(0)(0)))
    End Sub

End Class
