''' <summary>
''' Searches records between the dates in dt_s and dt_e, filtered by the keyword in txt_search,
''' through Cls_image.pbSearchNoImage, and lists their Mydate, Tenki, Kiji and Kiji_Memo values in
''' dg_result. The caller reads selectdate after the form closes, and should trust it only when
''' okflg is True, since cb_close clears the flag. Pressing Enter moves focus from dt_s to dt_e to
''' txt_search to the search button. Double-clicking a cell runs the same selection logic as
''' cb_select.
''' </summary>
Public Class Frm_serch_nissi
    ''' <summary>
    ''' 選択した日付
    ''' </summary>
    Public selectdate As Date

    ''' <summary>
    ''' 検索データの選択ok
    ''' </summary>
    Public okflg As Boolean = False

    Private Sub Frm_serch_nissi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' 閉じる
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        okflg = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' 検索
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click

        Dim pobj_cls As New Cls_image
        Dim s(2) As String
        ' Both bounds are sent as "yyyy/MM/dd" text with the time of day dropped, and s(2) carries
        ' the keyword exactly as typed.
        s(0) = dt_s.Value.Date.ToString("yyyy/MM/dd")
        s(1) = dt_e.Value.Date.ToString("yyyy/MM/dd")
        s(2) = txt_search.Text

        Dim ds_result As DataSet = pobj_cls.pbSearchNoImage(s)

        dg_result.SuspendLayout()
        dg_result.Rows.Clear()

        Dim i As Integer = 0
        For Each row As DataRow In ds_result.Tables(0).Rows
            Dim cells(4) As Object
            Try
                ' A Mydate value that cannot convert leaves cells(0) as Nothing, so the row is
                ' still listed with a blank date.
                cells(0) = Convert.ToDateTime(row("Mydate")).ToString("yyyy/MM/dd")
            Catch ex As Exception

            End Try
            cells(1) = row("Tenki").ToString
            cells(2) = row("Kiji").ToString
            cells(3) = row("Kiji_Memo").ToString

            dg_result.Rows.Add(cells)
            i = i + 1
        Next
        dg_result.ResumeLayout()
    End Sub

    ''' <summary>
    ''' 検索データの選択
    ''' </summary>
    Private Sub cb_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_select.Click

        For Each row As DataGridViewRow In dg_result.SelectedRows
            ' Only the first column is read, and CDate turns its "yyyy/MM/dd" text back into a
            ' Date; a blank cell gives Date's default value.
            selectdate = CDate(row.Cells(0).Value)
            ' Rows whose date is the default Date value, such as those with a blank date, are
            ' skipped without setting okflg.
            If selectdate = Nothing Then
                Continue For
            End If
            okflg = True
        Next
        ' The form stays open if no selected row produced a date.
        If okflg Then
            Me.Close()
        End If
    End Sub

    Private Sub dg_result_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_result.CellDoubleClick
        ' Passes Nothing for both arguments, which cb_select_Click never reads.
        cb_select_Click(Nothing, Nothing)
    End Sub

    Private Sub dt_s_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dt_s.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dt_e.Select()
        End If
    End Sub

    Private Sub dt_e_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dt_e.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_search.Select()
        End If
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Select()
        End If

    End Sub
End Class
