Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>注文受付登録: frm_uketuke as 037's menu opens it for a new order.</summary>
Public Class OrderTest

    Friend Shared Function OpenNew(company As String, Optional entry As String = "") As hassou.frm_uketuke
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Dim g = Ui.Glovals(company)
        g.gs_inidenpyo = "101"
        g.gs_tyumonsyoentryflg = entry
        Dim form As New hassou.frm_uketuke(g)
        form.SetValue(g)
        form.ue_new()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Enters and saves one order of a new sender to a new recipient (or to none), as a user does.</summary>
    Friend Shared Sub EnterOrder(company As String, Optional recipient As Boolean = True)
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Customer", "m_syohin", "User_DenType"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'りんご', 1200, @p0)", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, company_cd, sort_no) VALUES (SYSTEM_USER, '101', N'宅急便', '1', '1', @p0, 1)", company)
        Using form = OpenNew(company)
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Click(head, 0, "cb_new")
            Ui.Type(head, 0, "customer_tel", "03-1111-2222")
            Ui.Type(head, 0, "customer_name", "依頼花子")
            Ui.Type(head, 0, "customer_add1", "東京都千代田区1-1")
            If recipient Then
                Ui.Click(detail, 0, "cb_new")
                Ui.Type(detail, 0, "customer_tel", "06-3333-4444")
                Ui.Type(detail, 0, "customer_name", "届先太郎")
                Ui.Type(detail, 0, "customer_add1", "大阪府大阪市北区2-2")
            Else
                ' The cursor passes through the recipient's code without a key typed.
                Ui.Type(detail, 0, "customer_id", "")
            End If
            Ui.Type(detail, 0, "syohin_id1", "A1")
            Ui.Press(form, "cb_save")
        End Using
    End Sub

    ''' <summary>An address typed into the sender's cell and left by moving on to the recipient (no Enter) is kept.</summary>
    <Fact>
    Public Sub CellLeftWhileEditingKeepsItsText()
        Dialogs.CollectMessages()
        Using form = OpenNew("3H2")
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Click(head, 0, "cb_new")
            head.CurrentCellPosition = New CellPosition(0, "customer_add1")
            Assert.True(head.BeginEdit(True))
            DirectCast(GetType(GcMultiRow).GetField("editor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(head), Control).Text = "東京都港区1-2-3"
            detail.Focus()
            Application.DoEvents()
            Assert.Equal("東京都港区1-2-3", head.GetValue(0, "customer_add1"))
        End Using
    End Sub

    ''' <summary>The sender's city menu (the postal-code dictionary's cities of the prefecture the phone number gave) puts the chosen city's name into the address.</summary>
    <Fact>
    Public Sub CityMenuPutsTheCitysName()
        GallaNo.DBEZip.ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenNew("3H1")
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Ui.Click(head, 0, "cb_new")
            Ui.Type(head, 0, "customer_tel", "03-3211-1111")
            head.CurrentCellPosition = New CellPosition(0, "customer_add1")
            Assert.Equal("東京都", head.GetValue(0, "customer_add1"))
            head.CurrentCellPosition = New CellPosition(0, "customer_add2")
            Dim menu = DirectCast(form.GetType().GetProperty("cm_Iraicity", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ContextMenuStrip)
            menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text.EndsWith("新宿区")).PerformClick()
            menu.Hide()
            Assert.Equal("新宿区", head.GetValue(0, "customer_add2"))
        End Using
    End Sub

    ''' <summary>F4 in the sender's town after the city menu: a city with one town (新宿区) gets that town and its postal code.</summary>
    <Fact>
    Public Sub F4PutsTheOnlyTownOfTheCityAndItsPostalCode()
        GallaNo.DBEZip.ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenNew("3H3")
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Ui.Click(head, 0, "cb_new")
            Ui.Type(head, 0, "customer_tel", "03-3211-1111")
            head.CurrentCellPosition = New CellPosition(0, "customer_add1")
            head.CurrentCellPosition = New CellPosition(0, "customer_add2")
            Dim menu = DirectCast(form.GetType().GetProperty("cm_Iraicity", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ContextMenuStrip)
            menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text.EndsWith("新宿区")).PerformClick()
            menu.Hide()
            head.CurrentCellPosition = New CellPosition(0, "customer_add3")
            Assert.True(head.BeginEdit(True))
            Dim editor = DirectCast(GetType(GcMultiRow).GetField("editor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(head), Control)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(editor, {New KeyEventArgs(Keys.F4)})
            Assert.Equal("新宿", head.GetValue(0, "customer_add3"))
            Assert.Equal("1600022", head.GetValue(0, "customer_zip"))
        End Using
    End Sub

    <Fact>
    Public Sub NewOrderWithNewSenderAndRecipientIsSaved()
        Dim messages = Dialogs.CollectMessages()
        EnterOrder("311")
        Dim buy = Db.Rows("SELECT Denno, Customer_id, Customer_name FROM Buy WHERE company_cd = '311'")
        Assert.Equal(1, buy.Rows.Count)
        Assert.Equal("依頼花子", buy.Rows(0)("Customer_name"))
        Dim rows = Db.Rows("SELECT Customer_name, syohin_id1, syohin_name1, dentype FROM Buy_detail WHERE company_cd = '311'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("届先太郎", rows.Rows(0)("Customer_name"))
        Assert.Equal("りんご", rows.Rows(0)("syohin_name1"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '311'")))
    End Sub

    ''' <summary>A new sender begun and left by 新規注文, then a known sender's number typed: the order is his, no second customer.</summary>
    <Fact>
    Public Sub KnownSenderTypedAfterALeftNewOneIsNotRegisteredAgain()
        Dim messages = Dialogs.CollectMessages()
        EnterOrder("312")
        Dim sender = Db.Scalar("SELECT Customer_id FROM Buy WHERE company_cd = '312'").ToString
        Using form = OpenNew("312")
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Click(head, 0, "cb_new")
            Ui.Press(form, "cb_new")
            Ui.Type(head, 0, "customer_id", sender)
            Ui.Type(detail, 0, "customer_id", sender)
            Ui.Type(detail, 0, "syohin_id1", "A1")
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '312'")))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '312' AND Customer_id = @p0", sender)))
    End Sub

    <Fact>
    Public Sub OrderWithoutRecipientIsRefused()
        Dim messages = Dialogs.CollectMessages()
        EnterOrder("327", False)
        Assert.Contains("1行目のお客様が指定されていません。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '327'")))
    End Sub

End Class
