' Form that, after two Yes/No prompts that both default to No, deletes every Buy row and then
' every t_seikyu row for the current company code, taken from the shared ClsGloval.gs_company. It
' closes with OK only when both deletes succeed.
Imports cmn

Public Class Frm_delete_tyumon

#Region "メソッド"

    ''' <summary>
    ''' 実行
    ''' </summary>
    Private Sub ue_ok()

        If MessageBox.Show("注文書データおよび請求データを削除しますが、よろしいですか？" _
            , "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return

        If MessageBox.Show("本当によろしいですか？" _
            , "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return

        Me.Cursor = Cursors.WaitCursor

        '削除処理をする
        Dim lstr_sql As String
        ' Doubling each single quote keeps a company code that contains an apostrophe inside the
        ' SQL string literal.
        lstr_sql = " Delete From Buy Where company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "'"
        ' If the Buy delete fails, t_seikyu is not touched. If the later t_seikyu delete fails,
        ' the Buy rows are already gone.
        If modMSSSql.MySqlDelete(lstr_sql, True) = False Then
            ' The wait cursor is reset on each early return, and the form stays open.
            Me.Cursor = Cursors.Default
            Return
        End If
        lstr_sql = " Delete From t_seikyu Where company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "'"
        If modMSSSql.MySqlDelete(lstr_sql, True) = False Then
            Me.Cursor = Cursors.Default
            Return
        End If

        Me.Cursor = Cursors.Default

        MessageBox.Show("注文書データおよび請求データを削除しました。")

        ' OK tells the caller that both deletes finished. The close button returns Cancel instead.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' 終了ボタン
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cb_close.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' 実行ボタン
    ''' </summary>
    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cb_ok.Click
        ue_ok()
    End Sub

#End Region

End Class
