Imports Xunit

''' <summary>商品作成・完了登録: Frm_sakusei_kanryo as 037's menu opens it (HASSOU/barcode = ka); a scanned slip's products shown, then completed.</summary>
Public Class SakuseiTest

    ''' <summary>A barcode reader types the tracking number into the selector and ends it with Enter.</summary>
    Private Shared Sub Scan(tracking As String)
        Ui.OnShown("frm_SelectToiawase", Sub(d)
                                             Dim box = Ui.Find(Of Control)(d, "txt_toi")
                                             box.Text = tracking
                                             GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyPressEventArgs(ChrW(13))})
                                         End Sub)
    End Sub

    <Fact>
    Public Sub ScannedSlipIsShownAndCompletedOnce()
        SlipPrintTest.Order("3K1", 3201, "101", "KANRYO TODOKE")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '3K1'")
        Db.Exec("DELETE FROM buy_detail_utiwake WHERE company_cd = '3K1'")
        ' v_syohin_detail lists an order line's products only when they stand in the product master.
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('3K1', 'A1', N'APPLE', 100)")
        Db.Exec("INSERT INTO buy_detail_utiwake (Denno, den_toroku_dt, company_cd, row_no, seq, kbn, syohin_id, Syohin_su, syohin_name, sort_no, narabi_jun) VALUES (3201, @p0, '3K1', 1, 1, '1', 'B1', 2, N'BANANA', 1, 1)", Date.Today)
        Db.Exec("UPDATE Print_status SET Den_toiawase = '391000000011' WHERE company_cd = '3K1'")
        Dim messages = Dialogs.CollectMessages()
        Scan("391000000011")
        Using form As New hassou.Frm_sakusei_kanryo
            form.SetValue(Ui.Glovals("3K1"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Assert.Equal("KANRYO TODOKE", Ui.Find(Of Label)(form, "lbl_todoke").Text)
            Assert.Equal("依頼花子", Ui.Find(Of Label)(form, "lbl_irai").Text)
            Dim tiles = Ui.Find(Of Control)(form, "pnl_syolist").Controls.Cast(Of hassou.Uc_syobutton).ToList()
            Assert.Equal({"APPLE:1", "BANANA:2"}, tiles.Select(Function(t) t.syoname & ":" & t.suryo))
            Assert.Equal({"1", "0"}, tiles.Select(Function(t) t.setflg))
            Assert.True(Ui.Find(Of Button)(form, "cb_kanryo").Visible)

            Ui.OnShown("frm_SelectToiawase", Sub(d) Ui.Press(d, "cb_close"))
            Ui.Press(form, "cb_kanryo")
            Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '3K1'")))
            Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT kibo_hi FROM Buy_detail WHERE company_cd = '3K1'")))

            Scan("391000000011")
            Ui.Press(form, "cb_search")
            Assert.Equal("発　送　済　み", Ui.Find(Of Label)(form, "lbl_tyui").Text)
            Assert.False(Ui.Find(Of Button)(form, "cb_kanryo").Visible)
        End Using
        Assert.Empty(messages)
    End Sub

End Class
