' Handles DataError from the header and detail MultiRow grids. Zip and honorific cells are
' repaired in place rather than rejected. Any other bad cell shows a message and cancels the edit.
Imports cmn.cmnModule
Imports hassou.ClsGloval
Imports System.Text.RegularExpressions
Partial Public Class frm_uketuke
    Private Sub Uc_header1_DataError(ByVal sender As Object, ByVal e As GrapeCity.Win.MultiRow.DataErrorEventArgs) Handles Uc_header1.DataError
        Select Case e.CellName

            Case "customer_zip"
                ' Keeps only digits, so "123-4567" becomes "1234567".
                Dim reg As New Regex("[^\d]")
                ' The raw text still holds the invalid input, and the digit-stripping below works
                ' on that text.
                Dim strwk As String = CType(Uc_header1.GetValue(e.RowIndex, e.CellName), String)
                Dim strzip As String = reg.Replace(strwk, "")
                '表示を上書き
                Uc_header1.SetValue(e.RowIndex, e.CellName, strzip)
            Case "keisyo"
                ' An invalid honorific is reset to code "001", and the edit is not cancelled, so
                ' the replacement stands.
                Uc_header1.SetValue(e.RowIndex, e.CellName, "001")
            Case Else
                ' Any other cell shows the cell name and error, and the edit is cancelled.
                MessageBox.Show(e.CellName & " " & e.Exception.Message)
                e.Cancel = True

        End Select
    End Sub
    Private Sub Uc_detail1_DataError(ByVal sender As Object, ByVal e As GrapeCity.Win.MultiRow.DataErrorEventArgs) Handles Uc_detail1.DataError

        ' The cases match the header handler, with one extra case for the slip name column, which
        ' only the detail grid has.
        Select Case e.CellName

            Case "denname"
                ' Any invalid slip name is replaced with the configured default from gs_inidenpyo.
                Uc_detail1.SetValue(e.RowIndex, e.CellName, ClsGloval.gs_inidenpyo)
                ' The edit is cancelled after the default is written, unlike the zip and honorific
                ' cases below.
                e.Cancel = True
            Case "customer_zip"
                ' This is the same digit-only cleanup as the header grid, so "123-4567" is stored
                ' as "1234567".
                Dim reg As New Regex("[^\d]")
                Dim strwk As String = CType(Uc_detail1.GetValue(e.RowIndex, e.CellName), String)
                Dim strzip As String = reg.Replace(strwk, "")
                '表示を上書き
                Uc_detail1.SetValue(e.RowIndex, e.CellName, strzip)
            Case "keisyo"
                Uc_detail1.SetValue(e.RowIndex, e.CellName, "001")
            Case Else
                ' Unhandled cells report the cell name and the exception text.
                MessageBox.Show(e.CellName & " " & e.Exception.Message)
                e.Cancel = True
        End Select
    End Sub
End Class
