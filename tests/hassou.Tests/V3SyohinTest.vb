Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷 v3's recipient list: the 商品 drop-down above it and 一括設定.</summary>
Public Class V3SyohinTest

    <Fact>
    Public Sub TheProductChosenInTheDropDownIsSetOnTheTickedLine()
        V3PrintTest.SenderWithRecipient("383")
        Dim messages = Dialogs.CollectMessages()
        Dim sheet As SheetView = Nothing
        Dim failure As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, a) failure = a.Exception
        AddHandler Application.ThreadException, onError
        Using form As New hassou.Frm_irai
            form.SetValue(Ui.Glovals("383"))
            Ui.OnShown("Frm_todoke", Sub(todoke)
                                         Try
                                             sheet = Ui.Find(Of FpSpread)(todoke, "fp_list").ActiveSheet
                                             sheet.Cells(0, 3).Value = True
                                             ' No product is a priority one, so the list opens holding only its empty line.
                                             Dim panel = Ui.Find(Of GrapeCity.Win.Containers.GcComboFrame)(todoke, "cmb_syohin").DropDownControl
                                             GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Ui.Find(Of Control)(todoke, "lbl_syohin"), {EventArgs.Empty})
                                             Application.DoEvents()
                                             Ui.Press(panel, "cb_syo_search")
                                             Dim list = Ui.Find(Of ListBox)(panel, "lbx_syohin")
                                             list.SelectedIndex = list.Items.IndexOf("     :APPLE")
                                             Application.DoEvents()
                                             Ui.Press(todoke, "cb_ikkatu")
                                         Finally
                                             todoke.Close()
                                         End Try
                                     End Sub)
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Ui.Press(form, "cb_todoke")
        End Using
        RemoveHandler Application.ThreadException, onError
        If failure IsNot Nothing Then Throw failure
        Assert.True(sheet IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal("APPLE", sheet.Cells(0, 5).Value)
        Assert.Equal("A1", sheet.Cells(0, 12).Value)
    End Sub
End Class
