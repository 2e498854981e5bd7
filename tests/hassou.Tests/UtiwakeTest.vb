Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>セット商品の内訳: FrmLookupSyohinUtiwake as the order screen opens it when a set product is entered.</summary>
Public Class UtiwakeTest

    <Fact>
    Public Sub SetProductsBreakdownIsPricedAndSavedWithTheOrder()
        Const company = "384"
        For Each table In {"Buy", "Buy_detail", "buy_detail_utiwake", "Customer", "m_syohin", "m_syohin_detail", "User_DenType"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, kumiawase_flg, company_cd) VALUES ('SET1', N'詰合せ', 0, '1', @p0), ('C1', N'みかん', 500, '0', @p0), ('C2', N'ぶどう', 300, '0', @p0)", company)
        Db.Exec("INSERT INTO m_syohin_detail (company_cd, syohin_cd, syohin_detail_cd, tani, juryo, tanka, suryo) VALUES (@p0, 'SET1', 'C1', N'個', 0.5, 500, 2), (@p0, 'SET1', 'C2', N'房', 1, 300, 1)", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, company_cd, sort_no) VALUES (SYSTEM_USER, '101', N'宅急便', '1', '1', @p0, 1)", company)
        Dim messages = Dialogs.CollectMessages()
        Dim breakdown = -1
        Using form = OrderTest.OpenNew(company)
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Click(head, 0, "cb_new")
            Ui.Type(head, 0, "customer_tel", "03-1111-2222")
            Ui.Type(head, 0, "customer_name", "依頼花子")
            Ui.Type(head, 0, "customer_add1", "東京都千代田区1-1")
            Ui.Click(detail, 0, "cb_new")
            Ui.Type(detail, 0, "customer_tel", "06-3333-4444")
            Ui.Type(detail, 0, "customer_name", "届先太郎")
            Ui.Type(detail, 0, "customer_add1", "大阪府大阪市北区2-2")
            Ui.OnShown("FrmLookupSyohinUtiwake", Sub(lookup)
                                                     breakdown = Ui.Find(Of FarPoint.Win.Spread.FpSpread)(lookup, "fp_list2").ActiveSheet.RowCount
                                                     Ui.Press(lookup, "cb_close")
                                                 End Sub)
            Ui.Type(detail, 0, "syohin_id1", "SET1")
            Assert.Equal(1300, CInt(detail.GetValue(0, "syohin_amount1")))
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal(3, breakdown)
        Assert.Equal(1300, CInt(Db.Scalar("SELECT Syohin_amount1 FROM Buy_detail WHERE company_cd = @p0", company)))
        Dim parts = Db.Rows("SELECT syohin_id, syohin_su, syohin_amount FROM buy_detail_utiwake WHERE company_cd = @p0 ORDER BY narabi_jun", company)
        Assert.Equal(2, parts.Rows.Count)
        Assert.Equal("C1", parts.Rows(0)("syohin_id"))
        Assert.Equal(1000, CInt(parts.Rows(0)("syohin_amount")))
        Assert.Equal(300, CInt(parts.Rows(1)("syohin_amount")))
    End Sub

End Class
