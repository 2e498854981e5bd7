Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>FixDenPosition.exe: a slip type's fixed print items edited and saved to fixdenprint.xml.</summary>
Public Class FixDenPositionTest

    Private Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Private Shared ReadOnly Saved As String = IO.Path.Combine(Dir, "fixdenprint.xml")

    ''' <summary>Runs the test with these files beside the program (Nothing: no such file), then puts back what was there.</summary>
    Private Shared Sub WithFiles(files As Dictionary(Of String, String), test As Action)
        Dim before = files.Keys.ToDictionary(Function(n) n, Function(n) If(IO.File.Exists(IO.Path.Combine(Dir, n)), IO.File.ReadAllBytes(IO.Path.Combine(Dir, n)), Nothing))
        Try
            For Each f In files
                If f.Value Is Nothing Then IO.File.Delete(IO.Path.Combine(Dir, f.Key)) Else IO.File.WriteAllText(IO.Path.Combine(Dir, f.Key), f.Value)
            Next
            test()
        Finally
            For Each b In before
                If b.Value Is Nothing Then IO.File.Delete(IO.Path.Combine(Dir, b.Key)) Else IO.File.WriteAllBytes(IO.Path.Combine(Dir, b.Key), b.Value)
            Next
        End Try
    End Sub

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

    <Fact>
    Public Sub AnItemPickedInTheNewLineIsSaved()
        WithFiles(New Dictionary(Of String, String) From {
            {"FixDenName.xml", "<ROOT><DATA><dentype>51</dentype><denname>定型伝票</denname></DATA></ROOT>"},
            {"fixDenData.xml", "<ROOT><DATA><Dentype>51</Dentype><ITEMNAME>お届け先名</ITEMNAME><ID>SAKI_NAME</ID><X>30</X><Y>40</Y><w>80</w><h>6</h><FontSize>12</FontSize></DATA></ROOT>"},
            {"fixdenprint.xml", Nothing}},
            Sub()
                Dim messages = Dialogs.CollectMessages()
                Using form As New FixDenPosition.Form1
                    form.Show()
                    ' The user opens the 項目名 list of the empty grid's new line and picks お届け先名.
                    Dim grid = DirectCast(form.Controls.Find("GcMultiRow1", True)(0), GcMultiRow)
                    grid.CurrentCellPosition = New CellPosition(0, "syurui")
                    Dim list = grid.Controls.OfType(Of ComboBox)().Single()
                    list.SelectedIndex = list.FindStringExact("お届け先名")
                    DirectCast(form.Controls.Find("cb_save", True)(0), Button).PerformClick()
                End Using

                Dim back As New DataSet
                back.ReadXml(Saved)
                Dim row = back.Tables("DATA").Rows.Cast(Of DataRow)().Single()
                Assert.Equal("51", CStr(row("prtno")))
                Assert.Equal("SAKI_NAME", CStr(row("syurui")))
                Assert.Equal("30", CStr(row("x")))
                Assert.Equal("40", CStr(row("y")))
            End Sub)
    End Sub

End Class
