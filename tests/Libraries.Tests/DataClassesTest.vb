Imports System.Data.OleDb
Imports Xunit

''' <summary>cls's own data classes on the stand-in database: customers and orders, as the order screens use them.</summary>
Public Class DataClassesTest

    <Fact>
    Public Sub ACustomerIsRegisteredAndFoundAgainByItsNumber()
        Dim messages = Dialogs.CollectMessages()
        Dim cust As New cls.Cls_customer With {.Cname = "山田太郎", .Ckana = "ﾔﾏﾀﾞﾀﾛｳ", .Czip = "1000005", .Cadd1 = "東京都", .Cadd2 = "千代田区丸の内", .Ctel = "03-3211-1111"}
        ' The number comes from the customer counter, as the customer screen takes it.
        Dim id As Long = 0
        Assert.True(cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", id, "001", "2"))
        Assert.True(cust.InsertCustomer(id, "001", "1"), String.Join(" / ", messages))

        Dim found As New cls.Cls_customer
        Assert.True(found.SearchKeyCustomer(id, "001"))
        Assert.Equal("山田太郎", found.Cname)
        Assert.Equal("03-3211-1111", found.Ctel)
        Assert.False(New cls.Cls_customer().SearchKeyCustomer(id, "999"))
    End Sub

    <Fact>
    Public Sub AnOrderHeaderAndItsLineAreWrittenInTheCallersTransaction()
        Dim con As OleDbConnection = Nothing
        Assert.True(cmn.modMSSSql.MSSSqlConnect(con, True))
        con.Open()
        Dim tx = con.BeginTransaction()
        Dim buy As New cls.str_buy With {.Denno = "", .den_toroku_dt = Today.ToString("yyyy/MM/dd"), .Customer_id = "501", .seikyu_cd = "501", .company_cd = "001", .Customer_name = "依頼主"}
        Dim line As New cls.str_buydetail With {.Customer_id = "502", .Customer_name = "届け先", .syohin_id1 = "A1", .Syohin_su1 = "2", .Syohin_tanka1 = "150", .Syohin_amount1 = "300", .dentype = "1"}
        Dim tyumon As New cls.Cls_Tyumon
        Assert.True(tyumon.CreateTyumonHeader(buy, con, tx))
        Assert.True(tyumon.CreateTyumonDetail(buy, line, con, tx))
        tx.Commit()
        con.Close()

        Assert.Equal("依頼主", Db.Scalar("SELECT Customer_name FROM Buy WHERE Denno = @p0 AND company_cd = '001'", CLng(buy.Denno)))
        Assert.Equal(300, CInt(Db.Scalar("SELECT Syohin_amount1 FROM Buy_detail WHERE Denno = @p0 AND company_cd = '001'", CLng(buy.Denno))))
    End Sub

    <Fact>
    Public Sub AnOrderWithoutItsCustomerIsRefusedBeforeAnythingIsWritten()
        Dim messages = Dialogs.CollectMessages()
        Dim con As OleDbConnection = Nothing
        cmn.modMSSSql.MSSSqlConnect(con, True)
        con.Open()
        Dim tx = con.BeginTransaction()
        Dim buy As New cls.str_buy With {.Denno = "", .den_toroku_dt = Today.ToString("yyyy/MM/dd"), .seikyu_cd = "501", .company_cd = "001"}
        Assert.False(New cls.Cls_Tyumon().CreateTyumonHeader(buy, con, tx))
        tx.Rollback()
        con.Close()
        Assert.Contains("依頼主の顧客番号が指定されていません。", messages)
    End Sub

End Class
