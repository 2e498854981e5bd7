' Lists mail templates of one kbn from t_mail_hinagata in fps_list on load, with the name in
' column 0 and the id in column 1. Callers set is_kbn before showing the form and read ib_rt and
' il_id after it closes.
Imports cmn

Public Class FrmsearchHina
    Public is_kbn As String = "3"
    Public il_id As Long = 0
    ''' <summary>
    ''' True only after a row is chosen; cb_close leaves it False.
    ''' </summary>
    Public ib_rt As Boolean = False

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False

        Me.Close()
    End Sub

    Private Sub cb_select_Click(sender As Object, e As EventArgs) Handles cb_select.Click

        ue_select(fps_list.ActiveRowIndex)

    End Sub

    Private Sub FrmsearchHina_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ue_query()

    End Sub
    Private Sub ue_query()
        Dim ir_rw As DataRow
        ' Local counter, shadowing the field, that numbers unnamed templates from 1.
        Dim il_id As Long = 1
        Dim ll_row As Integer = 0
        Dim is_sql As String = ""
        Dim ids_data As DataSet

        fps_list.RowCount = 0

        is_sql = "SELECT [kbn]"

        is_sql = is_sql & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name FROM [t_mail_hinagata]"
        is_sql = is_sql & " Where kbn = '" & is_kbn & "' ORDER BY ID"

        ids_data = New DataSet

        If Not MySqlSelect(is_sql, ids_data, True) Then
            Exit Sub
        End If

        For Each ir_rw In ids_data.Tables(0).Rows
            fps_list.RowCount = fps_list.RowCount + 1
            ' Blank or DBNull names give "", which VB counts as equal to Nothing, so those rows
            ' get the placeholder numbered 1, 2 and so on.
            If ir_rw("hinagata_name").ToString = Nothing Then
                fps_list.Cells(ll_row, 0).Value = "雛形未設定" & il_id.ToString
                il_id = il_id + 1
            Else
                fps_list.Cells(ll_row, 0).Value = ir_rw("hinagata_name").ToString
            End If

            fps_list.Cells(ll_row, 1).Value = ir_rw("id").ToString

            ll_row = ll_row + 1

        Next


    End Sub


    Private Sub ue_select(ByVal row As Integer)
        ' On an empty grid nothing is set and the form stays open.
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ' Reads the id text that ue_query put in column 1 and converts it to Long.
        il_id = fps_list.Cells(row, 1).Value

        ib_rt = True

        Me.Close()
    End Sub

    Private Sub fp_list_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick

        ue_select(e.Row)

    End Sub
End Class
