Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>注文受付登録's 請求書印刷 (a combo whose value is the item's index): chosen in the cell's editor as a user does, confirmed, saved.</summary>
Public Class SeikyuTaisyoTest

    ''' <summary>Picks an item in the combo editor of a header cell.</summary>
    Private Shared Sub Choose(grid As GcMultiRow, cell As String, index As Integer)
        grid.CurrentCellPosition = New CellPosition(0, cell)
        Assert.True(grid.BeginEdit(True))
        DirectCast(GetType(GcMultiRow).GetField("editor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(grid), ComboBox).SelectedIndex = index
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub InvoicePrintChosenAfterNotPrintingIsConfirmedAndSaved()
        Dim company = "3T1"
        Dialogs.CollectMessages()
        OrderTest.EnterOrder(company)
        Dim answers As New UketukeTest
        Dim seen = answers.AnswerYes("請求書印刷を変更すると")
        Try
            Using form = OrderTest.OpenNew(company)
                Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
                Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
                Ui.Click(head, 0, "cb_new")
                Choose(head, "seikyu_taisyo_flg", 0)
                Assert.Equal("1", head.GetValue(0, "nyukin_kakutei_flg"))
                Ui.Type(head, 0, "customer_tel", "03-1111-3331")
                Ui.Type(head, 0, "customer_name", "請求花子")
                Choose(head, "seikyu_taisyo_flg", 1)
                Assert.Equal("0", head.GetValue(0, "nyukin_kakutei_flg"))
                Ui.Type(detail, 0, "customer_id", Db.Scalar("SELECT MIN(Customer_id) FROM Customer WHERE company_cd = @p0", company).ToString)
                Ui.Type(detail, 0, "syohin_id1", "A1")
                Ui.Press(form, "cb_save")
            End Using
        Finally
            answers.answering.Stop()
        End Try
        Assert.Contains(seen, Function(m) m.StartsWith("請求書印刷を変更すると"))
        Assert.Equal("1", Db.Scalar("SELECT seikyu_taisyo_flg FROM Buy WHERE company_cd = @p0 AND Customer_name = N'請求花子'", company))
    End Sub

    ''' <summary>Billing at intake chosen on the option screen (seikyu_print=0) while the billing unit is off: a new order is still billed at slip issue and not paid.</summary>
    <Fact>
    Public Sub WithoutTheBillingUnitANewOrderIsNotBilledAtIntake()
        Dialogs.CollectMessages()
        Dim before = "1"
        cmn.cmnModule.GetIniFile("tyumonsyo", "seikyu_print", before)
        cmn.cmnModule.SetIniFile("tyumonsyo", "seikyu_print", "0")
        Try
            ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
            Dim g = Ui.Glovals("3T2")
            g.gs_inidenpyo = "101"
            g.ClsUnit.Seikyu = False
            Using form As New hassou.frm_uketuke(g)
                form.SetValue(g)
                form.ue_new()
                form.Show()
                Application.DoEvents()
                Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
                Assert.Equal("1", head.GetValue(0, "seikyu_taisyo_flg"))
                Assert.Equal("0", head.GetValue(0, "nyukin_kakutei_flg"))
            End Using
        Finally
            cmn.cmnModule.SetIniFile("tyumonsyo", "seikyu_print", before)
        End Try
    End Sub

End Class
