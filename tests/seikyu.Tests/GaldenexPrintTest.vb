Imports Xunit

''' <summary>The ガルデネックス bill print (Cpt_GaldenexSantyoku_print): the rows it prints for several bills.</summary>
Public Class GaldenexPrintTest

    <Fact>
    Public Sub TheDiscountLineFollowsTheBillThatHasTheDiscount()
        Dim ds As New seikyu.DsSeikyu
        For Each line In {(1, 1000, 300), (1, 500, 300), (2, 2000, 0)}
            Dim r = ds.Seikyusyo.NewRow()
            r("seikyu_no") = line.Item1 : r("amount") = line.Item2 : r("nebiki_amount") = line.Item3 : r("syohin_name") = "りんご"
            ds.Seikyusyo.Rows.Add(r)
        Next
        Call New seikyu.Cpt_GaldenexSantyoku_print().ue_query(0, 0, True, ds)
        Dim printed = ds.Seikyusyo.Rows.Cast(Of DataRow).Select(Function(r) $"{r("seikyu_no")}:{r("syohin_name")}:{r("amount")}").ToArray()
        Assert.Equal({"1:りんご:1000", "1:りんご:500", "1:値引き:300", "2:りんご:2000"}, printed)
    End Sub

    <Fact>
    Public Sub ABillOfTenMillionOrMorePrints()
        Dim ds As New seikyu.DsSeikyu
        Dim r = ds.Seikyusyo.NewRow()
        r("seikyu_no") = 1 : r("amount") = 12345678 : r("nebiki_amount") = 0 : r("syohin_name") = "りんご" : r("tax_kbn") = "1" : r("Customer_tel") = "03-1111-1111"
        ds.Seikyusyo.Rows.Add(r)
        Dim bill As New seikyu.Cpt_GaldenexSantyoku_print()
        bill.ue_query(0, 0, True, ds)
        Dim preview As New Printing.PreviewPrintController
        bill.pd.PrintController = preview
        bill.pd.Print()
        Assert.Equal(1, preview.GetPreviewPageInfo().Length)
    End Sub
End Class
