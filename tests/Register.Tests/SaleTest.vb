Imports Xunit

''' <summary>Register.exe's register (Frm_reg): a sale rung up, totalled, saved and its receipt printed; the float and the cash check.</summary>
Public Class SaleTest

    Public Sub New()
        Db.Exec("DELETE FROM t_uriage_d")
        Db.Exec("DELETE FROM t_uriage_h")
        Db.Exec("DELETE FROM m_ctrl_denno_regi")
        Db.Exec("DELETE FROM t_cash_rireki")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '001' AND syohin_cd IN ('1000000001', '20000002')")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('1000000001', N'りんご', 500, '001'), ('20000002', N'みかん', 120, '001')")
        SetGlobal("gintRegNo", 1)
        SetGlobal("gstrDenban_Prefix", "1")
        SetGlobal("gstrRecceipt", "NO")
        SetGlobal("gstrSyogo", "NO")
        SetSetting("Receptmode", "B5")
    End Sub

    <Fact>
    Public Sub TwoScannedItemsAreTotalledSavedWithTheChangeAndTheReceiptPrinted()
        SetGlobal("gstrRecceipt", "PRINT")
        Dim messages = Dialogs.CollectMessages()
        Dim form = OpenRegister(30000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Enter(scan, "100000000100500")
        Enter(scan, "20000002++00120")
        Enter(scan, "*3")
        Assert.Equal("860", Find(Of Label)(form, "lblGrandTotal").Text)

        Dim started = Date.Now.AddSeconds(-1)
        Total(form, "1000")
        CloseRegister(form, 30860)

        Assert.Empty(messages)
        Dim h = Db.Rows("SELECT * FROM t_uriage_h")
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal(10001, CInt(h.Rows(0)("denno")))
        Assert.Equal(860, CInt(h.Rows(0)("total_amount")))
        Assert.Equal(1000, CInt(h.Rows(0)("deposit_amount")))
        Assert.Equal(140, CInt(h.Rows(0)("change_amount")))
        Dim d = Db.Rows("SELECT syohin_cd, intax_tanka, suryo, intax_amount FROM t_uriage_d ORDER BY row_no")
        Assert.Equal({"1000000001", "20000002"}, d.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("syohin_cd"))).ToArray())
        Assert.Equal(3, CInt(d.Rows(1)("suryo")))
        Assert.Equal(360, CInt(d.Rows(1)("intax_amount")))
        Dim pdf = PdfSince(started)
        Assert.NotNull(pdf)
        Assert.Equal(2, PageCount(pdf))
    End Sub

    <Fact>
    Public Sub TheA5ReceiptPrintsTheSaleAndItsCopyOnOneSheet()
        SetGlobal("gstrRecceipt", "PRINT")
        SetSetting("Receptmode", "A5")
        Dim messages = Dialogs.CollectMessages()
        Dim form = OpenRegister(10000)
        Enter(Find(Of TextBox)(form, "txtBarCode"), "100000000100500")
        Dim started = Date.Now.AddSeconds(-1)
        Total(form, "1000")
        CloseRegister(form, 10500)

        Assert.Empty(messages)
        Assert.Equal(500, CInt(Db.Scalar("SELECT change_amount FROM t_uriage_h")))
        Dim pdf = PdfSince(started)
        Assert.NotNull(pdf)
        Assert.Equal(1, PageCount(pdf))
    End Sub

    <Fact>
    Public Sub TheEightyMillimetreReceiptPrintsTheLinesTotalsAndCommentOnOneRoll()
        SetGlobal("gstrRecceipt", "PRINT")
        SetSetting("Receptmode", "80mm")
        SetSetting("comment1", "RECEIPT80 COMMENT")
        Try
            Dim messages = Dialogs.CollectMessages()
            Dim form = OpenRegister(10000)
            Dim scan = Find(Of TextBox)(form, "txtBarCode")
            Enter(scan, "100000000100500")
            Enter(scan, "20000002++00120")
            Enter(scan, "*3")
            Dim started = Date.Now.AddSeconds(-1)
            Total(form, "2000")
            CloseRegister(form, 10860)

            Assert.Empty(messages)
            Assert.Equal(1140, CInt(Db.Scalar("SELECT change_amount FROM t_uriage_h")))
            Dim pdf = PdfSince(started)
            Assert.NotNull(pdf)
            Assert.Equal(1, PageCount(pdf))
            Dim text = PdfText(pdf)
            Assert.Contains("110001", text)
            Assert.Contains("2,000", text)
            Assert.Contains("1,140", text)
            Assert.Contains("RECEIPT80", text)
        Finally
            SetSetting("comment1", "")
        End Try
    End Sub

    <Fact>
    Public Sub TheFloatAndTheCashCheckAreRecordedAndTheCheckSlipPrinted()
        SetGlobal("gstrSyogo", "PRINT")
        SetSetting("Receptmode", "58mm")
        Dim messages = Dialogs.CollectMessages()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Enter(scan, "100000000100500")
        Total(form, "")
        Dim started = Date.Now.AddSeconds(-1)
        CloseRegister(form, 10300)

        Assert.Empty(messages)
        Dim rows = Db.Rows("SELECT kbn, invested_amount, cust_ninzu, uriage_amount, zandaka_amount, kabusoku_amount FROM t_cash_rireki ORDER BY seq")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("1", CStr(rows.Rows(0)("kbn")))
        Assert.Equal(10000, CInt(rows.Rows(0)("invested_amount")))
        Assert.Equal("2", CStr(rows.Rows(1)("kbn")))
        Assert.Equal(1, CInt(rows.Rows(1)("cust_ninzu")))
        Assert.Equal(500, CInt(rows.Rows(1)("uriage_amount")))
        Assert.Equal(10300, CInt(rows.Rows(1)("zandaka_amount")))
        Assert.Equal(-200, CInt(rows.Rows(1)("kabusoku_amount")))
        Assert.NotNull(PdfSince(started))
    End Sub

    <Fact>
    Public Sub AnExactPaymentGivesNoChangeAndTooLittleCashSavesNothing()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Enter(scan, "100000000100500")
        Dim shortMessage As String = Nothing
        OnDialog("Frm_total", Sub(f)
                                  Enter(Find(Of TextBox)(f, "txtGenkin"), "400")
                                  shortMessage = Find(Of Label)(f, "lblMsg").Text
                                  Find(Of Button)(f, "cmdEnd").PerformClick()
                              End Sub)
        Enter(scan, "")
        Assert.Equal("全額が不足しています。", shortMessage)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_uriage_h")))
        Assert.Equal(1, Grid(form, "FpSpread1").RowCount)

        Total(form, "")
        CloseRegister(form, 10500)

        Assert.Equal(500, CInt(Db.Scalar("SELECT deposit_amount FROM t_uriage_h")))
        Assert.Equal(0, CInt(Db.Scalar("SELECT change_amount FROM t_uriage_h")))
    End Sub

    <Fact>
    Public Sub TheBarcodeMustBeFifteenDigitsOfAKnownProductAndAPrice()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Dim mess = Find(Of Label)(form, "lblmess")
        Dim sheet = Grid(form, "FpSpread1")

        Enter(scan, "10000000010050")
        Assert.Equal("入力桁数は15桁で指定してください。", mess.Text)
        Enter(scan, "999999999900500")
        Assert.Equal("商品コードが正しくありません", mess.Text)
        Enter(scan, "10000000010050X")
        Assert.Equal("入力文字列が正しくありません。", mess.Text)
        Assert.Equal(0, sheet.RowCount)

        Enter(scan, "1000000001$0500")
        Assert.Equal(1, sheet.RowCount)
        Assert.Equal(80500L, CLng(sheet.Cells(0, 3).Value))
        CloseRegister(form, 10000)
    End Sub

    <Fact>
    Public Sub QuantityPriceChangeAndDeleteKeysActOnTheActiveLine()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Dim sheet = Grid(form, "FpSpread1")
        Dim total = Find(Of Label)(form, "lblGrandTotal")

        Enter(scan, "*2")
        Assert.Equal(0, sheet.RowCount)
        Enter(scan, "100000000100500")
        Enter(scan, "*2")
        Enter(scan, "/450")
        Assert.Equal("900", total.Text)
        Enter(scan, "*x")
        Assert.Equal("*x", scan.Text)

        Enter(scan, "20000002++00120")
        KeyDown(form, Keys.F1)
        Enter(Find(Of TextBox)(form, "txt_Syohin"), "100000000100300")
        Assert.Equal("1000000001", sheet.Cells(1, 0).Value)
        Assert.Equal("1,200", total.Text)

        sheet.ActiveRowIndex = 0
        KeyDown(form, Keys.F3)
        Assert.Equal(1, sheet.RowCount)
        Assert.Equal("300", total.Text)
        KeyDown(form, Keys.F3)
        Assert.Equal("", total.Text.Replace("0", ""))
        CloseRegister(form, 10000)
    End Sub

    <Fact>
    Public Sub ReceiptNumbersCountPerDayAndRegister()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Dim denban = Find(Of Label)(form, "lblDenban")
        Assert.Equal("110001", denban.Text)
        Enter(scan, "100000000100500")
        Total(form, "")
        Assert.Equal("110002", denban.Text)
        Enter(scan, "100000000100500")
        Total(form, "")
        CloseRegister(form, 11000)

        SetGlobal("gintRegNo", 2)
        SetGlobal("gstrDenban_Prefix", "2")
        form = OpenRegister(10000)
        Assert.Equal("220001", Find(Of Label)(form, "lblDenban").Text)
        Enter(Find(Of TextBox)(form, "txtBarCode"), "100000000100500")
        Total(form, "")
        CloseRegister(form, 10500)

        Assert.Equal({"1:10001", "1:10002", "2:20001"}, Db.Rows("SELECT terminal_no, denno FROM t_uriage_h ORDER BY terminal_no, denno").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)) & ":" & CInt(r(1))).ToArray())
        Assert.Equal(2, CInt(Db.Scalar("SELECT denno FROM m_ctrl_denno_regi WHERE terminal_no = 1")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT denno FROM m_ctrl_denno_regi WHERE terminal_no = 2")))
    End Sub

    <Fact>
    Public Sub ASaleThatCannotBeStoredStaysOpenAndStoresNoneOfIt()
        Dim messages = Dialogs.CollectMessages()
        Dim form = OpenRegister(10000)
        ' A second window of this register stored receipt 110001 meanwhile: the number this one shows is taken.
        Dim today = Date.Today.ToString("yyyy/MM/dd")
        Db.Exec("INSERT INTO t_uriage_h (uriage_dt, terminal_no, denno, total_amount) VALUES (@p0, 1, 10001, 500)", today)
        Db.Exec("INSERT INTO t_uriage_d (uriage_dt, terminal_no, denno, row_no, syohin_cd, intax_amount) VALUES (@p0, 1, 10001, 1, '1000000001', 500)", today)
        Db.Exec("UPDATE m_ctrl_denno_regi SET denno = 1")
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Enter(scan, "100000000100500")
        Enter(scan, "20000002++00120")
        Dim canLeave As Boolean
        OnDialog("Frm_total", Sub(f)
                                  Enter(Find(Of TextBox)(f, "txtGenkin"), "1000")
                                  canLeave = Find(Of Button)(f, "cmdEnd").Enabled
                                  f.Close()
                              End Sub)
        Enter(scan, "")
        CloseRegister(form, 10000)

        Assert.NotEmpty(messages)
        Assert.True(canLeave)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM t_uriage_d")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT denno FROM m_ctrl_denno_regi")))
    End Sub

    <Fact>
    Public Sub F12AfterTheSaleIsSavedLeavesTheScreenToCompleteIt()
        Dim form = OpenRegister(10000)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        Enter(scan, "100000000100500")
        Dim afterF12 As DialogResult = DialogResult.Abort
        OnDialog("Frm_total", Sub(f)
                                  Dim genkin = Find(Of TextBox)(f, "txtGenkin")
                                  Enter(genkin, "1000")
                                  KeyDown(f, Keys.F12)
                                  afterF12 = f.DialogResult
                                  Press(genkin, ChrW(Keys.Enter))
                              End Sub)
        Enter(scan, "")
        CloseRegister(form, 10500)

        ' The sale is saved by the first Enter; the screen stays until the second one counts it in the day's total.
        Assert.Equal(DialogResult.None, afterF12)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM t_uriage_h")))
        Assert.Equal(500, CInt(Db.Scalar("SELECT uriage_amount FROM t_cash_rireki WHERE kbn = '2'")))
    End Sub

End Class
