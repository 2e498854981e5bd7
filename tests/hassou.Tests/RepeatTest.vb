Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>リピーター選択: Frm_SelectRepeat as 037's menu and the phone screens (027, 028) open it.</summary>
Public Class RepeatTest

    <Fact>
    Public Sub PastDeliveryOfTheCallerIsOrderedAgain()
        SlipPrintTest.Order("313", 31301, "101", "REPEAT TODOKE")
        Db.Exec("UPDATE Buy SET Customer_tel = '045-555-6666' WHERE company_cd = '313'")
        Db.Exec("DELETE FROM Customer WHERE company_cd = '313'")
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_tel, non_search_flg, send_flg) VALUES ('313', 1, N'依頼花子', '045-555-6666', '0', '1'), ('313', 2, N'REPEAT TODOKE', '06-3333-4444', '0', '1')")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '313'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'APPLE', 1500, '313')")
        Dim messages = Dialogs.CollectMessages()
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Dim shown As String = Nothing
        Using form As New hassou.Frm_SelectRepeat
            form.SetValue(Ui.Glovals("313"))
            form.CtiFlg = True
            form.is_num = "0455556666"
            form.Show()
            Application.DoEvents()
            Assert.Equal(1, Ui.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Dialogs.OnNextDialog(Sub(entry)
                                     Dim t As New Timer With {.Interval = 200}
                                     AddHandler t.Tick, Sub()
                                                            If Not entry.Visible Then Return
                                                            t.Stop()
                                                            shown = CStr(Ui.Find(Of GcMultiRow)(entry, "Uc_detail1").GetValue(0, "customer_name"))
                                                            Ui.Press(entry, "cb_save")
                                                            entry.Close()
                                                        End Sub
                                     t.Start()
                                 End Sub)
            Ui.Press(form, "cb_repeat")
        End Using
        Assert.Equal("REPEAT TODOKE", shown)
        Dim rows = Db.Rows("SELECT Customer_name, syohin_id1 FROM Buy_detail WHERE company_cd = '313' AND Denno <> 31301")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("A1", rows.Rows(0)("syohin_id1"))
    End Sub

End Class
