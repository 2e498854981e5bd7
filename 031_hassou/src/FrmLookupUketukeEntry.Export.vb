' Saves column settings when the form closes and exports the grid's data to Excel on Ctrl+E.
' ue_export checks that the grid has rows, asks for options in an export-selection dialog, runs
' one of two stored SQL queries into a DataSet, and hands that DataSet to the export helper.
Imports cmn.modMain
Imports cmn.modMSGCLS

Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin	'プラグイン対応

    Private Sub FrmLookupUketukeEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ColumnConditionSave()
    End Sub

    ''' <summary>
    ''' キーイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmLookupUketukeEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.E
                ' Only Ctrl alone matches, so Ctrl+Shift+E does not start the export.
                If e.Modifiers = Keys.Control Then
                    ue_export()

                End If

        End Select
    End Sub

    Private Sub ue_export()
        ' An empty grid stops here, before the dialog is ever shown.
        If Me.fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Return
        End If

        Dim frm As New Frm_exportSelect()
        frm.ShowDialog()

        ' When ib_rt is False, nothing is queried and the dialog is released here.
        If frm.ib_rt = False Then
            frm.Dispose()
            Return
        End If

        Dim InputFileName As String = ""
        InputFileName = "注文データ"
        Try

            '書き込み実行でブックのコレクション取得
            Dim _exp As New cmn.ClsExport

            '書き込みに使用するデータセットの生成
            Dim ds As New System.Data.DataSet
            ' Any is_kbn value other than "def" runs exportsqlb2.
            If frm.is_kbn = "def" Then
                If Not cmn.modMSSSql.MySqlSelect(Me.exportsql, ds, True) Then
                    ds.Dispose()
                    Return
                End If
            Else
                If Not cmn.modMSSSql.MySqlSelect(Me.exportsqlb2, ds, True) Then
                    ds.Dispose()
                    Return
                End If

            End If

            If _exp.ExportExcel(ds, 0, InputFileName, frm.ib_midasi) = False Then
                MessageBox.Show("データ出力に失敗しました。")
                ds.Dispose()
                Return
            End If

        Catch ex As Exception
            MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
            Return
        Finally
            ' This runs on every exit from the Try block, including query failures and exceptions.
            frm.Dispose()
        End Try
    End Sub

End Class
