Imports FarPoint.Win.Spread
Imports PremiumCmnForm
Imports Xunit

''' <summary>The lookup dialogs other screens open (PremiumCmnForm): each lists what it searches and hands the picked row back.</summary>
Public Class LookupTest

    Private Shared Function Glovals(company As String) As cls.Cls_GlovalValiable
        Return New cls.Cls_GlovalValiable With {.gs_company = company}
    End Function

    Private Shared Function Sheet(form As Form) As SheetView
        Return DirectCast(form.Controls.Find("fp_list", True)(0), FpSpread).ActiveSheet
    End Function

    ''' <summary>Clicks a cell of the dialog's list with the mouse (a button cell raises ButtonClicked).</summary>
    Private Shared Sub ClickCell(form As Form, row As Integer, col As Integer)
        Dim spread = DirectCast(form.Controls.Find("fp_list", True)(0), FpSpread)
        Dim r = spread.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp"}
            GetType(FpSpread).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {e})
        Next
    End Sub

    Private Shared Sub Customer(company As String, id As Integer, name As String, tel As String, Optional hidden As String = "0", Optional seikyu As String = "0")
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_tel, Customer_add1, non_search_flg, seikyu_flg, send_flg, receive_flg) VALUES (@p0, @p1, @p2, @p3, N'東京都', @p4, @p5, '1', '0')",
                company, id, name, tel, hidden, seikyu)
    End Sub

    <Fact>
    Public Sub CustomerLookupFindsByPhoneAndHandsBackThePick()
        Db.Exec("DELETE FROM Customer WHERE company_cd = '771'")
        Customer("771", 1, "SATO HANAKO", "03-1234-5678")
        Customer("771", 2, "SUZUKI", "06-1111-2222")
        Customer("771", 3, "HIDDEN", "03-1234-5000", hidden:="1")
        Dim picked As String = Nothing, listed As Integer = -1, notShown As String = Nothing
        Using form As New FrmLookupCust With {.ii_custkbn = EnumSearchType.CustTelSearch, .is_search = "03-12345"}
            form.SetValue(Glovals("771"))
            AddHandler form.Select_Customer, Sub(id, name, add1) picked = id & " " & name & " " & add1
            Dialogs.OnNextDialog(Sub(f)
                                     listed = Sheet(f).RowCount - 1
                                     notShown = form.Controls.Find("lbl_taisyonin", True)(0).Text
                                     ClickCell(f, 0, 0)
                                 End Sub)
            form.ShowDialog()
        End Using
        Assert.Equal(1, listed)
        Assert.Equal("1 人", notShown)
        Assert.Equal("1 SATO HANAKO 東京都", picked)
    End Sub

    <Fact>
    Public Sub BillingLookupFromTheCustomerScreenListsOnlyBillingCustomers()
        Db.Exec("DELETE FROM Customer WHERE company_cd = '772'")
        Customer("772", 1, "YAMADA SHOJI", "03-0000-0001", seikyu:="1")
        Customer("772", 2, "YAMADA TARO", "03-0000-0002")
        Dim picked As String = Nothing, listed As Integer = -1
        Using form As New FrmLookupSeikyu With {.ParentFrm = EnumParentFrm.Customer}
            form.SetValue(Glovals("772"))
            AddHandler form.Select_Customer, Sub(id, name) picked = id & " " & name
            Dialogs.OnNextDialog(Sub(f)
                                     DirectCast(f.Controls.Find("rb_name", True)(0), RadioButton).Checked = True
                                     f.Controls.Find("txb_data", True)(0).Text = "YAMADA"
                                     DirectCast(f.Controls.Find("cb_query", True)(0), Button).PerformClick()
                                     listed = Sheet(f).RowCount - 1
                                     ClickCell(f, 0, 0)
                                 End Sub)
            form.ShowDialog()
        End Using
        Assert.Equal(1, listed)
        Assert.Equal("1 YAMADA SHOJI", picked)
    End Sub

    <Fact>
    Public Sub BillingLookupListsTheMoreBilledOfTwoNamesakesFirst()
        Db.Exec("DELETE FROM Customer WHERE company_cd = '773'")
        Customer("773", 1, "KATO", "03-0000-0003")
        Customer("773", 2, "KATO", "03-0000-0004")
        For Each denno In {77301, 77302}
            Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, seikyu_cd) VALUES (@p0, @p1, '773', 2, 2)", denno, New Date(2023, 5, 1))
        Next
        Dim first As Object = Nothing
        Using form As New FrmLookupSeikyu
            form.SetValue(Glovals("773"))
            Dialogs.OnNextDialog(Sub(f)
                                     DirectCast(f.Controls.Find("rb_name", True)(0), RadioButton).Checked = True
                                     f.Controls.Find("txb_data", True)(0).Text = "KATO"
                                     DirectCast(f.Controls.Find("cb_query", True)(0), Button).PerformClick()
                                     first = Sheet(f).Cells(0, 13).Value
                                     f.Close()
                                 End Sub)
            form.ShowDialog()
        End Using
        Assert.Equal(2, CInt(first))
    End Sub

    <Fact>
    Public Sub ProductLookupFiltersBySearchCodeAndGivesTheCustomersOwnPrice()
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '773'")
        Db.Exec("DELETE FROM m_cust_tanka WHERE company_cd = '773'")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, serchcd, yusen_flg, tanka, juryo) VALUES ('773', 'P1', 'APPLE', 'AP', '1', 1000, 2)")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, serchcd, yusen_flg, tanka, juryo) VALUES ('773', 'P2', 'BANANA', 'BA', '1', 500, 1)")
        Db.Exec("INSERT INTO m_cust_tanka (company_cd, customer_id, syohin_cd, tanka) VALUES ('773', 9, 'P1', 800)")
        Dim picked As String = Nothing, listed As Integer = -1
        Using form As New Frm_lookup_syohin With {.ag_joken = "A", .is_custcd = "9"}
            form.SetValue(Glovals("773"))
            AddHandler form.Click_Syohin, Sub(cd, name, tanka, juryo, f) picked = cd & " " & name & " " & CInt(tanka) & " " & CInt(juryo)
            Dialogs.OnNextDialog(Sub(f)
                                     listed = Sheet(f).RowCount
                                     ClickCell(f, 0, 0)
                                 End Sub)
            form.ShowDialog()
        End Using
        Assert.Equal(1, listed)
        Assert.Equal("P1 APPLE 800 2", picked)
    End Sub

    <Fact>
    Public Sub PostalCodeLookupHandsBackCodePrefectureCityAndTown()
        Db.Exec("DELETE FROM ZIP WHERE zip LIKE '998%'")
        Db.Exec("INSERT INTO ZIP (ken, zip, city, town, address1) VALUES (N'山形県', '9980001', N'酒田市', N'本町', N'山形県酒田市本町')")
        Db.Exec("INSERT INTO ZIP (ken, zip, city, town, address1) VALUES (N'山形県', '9980002', N'酒田市', N'中町', N'山形県酒田市中町')")
        Dim picked As String = Nothing, listed As Integer = -1, shown As String = Nothing
        Using form As New frm_lookupzip With {.is_zip = "998-0002"}
            form.SetValue(Glovals("001"))
            AddHandler form.SelectZip, Sub(zip, ken, add1, add2) picked = zip & " " & ken & add1 & add2
            Dialogs.OnNextDialog(Sub(f)
                                     listed = Sheet(f).RowCount
                                     shown = Sheet(f).Cells(0, 1).Text
                                     ClickCell(f, 0, 0)
                                 End Sub)
            form.ShowDialog()
        End Using
        Assert.Equal(1, listed)
        Assert.Equal("998-0002", shown)
        Assert.Equal("9980002 山形県酒田市中町", picked)
    End Sub

End Class
