Imports Xunit

''' <summary>FixDenPosition.exe: a slip type's fixed print items edited and saved to fixdenprint.xml.</summary>
Public Class FixDenPositionTest

    <Fact>
    Public Sub TheShippedSlipsAndItemsAreListedAndAMovedItemIsSaved()
        Dim saved = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fixdenprint.xml")
        IO.File.WriteAllText(saved, "<ROOT><DATA><prtno>147</prtno><x>10</x><y>20</y><syurui>MOJI</syurui><moji>品名</moji></DATA><DATA><prtno>446</prtno><x>5</x><syurui>TNAME</syurui></DATA></ROOT>")
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New FixDenPosition.Form1
                form.Show()
                Dim combo = DirectCast(form.Controls.Find("cmb_dentype", True)(0), ComboBox)
                Assert.Equal({"147", "446"}, DirectCast(combo.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("dentype"))))
                combo.SelectedValue = "446"
                DirectCast(form.Controls.Find("cb_list", True)(0), Button).PerformClick()
                Dim grid = DirectCast(form.Controls.Find("GcMultiRow1", True)(0), GrapeCity.Win.MultiRow.GcMultiRow)
                Dim items = DirectCast(DirectCast(grid.Template.Row.Cells("syurui"), GrapeCity.Win.MultiRow.ListCell).DataSource, DataView)
                Assert.Contains("TNAME", items.Cast(Of DataRowView).Select(Function(r) CStr(r("ID"))))
                Dim view = DirectCast(grid.DataSource, DataView)
                Assert.Equal(1, view.Count)
                view(0)("y") = "0.5"
                DirectCast(form.Controls.Find("cb_save", True)(0), Button).PerformClick()
            End Using

            Dim back As New DataSet
            back.ReadXml(saved)
            Dim rows = back.Tables("DATA").Rows.Cast(Of DataRow)().ToList()
            Assert.Equal(2, rows.Count)
            Assert.Equal("0.5", CStr(rows.Single(Function(r) CStr(r("prtno")) = "446")("y")))
            Assert.Equal("品名", CStr(rows.Single(Function(r) CStr(r("prtno")) = "147")("moji")))
        Finally
            IO.File.Delete(saved)
        End Try
    End Sub

End Class
