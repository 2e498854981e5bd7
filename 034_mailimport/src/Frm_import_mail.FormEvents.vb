' Drives the form's lifecycle: load sets resizing from a global zoom flag, maximizes the window,
' initializes and queries; grid button clicks run ue_enable for that cell and mark the data
' modified, which makes closing ask to save and stay open if the save fails.
Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form

    Private Sub Frm_import_mail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ibl_modflg Then
            Dim li_ans As DialogResult
            ' Button2 makes No the default, so pressing Enter closes without saving.
            li_ans = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If li_ans = Windows.Forms.DialogResult.Yes Then
                'はい
                If Me.ue_save = True Then
                    cmn.cmnModule.sWaitTime(1000, "保存しました")
                Else
                    ' Only a failed save keeps the form open; answering No closes and discards the
                    ' changes.
                    e.Cancel = True 'アプリケーションを終了しない
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' frmload処理
    ''' </summary>
    Private Sub Frm_import_mail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Mod_variable.ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized
        Me.InitialSetUP()

        Me.ue_query()

    End Sub

    ''' <summary>
    ''' ボタンクリック
    ''' </summary>
    Private Sub fps_import_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fps_import.ButtonClicked
        Call ue_enable(e.Row, e.Column)
        ibl_modflg = True
    End Sub

End Class
