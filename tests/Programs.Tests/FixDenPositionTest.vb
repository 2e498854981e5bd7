Imports Xunit

''' <summary>FixDenPosition.exe: a slip type's fixed print items edited and saved to fixdenprint.xml.</summary>
Public Class FixDenPositionTest

    <Fact>
    Public Sub SavingWritesFixdenprintXmlThatTheNextStartReadsBack()
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Dim names = IO.Path.Combine(dir, "FixDenName.xml"), saved = IO.Path.Combine(dir, "fixdenprint.xml")
        IO.File.WriteAllText(names, "<ROOT><DATA><dentype>51</dentype><denname>定型伝票</denname></DATA><DATA><dentype>52</dentype><denname>別伝票</denname></DATA></ROOT>")
        IO.File.WriteAllText(saved, "<ROOT><DATA><prtno>51</prtno><x>10</x><y>20</y><syurui>MOJI</syurui><moji>品名</moji></DATA><DATA><prtno>52</prtno><x>5</x><syurui>LINE</syurui></DATA></ROOT>")
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New FixDenPosition.Form1
                form.Show()
                Dim view = DirectCast(DirectCast(form.Controls.Find("GcMultiRow1", True)(0), GrapeCity.Win.MultiRow.GcMultiRow).DataSource, DataView)
                Assert.Equal(1, view.Count)
                view(0)("x") = "0"
                view(0)("moji") = "送り主"
                DirectCast(form.Controls.Find("cb_save", True)(0), Button).PerformClick()
            End Using

            Dim back As New DataSet
            back.ReadXml(saved)
            Dim rows = back.Tables("DATA").Rows.Cast(Of DataRow)().ToList()
            Assert.Equal(2, rows.Count)
            Dim first = rows.Single(Function(r) CStr(r("prtno")) = "51")
            Assert.Equal("", CStr(first("x")))
            Assert.Equal("20", CStr(first("y")))
            Assert.Equal("送り主", CStr(first("moji")))
            Assert.Equal("5", CStr(rows.Single(Function(r) CStr(r("prtno")) = "52")("x")))
        Finally
            IO.File.Delete(names)
            IO.File.Delete(saved)
        End Try
    End Sub

End Class
