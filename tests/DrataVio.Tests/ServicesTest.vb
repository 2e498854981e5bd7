Imports System.Data.OleDb
Imports Xunit

''' <summary>The services 021 and 031 call while printing: own tracking numbers and the sorting code by zip.</summary>
Public Class ServicesTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function TakeNumber(dentype As String) As String
        Dim messages = Dialogs.CollectMessages()
        Dim con As New OleDbConnection
        Assert.True(cmn.modMSSSql.MSSSqlConnect(con))
        con.Open()
        Dim tx = con.BeginTransaction()
        Using service As New DrataVio.Cls_sollatecdentoiawase
            Dim ok = service.SearchKey("001", dentype, "", "", "", 1, 1, con, tx)
            tx.Commit()
            con.Close()
            Assert.True(messages.Count = 0, String.Join(" / ", messages))
            Return If(ok, service.Den_toiawase, Nothing)
        End Using
    End Function

    Private Shared Sub SetRange(start As String, last As String, nextNo As String, backupStart As String, backupEnd As String)
        Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = '001' AND gyosya_cd = 1 AND syubetu = '1'")
        Db.Exec("INSERT INTO m_ctrl_toiawase (company_cd, gyosya_cd, syubetu, toiawase_s, toiawase_e, toiawase, wariatesu, toiawase_s1, toiawase_e1, wariatesu1) VALUES ('001', 1, '1', @p0, @p1, @p2, 3, @p3, @p4, @p5)",
                start, last, nextNo, backupStart, backupEnd, If(backupStart = "", Nothing, CObj(3)))
    End Sub

    <Fact>
    Public Sub AnOwnTrackingNumberIsTakenAndTheNextOneGetsItsCheckDigit()
        ' 10000000001 mod 7 = 5, 10000000002 mod 7 = 6.
        SetRange("100000000015", "100000000030", "100000000015", "", "")
        Assert.Equal("100000000015", TakeNumber("143"))
        Assert.Equal("100000000026", Db.Scalar("SELECT toiawase FROM m_ctrl_toiawase WHERE company_cd = '001' AND gyosya_cd = 1 AND syubetu = '1'"))
    End Sub

    <Fact>
    Public Sub AnExhaustedRangeSwitchesToTheBackupRange()
        SetRange("100000000015", "100000000030", "100000000030", "200000000013", "200000000024")
        Assert.Equal("100000000030", TakeNumber("144"))
        Dim row = Db.Rows("SELECT toiawase, toiawase_s, toiawase_e, toiawase_s1 FROM m_ctrl_toiawase WHERE company_cd = '001' AND gyosya_cd = 1 AND syubetu = '1'").Rows(0)
        Assert.Equal("200000000013", row("toiawase"))
        Assert.Equal("200000000024", row("toiawase_e"))
        Assert.Equal("100000000015", row("toiawase_s1"))
    End Sub

    <Fact>
    Public Sub TwoLabelsQueuedInOneTransactionGetTwoNumbers()
        ' 021's label queue takes each label's number inside its transaction, after the label before it is written;
        ' the range is moved on over another connection meanwhile. 10000000003 mod 7 = 0.
        SetRange("100000000015", "100000000030", "100000000015", "", "")
        Db.Exec("DELETE FROM KronekoB2")
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '001' AND dentype = '143'")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '001', '143', N'送り状', '1', '1', 0, 0, 'PDF', 'A4')")
        Db.Exec("UPDATE m_company SET lcd = '031234' WHERE company_cd = '001'")
        Dim messages = Dialogs.CollectMessages()
        Dim result = print.mod_den.f_get_print_exe("143", New print.str_print With {.zip = "5300001"}, New print.str_print, New print.str_syohin_print, 2, False, False, "001", New cls.Cls_PrintJoken)
        Assert.Empty(messages)
        Assert.Equal("ok", result)
        Assert.Equal({"100000000015", "100000000026"}, Db.Rows("SELECT Den_toiawase FROM KronekoB2 ORDER BY auto_no").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Assert.Equal("100000000030", Db.Scalar("SELECT toiawase FROM m_ctrl_toiawase WHERE company_cd = '001' AND gyosya_cd = 1 AND syubetu = '1'"))
    End Sub

    <Fact>
    Public Sub NoRangeForTheCarrierGivesNoNumber()
        Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = '001'")
        Assert.Null(TakeNumber("143"))
    End Sub

    <Fact>
    Public Sub SortingFileIsLoadedAndTheCodeFoundByZip()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "YMSTPOST(EASY).TXT")
        ' 21 characters a line: the zip in 0-6, the sorting code in 14-20.
        IO.File.WriteAllLines(file, {"1000001       0123456", "5300001       0987654"}, System.Text.Encoding.GetEncoding(932))
        Dim messages = Dialogs.CollectMessages()

        Using form As New DrataVio.Frm_import_siwake
            form.Show()
            Find(Of RadioButton)(form, "rb_zipeasy").Checked = True
            Find(Of TextBox)(form, "txt_zipeasy").Text = file
            Find(Of Button)(form, "cb_exec").PerformClick()
        End Using

        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Shiwake")))
        Using siwake As New DrataVio.Cls_siwake
            Assert.True(siwake.SearchKey("5300001", "150"))
            Assert.Equal("0987654", siwake.siwake_cd)
            ' Japan Post slip types read their own table, which holds no such zip.
            Assert.False(siwake.SearchKey("5300001", "160"))
            Assert.False(siwake.SearchKey("9999999", "143"))
        End Using
    End Sub

    <Fact>
    Public Sub SortingFileWithAWrongLineLengthIsRefused()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "short.TXT")
        IO.File.WriteAllLines(file, {"1000001 0123456"})
        Dim messages = Dialogs.CollectMessages()

        Using form As New DrataVio.Frm_import_siwake
            form.Show()
            Find(Of RadioButton)(form, "rb_zipeasy").Checked = True
            Find(Of TextBox)(form, "txt_zipeasy").Text = file
            Find(Of Button)(form, "cb_exec").PerformClick()
        End Using

        Assert.Contains(messages, Function(m) m.StartsWith("ファイルの長さが違います。"))
    End Sub

    <Fact>
    Public Sub ASortingFileWithAWrongLineLeavesTheLoadedMasterInPlace()
        Dim good = IO.Path.Combine(IO.Path.GetTempPath(), "siwake-good.TXT")
        IO.File.WriteAllLines(good, {"1000001       0123456", "5300001       0987654"}, System.Text.Encoding.GetEncoding(932))
        ' The same file saved with a blank last line.
        Dim bad = IO.Path.Combine(IO.Path.GetTempPath(), "siwake-blank.TXT")
        IO.File.WriteAllText(bad, "1000001       0123456" & vbCrLf & vbCrLf, System.Text.Encoding.GetEncoding(932))
        Dim messages = Dialogs.CollectMessages()

        For Each file In {good, bad}
            Using form As New DrataVio.Frm_import_siwake
                form.Show()
                Find(Of RadioButton)(form, "rb_zipeasy").Checked = True
                Find(Of TextBox)(form, "txt_zipeasy").Text = file
                Find(Of Button)(form, "cb_exec").PerformClick()
            End Using
        Next

        Assert.Contains(messages, Function(m) m.StartsWith("ファイルの長さが違います。"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Shiwake")))
    End Sub

End Class
