Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>premium2010: its start behind the trial, the shell's task list and the menu bar's maintenance jobs.</summary>
Public Class ShellTest

    Private Shared Function FirstCompany() As String
        Return CStr(Db.Scalar("SELECT TOP 1 company_cd FROM m_company ORDER BY narabi, company_cd"))
    End Function

    Private Shared Function TaskCount(comment As String) As Integer
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM t_task WHERE comment = @p0", comment))
    End Function

    <Fact>
    Public Sub ANewDatabaseStartsBehindTheTrialAndReachesTheMenu()
        Db.Exec("DELETE FROM m_unit_ver2")
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Assert.Contains("あと、15日間利用可能です。", messages)
            Assert.Equal("TA", Db.Scalar("SELECT UNIT_NO FROM m_unit_ver2"))

            Dim menu = Shell2010.Menu(shell)
            Dim company = Shell2010.Find(Of ComboBox)(menu, "cbo_company")
            Assert.Equal(CInt(Db.Scalar("SELECT COUNT(*) FROM m_company")), company.Items.Count)
            Assert.Equal(Db.Scalar("SELECT company_name FROM m_company WHERE company_cd = @p0", FirstCompany()), company.Text)
            Assert.Contains(shell.MdiChildren, Function(f) f.Text = "見積り作成")
        Finally
            Shell2010.Close(shell)
        End Try
    End Sub

    <Fact>
    Public Sub TheStartListsTodaysTasksOfPortalIniCompany()
        Dim comment = "本日" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Exec("INSERT INTO t_task (hiduke, comment, tanto, company_cd, kanryo_flg) VALUES (@p0, @p1, N'担当', '001', '0')", Date.Today, comment)
        Dim asm = GetType(premium.Frm_Mdi).Assembly
        asm.GetType("premium.GlovalValiable").GetField("ClsGloval").GetValue(Nothing).gs_company = ""
        ' The program's start (My.MyApplication) raises Startup before it creates the shell.
        Dim app = Activator.CreateInstance(asm.GetType("premium.My.MyApplication"), True)
        app.GetType().GetMethod("OnStartup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(app, {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))})
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Dim sheet = Shell2010.Find(Of FpSpread)(shell, "fp_list").ActiveSheet
            Assert.Contains(comment, Enumerable.Range(0, sheet.RowCount).Select(Function(i) CStr(sheet.Cells(i, 3).Value)))
        Finally
            Shell2010.Close(shell)
            Db.Exec("DELETE FROM t_task WHERE comment = @p0", comment)
        End Try
    End Sub

    <Fact>
    Public Sub TheMenusSettingsButtonLiesBelowTheWindowTabs()
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            ' 初期設定 on the maximised menu is where a click reaches it, not under the shell's strip of window tabs.
            Dim button = Shell2010.Find(Of Control)(Shell2010.Menu(shell), "cb_gyomu")
            Dim strip = Shell2010.Find(Of Control)(shell, "GcMdiTabControl1")
            Assert.False(strip.RectangleToScreen(strip.ClientRectangle).IntersectsWith(button.RectangleToScreen(button.ClientRectangle)))
        Finally
            Shell2010.Close(shell)
        End Try
    End Sub

    <Fact>
    Public Sub ATaskIsSavedForTheDayAndDeleted()
        Dim comment = "予定" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Dim sheet = Shell2010.Find(Of FpSpread)(shell, "fp_list").ActiveSheet
            Dim r = sheet.RowCount - 1
            sheet.Cells(r, 2).Value = "担当一"
            sheet.Cells(r, 3).Value = comment
            sheet.Cells(r, 6).Value = 1
            Shell2010.Press(shell, "cb_task_update")

            Assert.Equal(1, TaskCount(comment))
            Dim saved = Db.Rows("SELECT hiduke, tanto, company_cd, kanryo_flg FROM t_task WHERE comment = @p0", comment).Rows(0)
            Assert.Equal(Date.Today, CDate(saved("hiduke")))
            Assert.Equal("担当一", saved("tanto"))
            Assert.Equal(FirstCompany(), saved("company_cd"))

            Dim row = Enumerable.Range(0, sheet.RowCount).First(Function(i) CStr(sheet.Cells(i, 3).Value) = comment)
            sheet.ActiveRowIndex = row
            Shell2010.Press(shell, "cb_task_delete")
            Assert.Equal(0, TaskCount(comment))
        Finally
            Shell2010.Close(shell)
        End Try
        Assert.Empty(Shell2010.Others(messages))
    End Sub

    <Fact>
    Public Sub TheMonthsTasksArePrinted()
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'担当二', N'印刷する予定', '0', @p1)", Date.Today, FirstCompany())
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Dim started = Now.AddSeconds(-1)
            Shell2010.WhenShown("Frm_task_print", Sub(preview)
                                                   Dim t As New Timer With {.Interval = 200}
                                                   AddHandler t.Tick, Sub()
                                                                          Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
                                                                          If f Is Nothing OrElse Not f.GetType().FullName.Contains("DialogForm") Then Return
                                                                          t.Stop()
                                                                          DirectCast(f.AcceptButton, IButtonControl).PerformClick()
                                                                      End Sub
                                                   t.Start()
                                                   Shell2010.Press(preview, "cb_print")
                                                   preview.Close()
                                               End Sub)
            Shell2010.Press(shell, "cb_task_print")
            Assert.NotNull(Shell2010.NewestPdf(started))
        Finally
            Shell2010.Close(shell)
        End Try
    End Sub

    <Fact>
    Public Sub ARestoreBringsBackARowDeletedAfterTheBackup()
        Dim comment = "復元" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'', @p1, '0', @p2)", Date.Today.AddDays(1), comment, FirstCompany())
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "TAKUHAI" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".2008")
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Dialogs.AnswerFileDialog(file)
            Shell2010.Choose(shell, "バックアップ")
            Assert.True(IO.File.Exists(file))

            Db.Exec("DELETE FROM t_task WHERE comment = @p0", comment)
            Dialogs.AnswerFileDialog(file)
            Shell2010.Choose(shell, "復元")

            Assert.Equal(1, TaskCount(comment))
            Assert.Contains("database=TAKUHAI2008", IO.File.ReadAllText(ini), StringComparison.OrdinalIgnoreCase)
            Assert.Single(shell.MdiChildren.OfType(Of premium.Frm_Menu)())
            Assert.DoesNotContain(messages, Function(m) m.Contains("失敗"))
        Finally
            Shell2010.Close(shell)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub TheCompressAndTheRebuildRunAndLeaveTheTriggersEnabled()
        Dim comment = "圧縮" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'', @p1, '0', @p2)", Date.Today, comment, FirstCompany())
        Dim trigger = Db.Rows("SELECT TOP 1 TR.name AS trg, O.name AS tbl FROM sys.triggers AS TR INNER JOIN sys.objects AS O ON TR.parent_id = O.object_id").Rows(0)
        Db.Exec("ALTER TABLE " & CStr(trigger("tbl")) & " DISABLE TRIGGER " & CStr(trigger("trg")))
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Shell2010.Choose(shell, "データ圧縮")
            Assert.Equal(1, TaskCount(comment))
            Shell2010.Choose(shell, "データ再構築")

            Assert.Equal(1, TaskCount(comment))
            Assert.False(CBool(Db.Scalar("SELECT is_disabled FROM sys.triggers WHERE name = @p0", trigger("trg"))))
            Assert.Equal({"他のパソコンで使用していないことを確認してから実行してください。" & vbCrLf & "よろしいですか？"}, Shell2010.Others(messages))
        Finally
            Shell2010.Close(shell)
        End Try
    End Sub

    <Fact>
    Public Sub OrdersAndInvoicesAreDeletedForTheChosenCompanyOnly()
        Db.Exec("DELETE FROM m_company WHERE company_cd = '937'")
        Db.Exec("INSERT INTO m_company (company_cd, company_name, narabi) VALUES ('937', N'削除会社', 937)")
        For Each company In {"937", "938"}
            Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id) VALUES (93701, '2026/01/05', @p0, 1)", company)
            Db.Exec("INSERT INTO t_seikyu (company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd) VALUES (@p0, 93701, '2026/01/05', 1)", company)
        Next
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Shell2010.SelectCompany(shell, "削除会社")
            Shell2010.WhenShown("Frm_delete_tyumon", Sub(f) Shell2010.Press(f, "cb_ok"))
            Shell2010.Choose(shell, "注文・請求データ削除")

            Assert.Contains("注文書データおよび請求データを削除しました。", messages)
            Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '937'")))
            Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '937'")))
            Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '938'")))
            Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '938'")))
        Finally
            Shell2010.Close(shell)
            Db.Exec("DELETE FROM Buy WHERE company_cd = '938'")
            Db.Exec("DELETE FROM t_seikyu WHERE company_cd = '938'")
            Db.Exec("DELETE FROM m_company WHERE company_cd = '937'")
        End Try
    End Sub

    <Fact>
    Public Sub ATaskMovedToAnotherDayOfTheMonthIsSavedOnThatDay()
        Dim comment = "移動" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'', @p1, '0', @p2)", Date.Today, comment, FirstCompany())
        Dim moved = If(Date.Today.Day = 1, Date.Today.AddDays(1), Date.Today.AddDays(-1))
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            ' The calendar's month button lists the month with its date column.
            shell.GetType().GetMethod("Uc_calender1_ue_change_task", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(shell, {"M"})
            Dim sheet = Shell2010.Find(Of FpSpread)(shell, "fp_list").ActiveSheet
            Dim row = Enumerable.Range(0, sheet.RowCount).First(Function(i) CStr(sheet.Cells(i, 3).Value) = comment)
            sheet.Cells(row, 0).Value = moved
            sheet.Cells(row, 6).Value = 1
            Shell2010.Press(shell, "cb_task_update")

            Assert.Equal(moved, CDate(Db.Scalar("SELECT hiduke FROM t_task WHERE comment = @p0", comment)))
        Finally
            Shell2010.Close(shell)
            Db.Exec("DELETE FROM t_task WHERE comment = @p0", comment)
        End Try
    End Sub

    <Fact>
    Public Sub TheThreeYearComparisonLoadsWithATaskOnALeapDay()
        Dim comment = "閏日" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES ('2024/02/29', N'担当', @p0, '0', @p1)", comment, FirstCompany())
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Dim failure As Exception = Nothing
        Dim loaded As New List(Of Object)
        Try
            Shell2010.WhenShown("Frm_task_print", Sub(f)
                                                   Try
                                                       Shell2010.Find(Of ComboBox)(f, "cbo_print_kbn").SelectedIndex = 1
                                                       ' 2024 holds the day in its own range, 2025 in the range of the year before.
                                                       For Each y In {"2024", "2025"}
                                                           Shell2010.Find(Of TextBox)(f, "txt_y").Text = y
                                                           Shell2010.Find(Of TextBox)(f, "txt_ms").Text = "02"
                                                           Shell2010.Find(Of TextBox)(f, "txt_me").Text = "03"
                                                           Shell2010.Press(f, "cb_search")
                                                           loaded.Add(CObj(Shell2010.Find(Of Control)(f, "CrystalReportViewer1")).ReportSource)
                                                       Next
                                                   Catch ex As Exception
                                                       failure = ex
                                                   Finally
                                                       f.Close()
                                                   End Try
                                               End Sub)
            Shell2010.Press(shell, "cb_task_print")
        Finally
            Shell2010.Close(shell)
            Db.Exec("DELETE FROM t_task WHERE comment = @p0", comment)
        End Try
        Assert.Null(failure)
        Assert.Equal(2, loaded.Distinct().Count())
        Assert.DoesNotContain(Nothing, loaded)
    End Sub

End Class
