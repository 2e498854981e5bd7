Imports Xunit

''' <summary>The diary text's 画像挿入 (richtextex → picasa's album screen) against the photo-album stand-in.</summary>
Partial Public Class WebOrderTest

    <Fact>
    Public Sub APhotoInTodaysAlbumIsLinkedIntoTheDiaryText()
        Plugin.cmnModule.SetIniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "portal.ini"), "portal", "webtakuhai", "1")
        ElleLix.Cls_SetGsIni.SetGsini()
        Dim user = "farm" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim album = Date.Today.Year & "年" & Date.Today.Month & "月" & Date.Today.Day & "日"
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "picasa", user, album)
        IO.Directory.CreateDirectory(folder)
        Dim google = Db.Rows("SELECT google_id, google_pass, clientid, clientsecret FROM m_company WHERE company_cd = '001'").Rows(0).ItemArray
        Db.Exec("UPDATE m_company SET google_id = @p0, google_pass = 'pw', clientid = 'cid', clientsecret = 'secret' WHERE company_cd = '001'", user)
        ' The company's settings are read once the login has its default slip type (使用伝票設定).
        Dim slip = Db.Rows("SELECT TOP 1 dentype, syoki_flg FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER ORDER BY syoki_flg DESC, dentype").Rows(0)
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1' WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = @p0", slip("dentype"))
        Try
            ' The album screen's own upload loads Plugin.dll from Application.StartupPath, here the test runner's folder:
            ' the photo is put into today's album as an upload leaves it.
            Using bmp As New Bitmap(300, 200)
                bmp.Save(IO.Path.Combine(folder, "畑.jpg"), Imaging.ImageFormat.Jpeg)
            End Using
            Dim title = "写真" & user
            Dim day = New Date(2030, 1, 1).AddDays(New Random().Next(3000))
            Dim rows = -1
            Dim busy = False
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                       If TypeOf f Is picasa.FrmBrowser AndAlso f.Visible Then
                                           ' Mono has no browser engine to show the sign-in page: the code it would show is given.
                                           DirectCast(f, picasa.FrmBrowser).code = "signed-in"
                                           f.Close()
                                       ElseIf TypeOf f Is picasa.Frm_picasa_album AndAlso f.Visible AndAlso Not busy AndAlso Not Application.OpenForms.OfType(Of picasa.FrmBrowser).Any() Then
                                           busy = True
                                           Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(f, "fp_list")
                                           Dim until = Now.AddSeconds(10)
                                           Do While grid.ActiveSheet.RowCount = 0 AndAlso Now < until
                                               Application.DoEvents()
                                               Threading.Thread.Sleep(50)
                                           Loop
                                           rows = grid.ActiveSheet.RowCount
                                           If rows > 0 Then PressCell(grid, rows - 1, 1) Else f.Close()
                                       End If
                                   Next
                               End Sub
            Dialogs.CollectMessages()
            ' The album's replies come back through the UI thread's context, as in the program (xunit sets its own).
            Dim context = Threading.SynchronizationContext.Current
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            Using frm As New ElleLix.frm_nissi_kobetu With {.query_date = day}
                frm.Show()
                t.Start()
                Find(Of Button)(frm, "cb_picture_ins").PerformClick()
                t.Stop()
                Threading.SynchronizationContext.SetSynchronizationContext(context)
                Find(Of TextBox)(frm, "txt_kiji").Text = title
                Find(Of Button)(frm, "cb_save").PerformClick()
            End Using
            Assert.Equal(1, rows)
            Dim id = Db.Scalar("SELECT id FROM Nisshi WHERE Kiji = @p0", title)
            Dim link = Db.Rows("SELECT rowno, album_id, url FROM Nisshi_Picture WHERE id = @p0", id).Rows
            Assert.Equal(1, link.Count)
            Assert.Equal(album, link(0)("album_id"))
            Assert.Equal(IO.Path.Combine(folder, "畑.jpg"), New Uri(CStr(link(0)("url"))).LocalPath)
            ' The text keeps the picture's place; Mono's RichTextBox writes Japanese into its RTF garbled, so the HTML is not read here.
            Assert.Contains("{画像1}", CStr(Db.Scalar("SELECT Kiji_Memo FROM Nisshi WHERE id = @p0", id)))
        Finally
            Db.Exec("UPDATE User_DenType SET syoki_flg = @p1 WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = @p0", slip("dentype"), slip("syoki_flg"))
            Db.Exec("UPDATE m_company SET google_id = @p0, google_pass = @p1, clientid = @p2, clientsecret = @p3 WHERE company_cd = '001'", google)
        End Try
    End Sub

End Class
