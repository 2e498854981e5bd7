Imports FarPoint.Win.Spread
Imports cmn
Imports cmn.modMSSSql
''' <summary>
''' 商品分類登録 (m_hinsyu): 商品分類コードと名称
''' </summary>
Public Class Frm_syo_bunrui
    Implements cls.If_plugin

    ''' <summary>Columns 2 and 3 (hidden) hold the stored code and the change flag.</summary>
    Private Const COL_KEY As Integer = 2
    Private Const COL_FLG As Integer = 3
    Private mod_flg As Boolean = False

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_syo_bunrui_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fps_list.ColumnCount = 4
        fps_list.ColumnHeader.Cells(0, 0).Text = "コード"
        fps_list.ColumnHeader.Cells(0, 1).Text = "商品分類"
        fps_list.Columns(1).Width = 240
        fps_list.Columns(COL_KEY).Visible = False
        fps_list.Columns(COL_FLG).Visible = False
        Call ue_query()
    End Sub

    Private Sub Frm_syo_bunrui_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg Then
            If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                               MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Call ue_update()
            End If
        End If
    End Sub

    Private Sub ue_query()
        Dim ds As New DataSet
        Dim h As String = "Select hinsyu_cd, hinsyu_name From m_hinsyu " &
                          "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order by hinsyu_cd"
        If Not MySqlSelect(h, ds, True) Then Exit Sub

        fps_list.RowCount = 0
        Dim j As Integer = 0
        For Each r As DataRow In ds.Tables(0).Rows
            fps_list.AddRows(j, 1)
            fps_list.Cells(j, 0).Value = cmnModule.BlankCheckValue(r("hinsyu_cd"), cmnModule.TypeS.Str)
            fps_list.Cells(j, 1).Value = cmnModule.BlankCheckValue(r("hinsyu_name"), cmnModule.TypeS.Str)
            fps_list.Cells(j, COL_KEY).Value = cmnModule.BlankCheckValue(r("hinsyu_cd"), cmnModule.TypeS.Str)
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
            If CellText(i, COL_KEY) = "" AndAlso CellText(i, 0) = "" AndAlso CellText(i, 1) = "" Then
                fps_list.RemoveRows(i, 1)
                Continue Do
            End If
            If CellText(i, 0) = "" Then
                MessageBox.Show((i + 1).ToString & "行目のコードが入力されていません。", "確認")
                fps_list.SetActiveCell(i, 0)
                Return False
            End If
            For k As Integer = 0 To i - 1
                If CellText(k, 0) = CellText(i, 0) Then
                    MessageBox.Show((i + 1).ToString & "行目のコードは既に使用されています。", "確認")
                    fps_list.SetActiveCell(i, 0)
                    Return False
                End If
            Next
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
                Dim h As String = "Insert Into m_hinsyu( company_cd, hinsyu_cd, hinsyu_name, toroku_dt, koshin_dt ) values( ?, ?, ?, ?, ? )"
                Dim w() As String = {"@company_cd", "@hinsyu_cd", "@hinsyu_name", "@toroku_dt", "@koshin_dt"}
                Dim v() As String = {ClsGloval.gs_company, CellText(i, 0), CellText(i, 1), now, now}
                If Not ParmExecute(h, w, v, True) Then Exit Sub
            ElseIf CStr(fps_list.Cells(i, COL_FLG).Value) = "1" Then
                Dim h As String = "Update m_hinsyu Set hinsyu_cd = ?, hinsyu_name = ?, koshin_dt = ? Where company_cd = ? and hinsyu_cd = ?"
                Dim w() As String = {"@hinsyu_cd", "@hinsyu_name", "@koshin_dt", "@company_cd", "@key"}
                Dim v() As String = {CellText(i, 0), CellText(i, 1), now, ClsGloval.gs_company, key}
                If Not ParmExecute(h, w, v, True) Then Exit Sub
            End If
            fps_list.Cells(i, COL_KEY).Value = CellText(i, 0)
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
            Dim w() As String = {"@key", "@com"}
            Dim v() As String = {CellText(i, COL_KEY), ClsGloval.gs_company}
            If Not ParmExecute("Delete From m_hinsyu Where hinsyu_cd = ? and company_cd = ?", w, v, True) Then Exit Sub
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
