''' <summary>
''' After a slip is printed: the next step of the wizard (another recipient, a new sender, or the end).
''' Closing it without a choice leaves NextWindowState as it was, so the print screen stays open.
''' </summary>
Public Class Frm_afterprint
    Inherits Form

    Friend WithEvents btn_todoke As New Button With {.Name = "btn_todoke", .Text = "同じご依頼主で別のお届け先を入力", .Dock = DockStyle.Top, .Height = 50}
    Friend WithEvents btn_irai As New Button With {.Name = "btn_irai", .Text = "新しいご依頼主を入力", .Dock = DockStyle.Top, .Height = 50}
    Friend WithEvents btn_finish As New Button With {.Name = "btn_finish", .Text = "終了", .Dock = DockStyle.Top, .Height = 50}

    Public Sub New()
        Me.Controls.Add(btn_finish)
        Me.Controls.Add(btn_irai)
        Me.Controls.Add(btn_todoke)
        Me.Controls.Add(New Label With {.Text = "印刷しました。次の処理を選んでください。", .Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter})
        Me.Text = "印刷終了"
        Me.ClientSize = New Size(400, 200)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub btn_todoke_Click(sender As Object, e As EventArgs) Handles btn_todoke.Click
        NextWindowState = WState.Todoke
        Me.Close()
    End Sub

    Private Sub btn_irai_Click(sender As Object, e As EventArgs) Handles btn_irai.Click
        NextWindowState = WState.Irai
        Me.Close()
    End Sub

    Private Sub btn_finish_Click(sender As Object, e As EventArgs) Handles btn_finish.Click
        NextWindowState = WState.Finish
        Me.Close()
    End Sub
End Class
