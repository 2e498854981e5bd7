''' <summary>
''' 宅配V3データコンバージョン: the conversion itself is the program Convert.exe beside this one
''' (it restores a V3 backup and moves its data in); this window starts it and waits for it.
''' </summary>
Public Class frm_import_v3
    Inherits System.Windows.Forms.Form

    Private is_company As String
    Friend WithEvents lbl_msg As New Label With {.Dock = DockStyle.Top, .Height = 60, .Text = "宅配V3のバックアップからデータを移行します。"}
    Friend WithEvents cb_start As New Button With {.Text = "開始", .Size = New Size(120, 45), .Location = New Point(150, 70)}
    Friend WithEvents cb_close As New Button With {.Text = "戻る", .Size = New Size(120, 45), .Location = New Point(280, 70)}

    Public Sub New(ByVal company As String)
        is_company = company
        Me.Text = "宅配V3データコンバージョン"
        Me.ClientSize = New Size(410, 130)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {cb_start, cb_close, lbl_msg})
    End Sub

    Private Sub cb_start_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_start.Click
        Dim exe As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Convert.exe")
        If Not IO.File.Exists(exe) Then
            MsgBox("Convert.exe が見つかりません。", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Using p As Process = Process.Start(exe)
            p.WaitForExit()
        End Using
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class
