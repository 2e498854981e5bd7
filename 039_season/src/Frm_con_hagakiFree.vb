' Shows a dialog for picking an Excel layout file and a kanji option. On load it reads the layout
' path from the TYUMONFreeH settings section. On OK it checks the file exists, saves the path
' back, stores the checkbox in bln_kanji and closes with an OK result. Closing instead returns
' Cancel.
Imports cmn.cmnModule

Public Class Frm_con_hagakiFree

    Private bln_kanji_ As Boolean
    Private Sub Frm_con_hagaki_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '設定ファイルよりファイル名を読込
        GetIniFile("TYUMONFreeH", "FileName", txt_filename.Text)

    End Sub
    Private Sub ue_ok()

        'レイアウトファイルの有無をチェック
        If My.Computer.FileSystem.FileExists(txt_filename.Text) = False Then
            ' A missing file leaves the dialog open with no result set, so the user can correct
            ' the path.
            MessageBox.Show("レイアウトのファイルが指定されていないか、見つかりません。")
            Exit Sub
        End If

        '設定ファイルへレイアウトファイル名を保存
        SetIniFile("TYUMONFreeH", "FileName", txt_filename.Text)

        ' The checkbox is copied only on a successful OK, so callers should read bln_kanji only
        ' after an OK result.
        Me.bln_kanji = chk_kanji.checked


        'ダイアログボックスの戻り値を設定
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub chk_kanji_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_kanji.KeyDown
        ' Enter on the checkbox only moves focus to OK and does not confirm the dialog.
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim openFileDlg As New OpenFileDialog
        openFileDlg.DefaultExt = "xls"
        openFileDlg.Filter = "エクセルファイル(97-2003)|*.xls|エクセルファイル(2007以上)|*.xlsx"
        ' The text box changes only when the user confirms a file, so cancelling the browse keeps
        ' the previous path.
        If openFileDlg.ShowDialog() = DialogResult.OK Then
            txt_filename.Text = openFileDlg.FileName
        End If
    End Sub

    Public Property bln_kanji As Boolean
        Get
            Return Me.bln_kanji_
        End Get
        Set(value As Boolean)
            Me.bln_kanji_ = Value
        End Set
    End Property
End Class
