Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷 with a carrier slip: the printed slip's row is written to the carrier's CSV file (ue_export).</summary>
Public Class ExportTest

    <Fact>
    Public Sub YamatoSlipIsWrittenToTheCarrierFile()
        SlipPrintTest.Order("317", 31701, "802", "EXPORT TODOKE")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "hassou-export-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim messages = Dialogs.CollectMessages()
        Using form = SlipPrintTest.Open("317", "0")
            Ui.Press(form, "cb_search_mi")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            sheet.Cells(0, 0).Value = True
            Dialogs.OnNextDialog(Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.OnShown("Frm_PrintDenpyo_export", Sub(export)
                                                     Ui.Find(Of Control)(export, "txt_sollatec").Text = file
                                                     Ui.Press(export, "cb_ok")
                                                 End Sub)
            Ui.Press(form, "cb_search_sumi")
        End Using
        Assert.Empty(messages)
        Dim lines = IO.File.ReadAllLines(file, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(1, lines.Length)
        Assert.Contains("06-3333-4444", lines(0))
    End Sub

End Class
