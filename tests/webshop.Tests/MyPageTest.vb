Imports Xunit

''' <summary>The web link's page screens (premium2010's Frm_Menu2 → frm_mypage) against the shop stand-in.</summary>
Partial Public Class WebOrderTest

    ''' <summary>Presses the Frm_Menu2 button and works in the frm_mypage it opens once it has loaded, then closes it as a user would.</summary>
    Private Shared Sub OnMyPage(button As String, work As Action(Of Form))
        Dim failure As Exception = Nothing
        Using menu As New premium.Frm_Menu2
            menu.Show()
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim page = Application.OpenForms.OfType(Of premium.frm_mypage).FirstOrDefault()
                                   ' A panel's DoEvents inside the page's Load runs this tick too.
                                   If page Is Nothing OrElse New StackTrace().GetFrames().Any(Function(f) f.GetMethod().Name = "frm_mypage_Load") Then Return
                                   t.Stop()
                                   Try
                                       work(page)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   page.Close()
                               End Sub
            t.Start()
            Dim pressed = Find(Of Button)(menu, button)
            Dim tab = pressed.Parent
            Do Until TypeOf tab Is TabPage
                tab = tab.Parent
            Loop
            DirectCast(tab.Parent, TabControl).SelectedTab = DirectCast(tab, TabPage)
            pressed.PerformClick()
            t.Stop()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Shared Function NewDiary(day As Date, postType As String, title As String) As Long
        Dim id As Long = 700000000 + New Random().Next(99999999)
        Db.Exec("INSERT INTO Nisshi (id, Mydate, Tenki, Kiji, Kiji_Memo, Kiji_Memo_html, company_cd, post_type, public_flg, mod_flg) VALUES (@p0, @p1, N'晴れ', @p2, N'本文', @p3, '001', @p4, '0', '0')",
                id, day, title, "<p>" & title & "</p>", postType)
        Return id
    End Function

    <Theory>
    <InlineData("cb_nissi_kokai", "0", "nissireg")>
    <InlineData("cb_info_kokai", "2", "inforeg")>
    <InlineData("cb_event_kokai", "1", "eventreg")>
    Public Sub APostIsPublishedOnTheShopFromItsPanel(button As String, postType As String, typeName As String)
        Dim day = New Date(2040, 1, 1).AddDays(New Random().Next(5000))
        Dim title = "公開" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim id = NewDiary(day, postType, title)
        Dialogs.CollectMessages()
        OnMyPage(button, Sub(page)
                             Find(Of DateTimePicker)(page, "dt_s").Value = day
                             Find(Of DateTimePicker)(page, "dt_e").Value = day
                             Find(Of TextBox)(page, "txt_search").Text = title
                             Find(Of Button)(page, "cb_search").PerformClick()
                             Assert.Equal(1, Find(Of FarPoint.Win.Spread.FpSpread)(page, "fp_list").ActiveSheet.RowCount)
                             Find(Of Button)(page, "cb_on").PerformClick()
                             Find(Of Button)(page, "cb_update").PerformClick()
                         End Sub)
        Dim sent = IO.File.ReadAllText(IO.Path.Combine(data, "updPost", "nissi.xml"))
        Assert.Contains("<id>" & id & "</id>", sent)
        Assert.Contains(title, sent)
        Assert.Contains("<public>1</public><type>" & typeName & "</type>", sent)
        Dim r = Db.Rows("SELECT public_flg, postid, mod_flg FROM Nisshi WHERE id = @p0", id).Rows(0)
        Assert.Equal("1", r("public_flg").ToString)
        Assert.False(IsDBNull(r("postid")))
        Assert.Equal("0", r("mod_flg").ToString)
    End Sub

    <Fact>
    Public Sub EnterInTheLastRowsCheckBoxStaysOnThatRow()
        Dim day = New Date(2040, 1, 1).AddDays(New Random().Next(5000))
        Dim title = "最終行" & Guid.NewGuid().ToString("N").Substring(0, 6)
        NewDiary(day, "2", title)
        Dialogs.CollectMessages()
        Dim active = -1
        OnMyPage("cb_info_kokai", Sub(page)
                                      Find(Of DateTimePicker)(page, "dt_s").Value = day
                                      Find(Of DateTimePicker)(page, "dt_e").Value = day
                                      Find(Of TextBox)(page, "txt_search").Text = title
                                      Find(Of Button)(page, "cb_search").PerformClick()
                                      Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(page, "fp_list")
                                      grid.ActiveSheet.SetActiveCell(0, 1)
                                      GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Enter)})
                                      active = grid.ActiveSheet.ActiveRowIndex
                                  End Sub)
        Assert.Equal(0, active)
    End Sub

    <Fact>
    Public Sub TheGrowthComparisonShowsTheDiaryOfTheDayAndOfAYearBefore()
        Dim day = New Date(2040, 1, 1).AddDays(New Random().Next(5000))
        Dim now = "今年" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim before = "去年" & Guid.NewGuid().ToString("N").Substring(0, 6)
        NewDiary(day, "0", now)
        NewDiary(day.AddYears(-1), "0", before)
        Dim shown As New List(Of String)
        OnMyPage("cb_hikaku", Sub(page)
                                  Find(Of DateTimePicker)(page, "dtp_now").Value = day
                                  Find(Of DateTimePicker)(page, "dtp_1year").Value = day.AddYears(-1)
                                  shown.Add(Find(Of Label)(Find(Of Control)(page, "Uc_now_1"), "lbl_kiji").Text)
                                  shown.Add(Find(Of Label)(Find(Of Control)(page, "Uc_1year_1"), "lbl_kiji").Text)
                              End Sub)
        Assert.Equal({now, before}, shown)
    End Sub

    <Fact>
    Public Sub TheFarmsDetailsAreReadFromTheShopAndSentBack()
        Db.Exec("DELETE FROM web_company WHERE company_cd = '001'")
        IO.File.WriteAllText(IO.Path.Combine(data, "getCompany.xml"), "<company><company_name>山田農園</company_name><address1>長野県松本市</address1><carton>on</carton></company>")
        Dim catchcopy = "朝採り" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim read = ""
        Dialogs.CollectMessages()
        OnMyPage("cb_noen", Sub(page)
                                read = Find(Of TextBox)(page, "txt_company_name").Text
                                Find(Of TextBox)(page, "txt_compcatchcopy").Text = catchcopy
                                Find(Of Button)(page, "cb_update").PerformClick()
                            End Sub)
        Assert.Equal("山田農園", read)
        Dim sent = IO.File.ReadAllText(IO.Path.Combine(data, "updCompany", "Company.xml"))
        Assert.Contains("<company_name><![CDATA[山田農園]]></company_name>", sent)
        Assert.Contains("<compcatchcopy><![CDATA[" & catchcopy & "]]></compcatchcopy>", sent)
        Assert.Contains("<carton>on</carton>", sent)
        Dim r = Db.Rows("SELECT company_name, address1, compcatchcopy, carton FROM web_company WHERE company_cd = '001'").Rows(0)
        Assert.Equal({"山田農園", "長野県松本市", catchcopy, "1"}, {r(0).ToString, r(1).ToString, r(2).ToString, r(3).ToString})
    End Sub

    <Fact>
    Public Sub AThemeListedByTheShopIsActivated()
        IO.File.WriteAllText(IO.Path.Combine(data, "gettheme.xml"),
            "<themes><theme><title>春</title><previewurl>about:blank</previewurl><activateurl>a</activateurl><template>spring</template><stylesheet>spring-green</stylesheet></theme>" &
            "<theme><title>夏</title><previewurl>about:blank</previewurl><activateurl>b</activateurl><template>summer</template><stylesheet>summer-blue</stylesheet></theme></themes>")
        Dim listed As New List(Of String)
        Dialogs.CollectMessages()
        OnMyPage("cb_design", Sub(page)
                                  Dim themes = Find(Of ComboBox)(page, "ComboBox1")
                                  listed.AddRange(themes.Items.Cast(Of String))
                                  themes.SelectedIndex = 1
                                  Find(Of Button)(page, "Button1").PerformClick()
                              End Sub)
        Assert.Equal({"春", "夏"}, listed)
        Dim sent = IO.File.ReadAllText(IO.Path.Combine(data, "gettheme", "activate.xml"))
        Assert.Contains("<template>summer</template><stylesheet>summer-blue</stylesheet>", sent)
    End Sub

End Class
