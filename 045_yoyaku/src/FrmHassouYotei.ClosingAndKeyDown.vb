' Before the form closes, any unsaved edits (flagged by mod_flg) can be saved through ue_update,
' and the grid's column layout is then stored in user settings; Ctrl+S runs the same save at any
' time.
Imports cmn.Commons
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '閉じるボタン押下時に更新有の場合更新確認(P) 2017/7/24 ADD START
    Private Sub FrmHassouYotei_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg = True Then
            Dim r As DialogResult

            ' Button2 is the default, so pressing Enter picks No; closing continues whatever the
            ' answer.
            r = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                            MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            If r = DialogResult.Yes Then
                ue_update()
            End If
        End If
        ' Only columns with a header tag are recorded, so both lists stay parallel: tags "a","b"
        ' with widths 80,120 become "a,b" and "80,120".
        Dim tagnames = New List(Of String)
        Dim columnwidths = New List(Of String)
        For i As Integer = 0 To fps_list.ColumnCount - 1
            If Not IsNothing(fps_list.ColumnHeader.Cells(0, i).Tag) Then
                tagnames.Add(fps_list.ColumnHeader.Cells(0, i).Tag.ToString())
                columnwidths.Add(CStr(fps_list.Columns(i).Width))
            End If
        Next
        My.Settings.tagname = Join(tagnames.ToArray(), ",")
        My.Settings.columnwidth = Join(columnwidths.ToArray(), ",")
        My.Settings.Save()

    End Sub
    '閉じるボタン押下時に更新有の場合更新確認(P) 2017/7/24 ADD END

#Region "キーイベント(P) 2017/05/27 START--------------------------------------------"
    Private Sub FrmHassouYotei_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        ' Modifiers must equal Control alone, so Ctrl+Shift+S does not match.
        Select Case True
            Case (e.KeyCode = Keys.S) And (e.Modifiers = Keys.Control)   'Ctrl + Sで確定処理(P) 2017/06/13 ADD START
                cb_save.Select()
                cb_save.Focus()
                ue_update()

        End Select
    End Sub
#End Region

End Class
