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
    Public Sub SavingWritesFixdenprintXmlThatTheNextStartReadsBack()
        WithFiles(New Dictionary(Of String, String) From {
            {"FixDenName.xml", "<ROOT><DATA><dentype>51</dentype><denname>定型伝票</denname></DATA><DATA><dentype>52</dentype><denname>別伝票</denname></DATA></ROOT>"},
            {"fixDenData.xml", Nothing},
            {"fixdenprint.xml", "<ROOT><DATA><prtno>51</prtno><x>10</x><y>20</y><syurui>MOJI</syurui><moji>品名</moji></DATA><DATA><prtno>52</prtno><x>5</x><syurui>LINE</syurui></DATA></ROOT>"}},
            Sub()
                Dim messages = Dialogs.CollectMessages()
                Using form As New FixDenPosition.Form1
                    form.Show()
                    Dim view = DirectCast(DirectCast(form.Controls.Find("GcMultiRow1", True)(0), GcMultiRow).DataSource, DataView)
                    Assert.Equal(1, view.Count)
                    view(0)("x") = "0"
                    view(0)("moji") = "送り主"
                    DirectCast(form.Controls.Find("cb_save", True)(0), Button).PerformClick()
                End Using

                Dim back As New DataSet
                back.ReadXml(Saved)
                Dim rows = back.Tables("DATA").Rows.Cast(Of DataRow)().ToList()
                Assert.Equal(2, rows.Count)
                Dim first = rows.Single(Function(r) CStr(r("prtno")) = "51")
                Assert.Equal("", CStr(first("x")))
                Assert.Equal("20", CStr(first("y")))
                Assert.Equal("送り主", CStr(first("moji")))
                Assert.Equal("5", CStr(rows.Single(Function(r) CStr(r("prtno")) = "52")("x")))
            End Sub)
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
