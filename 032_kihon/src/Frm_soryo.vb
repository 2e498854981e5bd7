Imports FarPoint.Win.Spread
Imports cmn
Imports cmn.modMSSSql
''' <summary>
''' 送料登録 (m_soryo): 注文書で選べる送料の一覧。
''' </summary>
Public Class Frm_soryo
    Implements cls.If_plugin

    ''' <summary>Columns 1 and 2 (hidden) hold the stored id and the change flag.</summary>
    Private Const COL_KEY As Integer = 1
    Private Const COL_FLG As Integer = 2
    Private mod_flg As Boolean = False

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_soryo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fps_list.ColumnCount = 3
        fps_list.ColumnHeader.Cells(0, 0).Text = "送料"
        fps_list.Columns(0).Width = 160
        fps_list.Columns(0).CellType = New FarPoint.Win.Spread.CellType.NumberCellType With {.DecimalPlaces = 0}
        fps_list.Columns(COL_KEY).Visible = False
        fps_list.Columns(COL_FLG).Visible = False
        Call ue_query()
    End Sub

    Private Sub Frm_soryo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg Then
            If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                               MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Call ue_update()
            End If
        End If
    End Sub

    Private Sub ue_query()
        Dim ds As New DataSet
        If Not MySqlSelect("Select soryo, id From m_soryo Order by soryo, id", ds, True) Then Exit Sub

        fps_list.RowCount = 0
        Dim j As Integer = 0
        For Each r As DataRow In ds.Tables(0).Rows
            fps_list.AddRows(j, 1)
            fps_list.Cells(j, 0).Value = cmnModule.BlankCheckValue(r("soryo"), cmnModule.TypeS.Num)
            fps_list.Cells(j, COL_KEY).Value = r("id").ToString
            fps_list.Cells(j, COL_FLG).Value = 0
            j += 1
        Next
        fps_list.AddRows(j, 1)
        fps_list.SetActiveCell(j, 0)
        mod_flg = False
    End Sub

    Private Function CellText(row As Integer, col As Integer) As String
        Return cmnModule.BlankCheckValue(fps_list.Cells(row, col).Value, cmnModule.TypeS.Str).ToString
    End Function

    Private Function ue_preupdate() As Boolean
        Dim i As Integer = 0
        Do While i < fps_list.RowCount
            If CellText(i, COL_KEY) = "" AndAlso CellText(i, 0) = "" Then
                fps_list.RemoveRows(i, 1)
                Continue Do
            End If
            If Not IsNumeric(CellText(i, 0)) Then
                MessageBox.Show((i + 1).ToString & "行目の送料が入力されていません。", "確認")
                fps_list.SetActiveCell(i, 0)
                Return False
            End If
            i += 1
        Loop
        Return True
    End Function

    Private Sub ue_update()
        If Not ue_preupdate() Then Exit Sub
        Dim now As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        For i As Integer = 0 To fps_list.RowCount - 1
            Dim key As String = CellText(i, COL_KEY)
            If key = "" Then
                Dim ds As New DataSet
                If Not MySqlSelect("Select IsNull(Max(id), 0) + 1 as newid From m_soryo", ds, True) Then Exit Sub
                key = ds.Tables(0).Rows(0)("newid").ToString
                Dim w() As String = {"@soryo", "@id", "@toroku_dt", "@koshin_dt"}
                Dim v() As String = {CellText(i, 0), key, now, now}
                If Not ParmExecute("Insert Into m_soryo( soryo, id, toroku_dt, koshin_dt ) values( ?, ?, ?, ? )", w, v, True) Then Exit Sub
            ElseIf CStr(fps_list.Cells(i, COL_FLG).Value) = "1" Then
                Dim w() As String = {"@soryo", "@koshin_dt", "@id"}
                Dim v() As String = {CellText(i, 0), now, key}
                If Not ParmExecute("Update m_soryo Set soryo = ?, koshin_dt = ? Where id = ?", w, v, True) Then Exit Sub
            End If
            fps_list.Cells(i, COL_KEY).Value = key
            fps_list.Cells(i, COL_FLG).Value = 0
        Next
        mod_flg = False
        cmnModule.sWaitTime(1000, "保存しました")
    End Sub

    Private Sub ue_detail_delete()
        If fps_list.RowCount = 0 Then Exit Sub
        Dim i As Integer = fps_list.ActiveRowIndex
        If MessageBox.Show("選択されている行を削除します。よろしいですか？", "削除の確認",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        If CellText(i, COL_KEY) <> "" Then
            Dim w() As String = {"@id"}
            Dim v() As String = {CellText(i, COL_KEY)}
            If Not ParmExecute("Delete From m_soryo Where id = ?", w, v, True) Then Exit Sub
        End If
        fps_list.RemoveRows(i, 1)
        cmnModule.sWaitTime(1000, "削除しました")
    End Sub

    Private Sub fp_list_Change(sender As Object, e As ChangeEventArgs) Handles fp_list.Change
        fps_list.Cells(e.Row, COL_FLG).Value = 1
        mod_flg = True
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        Dim row As Integer = fps_list.RowCount
        fps_list.AddRows(row, 1)
        fps_list.SetActiveCell(row, 0)
    End Sub

    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        Call ue_detail_delete()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
