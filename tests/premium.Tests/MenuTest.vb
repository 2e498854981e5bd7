Imports GrapeCity.Win.Buttons
Imports GrapeCity.Win.Containers
Imports Xunit

''' <summary>premium2010's 宅配管理 menu: every button on its tabs opens its part's screen.</summary>
Public Class MenuTest

    ' The screen each button opens first (the class name as the part declares it). Not here: 発送完了登録 (cb_hasoubi →
    ' hassou.frm_hassou), whose Load hides, maximises and shows the modal form again, where Mono under Xvfb waits for good.
    Private Shared ReadOnly Screens As New Dictionary(Of String, String) From {
        {"cb_repeater", "Frm_SelectRepeat"}, {"cb_tyumon_new", "frm_uketuke"}, {"cb_tyumon_modify", "frm_SelectUketuke"},
        {"cb_denprint", "frm_denprint"}, {"cb_re_denprint", "frm_denprint"}, {"cb_koguti_print", "frm_koguti_print"},
        {"cb_toiawase", "frm_toiawase_set"}, {"cb_toiawase2", "frm_toiawase_set"}, {"cb_hasou_tyui", "Frm_HassouTyuiList"},
        {"cb_denprint_v3", "Frm_irai"}, {"cb_re_denprint_v3", "Frm_irai_reprint"}, {"cb_irai_list", "Frm_irai_list"},
{"cb_hasou_list", "FrmListPreview"}, {"cb_dentuiseki", "frm_SelectToiawase"},
        {"cb_hasou_syokai", "frm_haso_jokyo"}, {"cb_kanryo_mail", "Frm_hrenraku"}, {"cb_kanryo_mail_hina", "FrmtestMail"},
        {"cb_hassou_keikaku", "FrmSyukkaYotei"}, {"cb_hasouyotei_list", "FrmListPreview"}, {"cb_yotei_mail", "Frm_yrenraku"},
        {"cb_yotei_mail_hina", "FrmtestMail"},
        {"cb_seikyusyo", "Frm_search_seikyu"}, {"cb_seikyu_itiran", "Frm_seikyu_syokai"}, {"cb_seikyubi", "Frm_delete_seikyu"},
        {"cb_nyukin", "Frm_entry_nyukin"}, {"cb_minyukin_list", "Frm_nyukin_list"}, {"cb_nyukin_gokei", "Frm_nyukin_list"},
        {"cb_nyukin_gokei_month", "Frm_nyukin_list"}, {"cb_nyukin_mail", "Frm_nrenraku"}, {"cb_nyukin_mail_hina", "FrmtestMail_nyukin"},
        {"cb_syukei", "Frm_uriage_syukei"}, {"cb_zennenhi", "frm_zennen"}, {"cb_kenbetuhasou", "frm_kenbetu_syukei"},
        {"cb_tyumonsyo", "Frm_season_print"}, {"cb_hagaki_label", "Frm_season_print"}, {"cb_toriatukai", "Frm_season_print"},
        {"cb_kokyaku_meibo", "Frm_season_print"}, {"GcShapeButton1", "Frm_season_print"}, {"cb_taisyo_kanri", "Frm_print_taisyo"},
        {"cb_info_mail", "Frm_orenraku"}, {"cb_info_mail_hina", "FrmtestMail"},
        {"cb_yoyaku", "FrmReservation"}, {"cb_kikan", "FrmUerOption"}, {"cb_yoyaku_mail", "Frm_jrenraku"},
        {"cb_yoyaku_mail_hina", "FrmtestMail"}, {"GcShapeButton2", "frm_import_tyumon"}, {"GcShapeButton4", "Frm_create_tyumon"},
        {"cb_mailimport", "Frm_mailImport"}, {"cb_mailimportconf", "Frm_import_mail"},
        {"cb_customer", "Frm_search_cust"}, {"cb_priority", "Frm_priority"}, {"cb_cust_bunrui", "Frm_cust_bunrui"},
        {"cb_kensaku_taisyo", "Frm_cust_search_flg"}, {"cb_syohin", "Frm_syohin"}, {"cb_syo_bunrui", "Frm_syo_bunrui"},
        {"cb_soryo", "Frm_soryo"}, {"cb_ken_soryo", "Frm_ken_soryo"},
        {"cb_company", "Frm_company"}, {"cb_denpyo", "Frm_siyodenpyo"}, {"cb_m_nyukin", "Frm_nyukin"}, {"cb_tekiyo", "Frm_tekiyo"},
        {"cb_nosi", "Frm_nosi"}, {"cb_option", "Frm_option"}, {"cb_import", "Frm_cust_torikomi"}, {"cb_mail_settei", "frmmail"},
        {"cb_createyotei", "Frm_b2yoteidata"}, {"cb_b2import", "Frm_import_siwake"}, {"cb_b2memebers", "Frm_b2members"},
        {"cb_b2toiawase", "Frm_ctrl_toiawase"}, {"cb_size", "Frm_b2size"}, {"cb_createYpri", "Frm_ypriyoteidata"},
        {"cb_yprikihon", "Frm_yprikihon"}, {"cb_ypriimport", "Frm_import_siwake_ypri"}}

    Private Shared Iterator Function Buttons(parent As Control) As IEnumerable(Of GcShapeButton)
        For Each c As Control In parent.Controls
            If TypeOf c Is GcShapeButton Then Yield DirectCast(c, GcShapeButton)
            For Each inner In Buttons(c)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>Presses the button and closes each window it opens, as a user would; returns their class names.</summary>
    Private Shared Function Opened(press As Action) As List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Except(before).ToList()
                                   ' The shell's own menus, opened again after ライセンス認証, stay.
                                   If Not f.Visible OrElse TypeOf f Is premium.Frm_Menu OrElse f.Text = "見積り作成" Then Continue For
                                   seen.Add(f.GetType().Name)
                                   ' 独自問合せ番号設定 asks for the code's own password first (an InputBox with this title).
                                   Dim box = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                                   If f.Text = "パスワードを入力してください" AndAlso box IsNot Nothing Then
                                       box.Text = "<PASSWORD>"
                                       DirectCast(f.AcceptButton, IButtonControl).PerformClick()
                                   Else
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            press()
        Catch ex As Exception
            seen.Add(ex.GetType().Name & ": " & ex.Message)
        End Try
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        t.Stop()
        Return seen
    End Function

    ''' <summary>Walks the tabs of the menu (after 初期設定 when settings): False when a screen took the menu down with it.</summary>
    Private Shared Function WalkTabs(shell As Form, settings As Boolean, walked As HashSet(Of String), failures As List(Of String)) As Boolean
        Dim menu = Shell2010.Menu(shell)
        Dim tabs = Shell2010.Find(Of GcTabControl)(menu, "GcTabControl1")
        If settings Then Shell2010.Press(menu, "cb_gyomu")
        For Each page In tabs.TabPages.Cast(Of TabPage)().ToList()
            tabs.SelectedTab = page
            Application.DoEvents()
            For Each button In Buttons(page).Where(Function(b) Screens.ContainsKey(b.Name) AndAlso b.Visible AndAlso Not walked.Contains(b.Name)).ToList()
                walked.Add(button.Name)
                Dim seen = Opened(AddressOf button.PerformClick)
                If Not seen.Contains(Screens(button.Name)) Then failures.Add(button.Name & " → " & String.Join(", ", seen))
                If menu.IsDisposed Then
                    failures.Add("the menu closed after " & button.Name)
                    Return False
                End If
            Next
        Next
        If settings Then Shell2010.Press(menu, "cb_gyomu")
        Return True
    End Function

    ''' <summary>The work tabs, then 初期設定's tabs; a menu taken down is opened again with 宅配管理, as a user would.</summary>
    Private Shared Sub Walk(shell As Form, walked As HashSet(Of String), failures As List(Of String))
        For Each settings In {False, True}
            While Not WalkTabs(shell, settings, walked, failures)
                ' Under Mono a screen whose Load throws takes the shell down too: the walk cannot go on.
                If shell.IsDisposed Then failures.Add("the shell closed") : Return
                Shell2010.Press(shell, "cb_takuhai2")
            End While
        Next
    End Sub

    <Fact>
    Public Sub EachButtonOnTheMenuTabsOpensItsScreen()
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim iniText = IO.File.ReadAllText(ini)
        ' The mail screens open on the company's season, which a user sets in 宅配管理者登録 (the month's first day); the menu
        ' takes the company's settings only when the login has its default slip type (使用伝票設定); 入金登録 opens on one of
        ' the company's payment methods (入金方法).
        Dim company = CStr(Db.Scalar("SELECT TOP 1 company_cd FROM m_company ORDER BY narabi, company_cd"))
        Dim season = Db.Scalar("SELECT season_dt FROM m_company WHERE company_cd = @p0", company)
        Dim slip = Db.Scalar("SELECT syoki_flg FROM User_DenType WHERE company_cd = @p0 AND username = SYSTEM_USER AND dentype = '101'", company)
        Db.Exec("UPDATE m_company SET season_dt = @p0 WHERE company_cd = @p1", New Date(Date.Today.Year, Date.Today.Month, 1), company)
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1' WHERE company_cd = @p0 AND username = SYSTEM_USER AND dentype = '101'", company)
        Db.Exec("IF NOT EXISTS (SELECT * FROM Nyukin WHERE company_cd = @p0) INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('M37', @p0, N'振込')", company)
        Dim messages As List(Of String) = Nothing
        Dim shell As Form = Shell2010.Start(messages)
        Dim walked As New HashSet(Of String)
        Dim failures As New List(Of String)
        Try
            Walk(shell, walked, failures)
            If shell.IsDisposed Then Exit Try
            ' The V3 order entry (TYUMONSYO tyumon_entry=v3) shows the V3 shipping tab instead.
            cmn.cmnModule.SetIniFile("TYUMONSYO", "tyumon_entry", "v3")
            Shell2010.Press(Shell2010.Menu(shell), "cb_gyomu")
            Shell2010.Press(Shell2010.Menu(shell), "cb_gyomu")
            Walk(shell, walked, failures)
        Finally
            IO.File.WriteAllText(ini, iniText)
            Db.Exec("UPDATE m_company SET season_dt = @p0 WHERE company_cd = @p1", season, company)
            Db.Exec("UPDATE User_DenType SET syoki_flg = @p0 WHERE company_cd = @p1 AND username = SYSTEM_USER AND dentype = '101'", slip, company)
            Db.Exec("DELETE FROM Nyukin WHERE company_cd = @p0 AND nyukin_cd = 'M37'", company)
            If Not shell.IsDisposed Then Shell2010.Close(shell)
        End Try

        Assert.Empty(failures)
        Assert.Empty(Screens.Keys.Except(walked))
    End Sub

    Private Shared ReadOnly MenuBarScreens As New Dictionary(Of String, String) From {
        {"郵便番号更新", "frm_import_zip"}, {"住所変換補助", "Frm_add_ikkatu_henkan"}, {"市外市内検索", "Frm_sigai_sinai"},
        {"届け先印刷", "Frm_todoke_print"}, {"名寄せツール", "Frm_nayose"}, {"コンバージョン", "Form1"},
        {"受付番号リセット", "Frm_denno_reset"}, {"バージョン情報...", "AboutBox1"}}

    <Fact>
    Public Sub EachMenuBarItemOfAnotherPartOpensItsScreen()
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Dim failures As New List(Of String)
        Try
            For Each item In MenuBarScreens
                Dim seen = Opened(Sub() Shell2010.Choose(shell, item.Key))
                If Not seen.Contains(item.Value) Then failures.Add(item.Key & " → " & String.Join(", ", seen))
            Next
            ' ライセンス認証 (its form declined) closes the menu and opens it again behind the licence check.
            Dim notices = messages.Where(Function(m) m.StartsWith("あと、")).Count()
            Shell2010.Choose(shell, "ライセンス認証...")
            Assert.True(messages.Where(Function(m) m.StartsWith("あと、")).Count() > notices)
            Assert.Single(shell.MdiChildren.OfType(Of premium.Frm_Menu)())
        Finally
            Shell2010.Close(shell)
        End Try
        Assert.Empty(failures)
    End Sub

End Class
