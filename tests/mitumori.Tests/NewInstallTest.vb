Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>支払条件登録 on company 001 as a new install makes it: the 初期 column is hidden, and payment method 001 of db/data.sql is the term marked 初期.</summary>
Public Class NewInstallTest

    <Fact>
    Public Sub ATermIsSavedWithoutMarkingOneAs初期()
        ProgramSettings.PointAtTestDatabase("mitumori", "TAKUHAI2008ConnectionString")
        Db.Exec("DELETE FROM Nyukin WHERE company_cd = '001' AND nyukin_cd = 'T39'")
        Dim messages = Dialogs.CollectMessages()
        Try
            Using frm = EntryTest.Open(Of mitumori.Frm_nyukin)("001")
                Dim grid = EstimateTest.Find(Of FpSpread)(frm, "fp_list")
                Dim row = grid.ActiveSheet.RowCount - 1
                EntryTest.Type(grid, row, 0, "T39")
                EntryTest.Type(grid, row, 1, "銀行振込")
                EntryTest.Press(frm, "cb_update")
            End Using
            Assert.Empty(messages)
            Assert.Equal("銀行振込", Db.Scalar("SELECT nyukin_name FROM Nyukin WHERE company_cd = '001' AND nyukin_cd = 'T39'"))
        Finally
            Db.Exec("DELETE FROM Nyukin WHERE company_cd = '001' AND nyukin_cd = 'T39'")
        End Try
    End Sub

End Class
