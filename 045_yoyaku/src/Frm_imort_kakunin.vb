''' <summary>
''' A dialog that shows a body text and, when the caller turns on the save controls, lets the user
''' adopt or discard an edited version; callers set the public fields before showing it and read
''' is_honbun back afterward. ib_yusenflg records whether the edited text is adopted. Save sets the
''' flag and copies the text out. Close copies the text again only while the flag is set, so later
''' edits are kept. A confirmed cancel clears the flag and empties is_honbun. Save and cancel are
''' kept opposite, so exactly one of them is enabled at a time.
''' </summary>
Public Class Frm_imort_kakunin
    ''' <summary>
    ''' 本文
    ''' </summary>
    Public is_honbun As String = ""

    ''' <summary>
    ''' 保存ボタン表示フラグ
    ''' </summary>
    Public ib_savevisible As Boolean = False

    ''' <summary>
    ''' 本文優先表示するかのフラグ
    ''' </summary>
    Public ib_yusenflg As Boolean = False

    Private Sub Frm_kakunin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cb_save.Visible = ib_savevisible
        Label1.Visible = ib_savevisible
        cb_cancel.Visible = ib_savevisible

        cb_save.Enabled = Not ib_yusenflg
        cb_cancel.Enabled = ib_yusenflg

        rt_honbun.Text = is_honbun

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        If ib_yusenflg = True Then
            is_honbun = rt_honbun.Text
        End If
        Me.Close()
    End Sub

    Private Sub cb_save_Click(sender As Object, e As EventArgs) Handles cb_save.Click
        ib_yusenflg = True
        cb_cancel.Enabled = True
        cb_save.Enabled = False
        is_honbun = rt_honbun.Text
    End Sub

    Private Sub cb_cancel_Click(sender As Object, e As EventArgs) Handles cb_cancel.Click
        If MessageBox.Show("現在の内容を破棄しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        Else
            ib_yusenflg = False
            cb_cancel.Enabled = False
            cb_save.Enabled = True
            is_honbun = ""
            Me.Close()
        End If
    End Sub
End Class
