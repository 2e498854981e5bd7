''' <summary>
''' Shows a copy of a sheet passed in through SetSpread, which must be called to fill the form, and
''' closes when Button1 is clicked.
''' </summary>
Public Class frm_importdata_kakunin
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frm_importdata_kakunin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' スプレッドのセットを行う
    ''' </summary>
    Public Sub SetSpread(ByVal fp_spread As FarPoint.Win.Spread.SheetView)

        FpSpread1.Sheets.Clear()
        Dim fp1_sheet As New FarPoint.Win.Spread.SheetView
        ' Copies the caller's sheet into a new SheetView by serializing it to XML and loading it
        ' back, so the caller's own sheet object is never added to this control.
        FarPoint.Win.Serializer.SetObjectXml(fp1_sheet, FarPoint.Win.Serializer.GetObjectXml(fp_spread, "temp"), "temp")
        fp1_sheet.SheetName = "NewSheet"
        FpSpread1.Sheets.Add(fp1_sheet)
        FpSpread1.LoadFormulas(False)
    End Sub
End Class
