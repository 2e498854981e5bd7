''' <summary>
''' Shows the sheet names the caller supplies in a list and reports the pick through public fields:
''' fill is_sheet before showing, then read ib_rtc and, when True, ib_selectSheet.
''' </summary>
Public Class Frm_SheetList

    Public is_sheet As List(Of String) = New List(Of String)
    Public ib_rtc As Boolean = False
    Public ib_selectSheet As String

    Private Sub Frm_SheetList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lb_sheet.Items.AddRange(is_sheet.ToArray())
        ' Preselects the first entry so pressing select without clicking a row still returns a
        ' name.
        If lb_sheet.Items.Count >= 1 Then
            lb_sheet.SelectedIndex = 0
        End If
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        ib_rtc = False

        Me.Close()
    End Sub

    Private Sub cb_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_select.Click

        ib_selectSheet = lb_sheet.Text
        ib_rtc = True
        Me.Close()
    End Sub
End Class
