Imports System.IO
Imports Xunit

''' <summary>注文データ取込 (frm_import_tyumon): a CSV mapped to the order fields and imported into customers and orders.</summary>
Public Class YoyakuImportTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared Sub Company(company As String)
        For Each table In {"m_company", "Customer", "User_DenType", "m_syohin", "Buy", "Buy_detail"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1)", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, serchcd, juryo, syo_flg, company_cd) VALUES ('P1', N'りんご', 1000, 'A1', 1, '0', @p0)", company)
    End Sub

    ''' <summary>The import screen with the test's CSV chosen and its columns mapped (requester name, tel, address; delivery name, tel, address; product, quantity).</summary>
    Private Shared Function OpenWithFile(company As String, csv As String) As yoyaku.frm_import_tyumon
        Dim file = Path.Combine(Path.GetTempPath(), company & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllText(file, csv, Text.Encoding.GetEncoding(932))
        Dim form As New yoyaku.frm_import_tyumon
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company})
        form.Show()
        Application.DoEvents()
        Dialogs.AnswerFileDialog(file)
        Press(form, "cb_fileselect")
        Dim map = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fps_import").ActiveSheet
        For Each m In {({1, 0}), ({6, 1}), ({3, 2}), ({13, 3}), ({18, 4}), ({15, 5}), ({21, 6}), ({24, 7})}
            map.Cells(m(0), 1).Value = m(1).ToString
        Next
        map.Cells(38, 2).Value = "1"
        Return form
    End Function

    Private Const Csv As String = "氏名,電話,住所,届け先,届け先電話,届け先住所,商品,数量" & vbCrLf &
                                  "山田太郎,03-1111-2222,東京都,鈴木一郎,06-3333-4444,大阪府,P1,2" & vbCrLf

    <Fact>
    Public Sub ACsvBecomesCustomersAndAnOrderAndTheSameFileAgainReusesTheCustomers()
        Company("Y41")
        Dim messages = Dialogs.CollectMessages()
        For i = 1 To 2
            Using form = OpenWithFile("Y41", Csv)
                Press(form, "cb_start")
            End Using
        Next

        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = 'Y41' AND Customer_name = N'山田太郎'")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = 'Y41' AND Customer_name = N'鈴木一郎'")))
        Dim lines = Db.Rows("SELECT Buy.Customer_name, Buy_detail.Customer_name AS todoke, Buy_detail.syohin_id1, Buy_detail.Syohin_su1 FROM Buy JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt WHERE Buy.company_cd = 'Y41'")
        Assert.Equal(2, lines.Rows.Count)
        Assert.Equal("山田太郎", lines.Rows(0)("Customer_name").ToString)
        Assert.Equal("鈴木一郎", lines.Rows(0)("todoke").ToString)
        Assert.Equal("P1", lines.Rows(0)("syohin_id1").ToString)
        Assert.Equal(2, CInt(lines.Rows(0)("Syohin_su1")))
    End Sub

    <Fact>
    Public Sub AProductWithoutAColumnOrAFixedValueIsReported()
        Company("Y42")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenWithFile("Y42", Csv)
            Find(Of FarPoint.Win.Spread.FpSpread)(form, "fps_import").ActiveSheet.Cells(21, 1).Value = "-1"
            Press(form, "cb_start")
        End Using
        Application.DoEvents()

        Assert.Contains("商品１商品コードの取込列を指定してください。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y42'")))
    End Sub

End Class
