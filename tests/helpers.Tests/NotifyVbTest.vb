Imports Xunit

''' <summary>NotifyVb.exe: the fax sending-status screen it starts with.</summary>
Public Class NotifyVbTest

    Private Shared Function Cells(form As NotifyVb.Frm_FaxRireki) As List(Of String)
        Dim sheet = DirectCast(form.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet
        Dim texts As New List(Of String)
        For r = 0 To sheet.RowCount - 1
            texts.Add(CStr(sheet.Cells(r, 2).Value) & "|" & CStr(sheet.Cells(r, 4).Value) & "|" & CStr(sheet.Cells(r, 5).Value))
        Next
        Return texts
    End Function

    <Fact>
    Public Sub TheStatusScreenListsTheQueuedFaxesOfTheCompanyAndRefreshes()
        Dim sql = "INSERT INTO t_fax_rireki (jikko_dt, jokyo, customer_id, company_cd, file_path, fax_id, fax_no, Customer_name) VALUES (GETDATE(), N'送信を予約しました', 1, @p0, 'fax.pdf', '', @p1, @p2)"
        Db.Exec(sql, "001", "03-5555-0001", "FAX送付先一")
        Db.Exec(sql, "951", "03-5555-0002", "FAX他社")
        Dim messages = Dialogs.CollectMessages()

        Using form As New NotifyVb.Frm_FaxRireki
            form.Show()
            Dim rows = Cells(form)
            Assert.Contains("送信を予約しました|FAX送付先一|03-5555-0001", rows)
            Assert.DoesNotContain(rows, Function(r) r.Contains("FAX他社"))

            Db.Exec(sql, "001", "03-5555-0003", "FAX送付先二")
            DirectCast(form.Controls.Find("cb_refresh", True)(0), Button).PerformClick()
            Assert.Equal("送信を予約しました|FAX送付先二|03-5555-0003", Cells(form)(0))
        End Using
        Assert.Empty(messages)
    End Sub

End Class
