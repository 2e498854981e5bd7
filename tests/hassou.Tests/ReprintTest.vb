Imports FarPoint.Win.Spread
Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>売上データ修正: Frm_irai_reprint as 037's menu opens it; a sender's printed slip opens for correction.</summary>
Public Class ReprintTest

    <Fact>
    Public Sub PrintedSlipOfTheSenderOpensForCorrection()
        Dim messages = Dialogs.CollectMessages()
        OrderTest.EnterOrder("316")
        Db.Exec("UPDATE Print_status SET Den_toiawase = '123456789012', print_dt = den_toroku_dt WHERE company_cd = '316'")
        Dim listed As Integer = -1
        Dim shown As String = Nothing
        Using form As New hassou.Frm_irai_reprint
            form.SetValue(Ui.Glovals("316"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Assert.Equal(1, Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Ui.OnShown("Frm_toiawase_list", Sub(list)
                                                Dim spread = Ui.Find(Of FpSpread)(list, "fp_list")
                                                listed = spread.ActiveSheet.RowCount
                                                If listed > 0 Then Ui.ClickCell(spread, 0, 0)
                                                If list.Visible Then list.Close()
                                            End Sub)
            Ui.OnShown("frm_uketuke", Sub(entry)
                                          Try
                                              Dim detail = Ui.Find(Of GcMultiRow)(entry, "Uc_detail1")
                                              shown = CStr(detail.GetValue(0, "customer_name"))
                                              Ui.Type(detail, 0, "syohin_su1", "3")
                                              Ui.Press(entry, "cb_save")
                                          Finally
                                              entry.Close()
                                          End Try
                                      End Sub)
            Ui.Press(form, "cb_todoke")
        End Using
        Assert.Equal(1, listed)
        Assert.Equal("届先太郎", shown)
        Assert.Equal(3, CInt(Db.Scalar("SELECT Syohin_su1 FROM Buy_detail WHERE company_cd = '316'")))
    End Sub

End Class
