''' <summary>
''' A dialog that shows a text body for editing and hands the result back through is_honbun, with
''' ib_yusenflg telling the caller whether that text was kept. The caller must set the public fields
''' before showing it, since Load copies them onto the controls. Saving raises the flag and stores
''' the text. Confirmed cancelling lowers the flag, empties the text and closes.
''' </summary>
Public Class Frm_kakunin

    Public is_honbun As String = ""
    Public ib_savevisible As Boolean = False
    Public ib_yusenflg As Boolean = False


    Private Sub Frm_kakunin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cb_save.Visible = ib_savevisible
        Label1.Visible = ib_savevisible
        cb_cancel.Visible = ib_savevisible

        '優先フラグが立っていたら、保存ボタンは無効
        cb_save.Enabled = Not ib_yusenflg
        ' Save and cancel are always in opposite enabled states, flipped together by each click
        ' handler.
        cb_cancel.Enabled = ib_yusenflg

        rt_honbun.Text = is_honbun

    End Sub

    ''' <summary>
    ''' Without the flag, edits are dropped and is_honbun keeps whatever the caller passed in.
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        '優先フラグが立っていたら
        If ib_yusenflg Then is_honbun = rt_honbun.Text

        Me.Close()
    End Sub

    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        '優先フラグを立てる
        ib_yusenflg = True
        '残りのボタン設定
        cb_cancel.Enabled = True
        cb_save.Enabled = False

        is_honbun = rt_honbun.Text

    End Sub

    Private Sub cb_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_cancel.Click
        ' Button2 makes No the default, so pressing Enter does not discard.
        If MessageBox.Show("現在の内容を破棄しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        '優先フラグを下げる
        ib_yusenflg = False
        'ボタン設定
        cb_cancel.Enabled = False
        cb_save.Enabled = True

        is_honbun = ""

        Me.Close()


    End Sub


End Class
