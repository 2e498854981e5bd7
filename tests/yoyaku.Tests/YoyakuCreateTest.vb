Imports Xunit

''' <summary>大量データ作成支援's 作成条件 (FrmCreateCondition) as Frm_create_tyumon hands it the ticked customers, and 祝日期間設定 (FrmUerOption).</summary>
Public Class YoyakuCreateTest

    Friend Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Friend Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    ''' <summary>A company with one slip type, product P1 (1,000) and customers 1 and 2 in 東京都.</summary>
    Friend Shared Sub Company(company As String)
        For Each table In {"m_company", "Customer", "User_DenType", "m_syohin", "Buy", "Buy_detail", "m_user_option"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1)", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, serchcd, juryo, syo_flg, company_cd) VALUES ('P1', N'りんご', 1000, 'A1', 1, '0', @p0)", company)
        For i = 1 To 2
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_add1, keisyo, non_search_flg) VALUES (@p0, @p1, @p2, N'東京都', '001', '0')", i, company, "CUST" & i)
        Next
    End Sub

    ''' <summary>The condition screen with the ticked customers 1 and 2, product P1 and the period.</summary>
    Private Shared Function OpenCondition(company As String, dts As Date, dte As Date) As yoyaku.FrmCreateCondition
        Dim ds As New DataSet
        Dim dt = ds.Tables.Add()
        dt.Columns.Add("customer_add")
        dt.Columns.Add("customer_id")
        dt.Rows.Add("東京都", "1")
        dt.Rows.Add("東京都", "2")
        Dim form As New yoyaku.FrmCreateCondition
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company})
        form.ids_ds = ds
        form.Show()
        Application.DoEvents()
        Find(Of ComboBox)(form, "cmb_period_syohins").SelectedIndex = 1
        Find(Of DateTimePicker)(form, "dtp_period_dts").Value = dts
        Find(Of DateTimePicker)(form, "dtp_period_dte").Value = dte
        Return form
    End Function

    Private Shared Function KiboDates(company As String, customer As Integer) As Date()
        Return Db.Rows("SELECT haitatsu_kibo_dt FROM Buy_detail WHERE company_cd = @p0 AND Customer_id = @p1 ORDER BY haitatsu_kibo_dt", company, customer).
            Rows.Cast(Of DataRow).Select(Function(d) CDate(d(0)).Date).ToArray()
    End Function

    <Fact>
    Public Sub TheTickedCustomersGetAnOrderForEachMondayOfThePeriod()
        Company("Y31")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenCondition("Y31", #2030-03-01#, #2030-03-31#)
            Find(Of CheckBox)(form, "ckb_c_yobi1").Checked = True
            Press(form, "b_create_yotei_p")
        End Using

        Dim mondays = {#2030-03-04#, #2030-03-11#, #2030-03-18#, #2030-03-25#}
        Assert.Equal(mondays, KiboDates("Y31", 1))
        Assert.Equal(mondays, KiboDates("Y31", 2))
        Assert.Equal(4, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y31' AND Customer_id = 2 AND seikyu_cd = 2")))
        Assert.Equal(8000, CInt(Db.Scalar("SELECT SUM(Syohin_amount1) FROM Buy_detail WHERE company_cd = 'Y31'")))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM w_yoteisakusei WHERE company_cd = 'Y31'")))
    End Sub

    <Fact>
    Public Sub AMonthlyCycleKeepsTheNthWeekdayAcrossMonths()
        Company("Y32")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenCondition("Y32", #2030-01-14#, #2030-04-30#)
            Find(Of ComboBox)(form, "cmb_period_cycle").SelectedIndex = 2
            Press(form, "b_create_yotei_p")
        End Using

        ' 2030-01-14 is the second Monday of January.
        Assert.Equal({#2030-01-14#, #2030-02-11#, #2030-03-11#, #2030-04-08#}, KiboDates("Y32", 1))
    End Sub

    <Fact>
    Public Sub NoOrdersFallInTheHolidayPeriodWhenSendingThenIsRefused()
        Company("Y33")
        Dim messages = Dialogs.CollectMessages()
        Using form As New yoyaku.FrmUerOption
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y33"})
            form.Show()
            Application.DoEvents()
            Find(Of DateTimePicker)(form, "dtp_golden_s").Value = #2030-03-10#
            Find(Of DateTimePicker)(form, "dtp_golden_s").Checked = True
            Find(Of DateTimePicker)(form, "dtp_golden_e").Value = #2030-03-20#
            Find(Of DateTimePicker)(form, "dtp_golden_e").Checked = True
            Press(form, "cb_update")
        End Using
        Assert.Equal(#2030-03-20#, CDate(Db.Scalar("SELECT golden_week_e FROM m_user_option WHERE company_cd = 'Y33' AND id = '1'")).Date)

        Using form = OpenCondition("Y33", #2030-03-01#, #2030-03-31#)
            Find(Of CheckBox)(form, "ckb_c_yobi1").Checked = True
            Find(Of RadioButton)(form, "rb_goldenweek_off").Checked = True
            Press(form, "b_create_yotei_p")
        End Using

        Assert.Equal({#2030-03-04#, #2030-03-25#}, KiboDates("Y33", 1))
    End Sub

    <Fact>
    Public Sub ANamedRequesterIsRequired()
        Company("Y34")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenCondition("Y34", #2030-03-01#, #2030-03-31#)
            Find(Of RadioButton)(form, "rb_irai_sitei").Checked = True
            Press(form, "b_create_yotei_p")
        End Using
        Application.DoEvents()

        Assert.Contains("依頼主を指定してください。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y34'")))
    End Sub

    <Fact>
    Public Sub ANamedRequesterWithTheRecipientBilledBillsEachRecipient()
        Company("Y36")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenCondition("Y36", #2030-03-04#, #2030-03-10#)
            Find(Of RadioButton)(form, "rb_irai_sitei").Checked = True
            Find(Of Label)(form, "lbl_irai_id").Text = "1"
            Find(Of RadioButton)(form, "rb_todoke_dou_sei").Checked = True
            Find(Of CheckBox)(form, "ckb_c_yobi1").Checked = True
            Press(form, "b_create_yotei_p")
        End Using

        Assert.DoesNotContain("請求先の顧客番号が指定されていません。", messages)
        Dim billed = Db.Rows("SELECT DISTINCT b.Customer_id, b.seikyu_cd, d.Customer_id FROM Buy b JOIN Buy_detail d ON d.Denno = b.Denno AND d.company_cd = b.company_cd WHERE b.company_cd = 'Y36' ORDER BY d.Customer_id").Rows
        Assert.Equal(2, billed.Count)
        For Each r As DataRow In billed
            Assert.Equal("1", r(0).ToString)
            Assert.Equal(r(2).ToString, r(1).ToString)
        Next
    End Sub

    <Fact>
    Public Sub ARosterOfMembersFoundByPhoneIsSavedAndItsMembersGetTheOrders()
        Company("Y35")
        Db.Exec("UPDATE Customer SET Customer_tel = '03-1234-000' + CAST(Customer_id AS nvarchar) WHERE company_cd = 'Y35'")
        Db.Exec("DELETE FROM m_hanpukai WHERE company_cd = 'Y35'")
        Db.Exec("DELETE FROM m_hanpu_meibo WHERE company_cd = 'Y35'")
        Dim messages = Dialogs.CollectMessages()
        Using form As New yoyaku.Frm_create_tyumon
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y35"})
            form.Show()
            Application.DoEvents()
            Find(Of TextBox)(form, "txt_meiboname").Text = "果物の会"
            For Each tel In {"0312340001", "03-1234-0002", "0312340001"}
                Find(Of TextBox)(form, "txt_tel").Text = tel
                Press(form, "cb_tel_add")
            Next
            Assert.Equal(2, Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_hanpu").ActiveSheet.RowCount)

            Dialogs.OnNextDialog(Sub(dlg)
                                     Find(Of ComboBox)(dlg, "cmb_period_syohins").SelectedIndex = 1
                                     Find(Of DateTimePicker)(dlg, "dtp_period_dts").Value = #2030-03-04#
                                     Find(Of DateTimePicker)(dlg, "dtp_period_dte").Value = #2030-03-10#
                                     Press(dlg, "b_create_yotei_p")
                                     dlg.Close()
                                 End Sub)
            Press(form, "cb_exec_hanpu")
        End Using

        Assert.Contains("既に登録されている会員です。", messages)
        Dim meibo = Db.Scalar("SELECT meibo_id FROM m_hanpu_meibo WHERE company_cd = 'Y35' AND meibo_name = N'果物の会'").ToString
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_hanpukai WHERE company_cd = 'Y35' AND meibo_id = @p0", meibo)))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y35' AND meibo_id = @p0", meibo)))
    End Sub

End Class
