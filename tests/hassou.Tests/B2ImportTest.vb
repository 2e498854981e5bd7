Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>問合せ番号登録 問い合わせ番号取込: the tracking numbers of a Yamato B2 file, matched on its management numbers, saved on their slips.</summary>
Public Class B2ImportTest

    <Fact>
    Public Sub ImportedTrackingNumbersAreSavedOnTheirSlips()
        SlipPrintTest.Order("3B1", 3101, "101", "B2 ONE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti) VALUES ('3B1', 3101, @p0, 2, 2, 101, 3, N'B2 TWO', '0', 1, 0)", Date.Today)
        Dim key = "1" & Date.Today.ToString("yyMMdd") & "003101"
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "b2_" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(file, {"お客様管理番号,送り状種類,クール区分,伝票番号,出荷予定日",
                                     key & "02,0,0,4000-2222-0002," & Date.Today.ToString("yyyy/MM/dd"),
                                     key & "01,0,0,4000-1111-0001," & Date.Today.ToString("yyyy/MM/dd"),
                                     "9" & Date.Today.ToString("yyMMdd") & "00310101,0,0,4000-9999-0009," & Date.Today.ToString("yyyy/MM/dd")},
                              System.Text.Encoding.GetEncoding(932))
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim settings = IO.File.ReadAllBytes(ini)
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New hassou.frm_toiawase_set
                form.SetValue(Ui.Glovals("3B1"))
                form.Show()
                Application.DoEvents()
                Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
                Ui.Press(form, "cb_search_mi")
                Assert.Equal(2, sheet.RowCount)
                Dialogs.OnNextDialog(Sub(d)
                                         Ui.Find(Of CheckBox)(d, "chk_perikan").Checked = False
                                         Ui.Find(Of CheckBox)(d, "chk_sagawa").Checked = False
                                         Ui.Find(Of CheckBox)(d, "chk_yupack").Checked = False
                                         Ui.Find(Of CheckBox)(d, "chk_sollatec").Checked = True
                                         Ui.Find(Of Control)(d, "txt_sollatec").Text = file
                                         Ui.Press(d, "cb_ok")
                                     End Sub)
                Ui.Press(form, "cb_import")
                Ui.Press(form, "cb_save")
            End Using
        Finally
            IO.File.WriteAllBytes(ini, settings)
            IO.File.Delete(file)
        End Try
        Dim saved = Db.Rows("SELECT d.Customer_name, p.Den_toiawase FROM Print_status p JOIN Buy_detail d ON d.company_cd = p.company_cd AND d.Denno = p.Denno AND d.row_no = p.row_no WHERE p.company_cd = '3B1' ORDER BY d.row_no")
        Assert.Equal({"B2 ONE:400011110001", "B2 TWO:400022220002"}, saved.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString))
        Assert.Empty(messages)
    End Sub

End Class
