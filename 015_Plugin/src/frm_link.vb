' Link dialog of the editor: URL and title in, the anchor's opening tag out.
Public Class frm_link
    Inherits Form

    Public is_url As String = ""
    Public is_title As String = ""
    Public is_atag As String = ""
    Public ib_rtc As Boolean = False

    Protected txt_url As New TextBox
    Protected txt_title As New TextBox
    Protected WithEvents cb_ok As New Button
    Protected WithEvents cb_cancel As New Button

    Public Sub New()
        Me.Text = "リンクの挿入"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(420, 110)
        Dim lbl_url As New Label With {.Text = "URL", .Location = New Point(10, 14), .AutoSize = True}
        Dim lbl_title As New Label With {.Text = "タイトル", .Location = New Point(10, 44), .AutoSize = True}
        txt_url.SetBounds(80, 10, 330, 23)
        txt_title.SetBounds(80, 40, 330, 23)
        cb_ok.Text = "OK"
        cb_ok.SetBounds(250, 75, 75, 27)
        cb_cancel.Text = "キャンセル"
        cb_cancel.SetBounds(335, 75, 75, 27)
        Me.Controls.AddRange(New Control() {lbl_url, txt_url, lbl_title, txt_title, cb_ok, cb_cancel})
        Me.AcceptButton = cb_ok
        Me.CancelButton = cb_cancel
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        txt_url.Text = is_url
        txt_title.Text = is_title
    End Sub

    Protected Overridable Function MakeTag() As String
        Return "<a href=""" & is_url & """ target=""_blank"">"
    End Function

    Private Sub cb_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_ok.Click
        is_url = txt_url.Text.Trim
        is_title = txt_title.Text
        If is_title = "" Then is_title = is_url
        is_atag = MakeTag()
        ib_rtc = True
        Close()
    End Sub

    Private Sub cb_cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_cancel.Click
        ib_rtc = False
        Close()
    End Sub

End Class
