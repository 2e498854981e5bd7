Imports Xunit

''' <summary>The small-parcel label lists that 031's 送り状印刷 and 039's 届け先印刷 start: KogutiPrint.StartModule on the queued PrintKoguti rows.</summary>
Public Class KogutiPrintTest

    ''' <summary>Once a window of the named form class is up, runs the action on it (on the UI thread).</summary>
    Private Shared Sub WhenShown(typeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared Sub Queue(denno As String, ParamArray todoke() As String)
        Db.Exec("DELETE FROM PrintKoguti WHERE username = SYSTEM_USER AND denno = @p0", denno)
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = 'KG1' AND dentype = @p0", denno)
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, 'KG1', @p0, N'ラベル', '1', 0, 0, 'PDF', 'A4')", denno)
        For i = 0 To todoke.Length - 1
            Db.Exec("INSERT INTO PrintKoguti (denno, irai_id, irai_name1, irai_zip, irai_address1, niuke_id, niuke_name1, niuke_zip, niuke_address1, print_maisu, print_kogutimaisu, sort_no, syohin_lcd) " &
                    "VALUES (@p0, '1', N'IRAI HANAKO', '1000001', N'TOKYO 1-1', @p1, @p2, '5300001', N'OSAKA 2-2', 1, 2, @p3, 'A1')", denno, CStr(i + 2), todoke(i), CInt(denno) * 10 + i)
        Next
    End Sub

    ''' <summary>The preview's 印刷 asks for the start position, prints, and clears the printed queue.</summary>
    Private Shared Function PrintQueue(denno As String) As String
        Dim started = Date.Now.AddSeconds(-1)
        WhenShown("Frm_Preview_Free", Sub(pre)
                                          For i = 1 To 20
                                              Application.DoEvents()
                                              Threading.Thread.Sleep(50)
                                          Next
                                          WhenShown("Frm_Margin", Sub(m) Press(m, "cb_ok"))
                                          Press(pre, "cb_print")
                                      End Sub)
        Using start As New KogutiPrint.StartModule
            start.start("108", New cls.Cls_GlovalValiable With {.gs_company = "KG1"})
        End Using
        Return Printed.PdfWith(started, "TODOKE TARO")
    End Function

    <Fact>
    Public Sub AddressLabelsArePrintedAndTheQueueCleared()
        Db.Exec("DELETE FROM PrintKoguti WHERE username = SYSTEM_USER")
        Queue("108", "TODOKE TARO", "TODOKE JIRO")
        Dim messages = Dialogs.CollectMessages()
        Dim pdf = PrintQueue("108")
        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("TODOKE TARO", text)
        Assert.Contains("TODOKE JIRO", text)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM PrintKoguti WHERE username = SYSTEM_USER")))
    End Sub

    <Fact>
    Public Sub EachOtherLabelListIsPreviewedAndPrintedInTurn()
        ' 183, 186, 222, 446 take their sheet from KogutiInfo.xml; 191 (ゆうメール) asks for one in Frm_labelSelect.
        Db.Exec("DELETE FROM PrintKoguti WHERE username = SYSTEM_USER")
        For Each denno In {"183", "186", "191", "222", "446"}
            Queue(denno, "TODOKE L" & denno)
        Next
        Dim messages = Dialogs.CollectMessages()
        Dim previews As New List(Of Form)
        Dim started = Date.Now.AddSeconds(-1)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not f.Visible Then Continue For
                                   Select Case f.GetType().Name
                                       Case "Frm_labelSelect"
                                           Dim combo = DirectCast(f.Controls.Find("cbo_label", True)(0), ComboBox)
                                           combo.SelectedIndex = combo.Items.IndexOf("ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)")
                                           Press(f, "cb_ok")
                                       Case "Frm_Preview_Free"
                                           If previews.Contains(f) Then Continue For
                                           previews.Add(f)
                                           Application.DoEvents()
                                           ' The margin dialog opens inside this handler: a timer of its own answers it.
                                           WhenShown("Frm_Margin", Sub(m) Press(m, "cb_ok"))
                                           Press(f, "cb_print")
                                   End Select
                               Next
                           End Sub
        t.Start()
        Using start As New KogutiPrint.StartModule
            start.start("108", New cls.Cls_GlovalValiable With {.gs_company = "KG1"})
        End Using
        t.Stop()
        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Assert.Equal(5, previews.Count)
        For Each denno In {"183", "186", "191", "222", "446"}
            ' The YP sheet holds only the sort number and the parcel count.
            Dim expected = If(denno = "186", "1860", "TODOKE L" & denno)
            ' Other programs may print meanwhile: each list's own PDF is the one holding its text.
            Assert.True(Printed.PdfWith(started, expected) IsNot Nothing, denno)
        Next
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM PrintKoguti WHERE username = SYSTEM_USER")))
    End Sub

End Class
