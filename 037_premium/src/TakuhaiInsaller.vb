Namespace TakuhaiInsaller

    ''' <summary>
    ''' Asked at start while no phone dictionary is set: the folder holding the dictionary and its
    ''' authentication file. ib_rt is True when the user chose to install from is_path.
    ''' </summary>
    Public Class Frm_message
        Inherits System.Windows.Forms.Form

        Public ib_rt As Boolean = False
        Public is_path As String = ""

        Friend WithEvents lbl_message As New Label
        Friend WithEvents txt_path As New TextBox
        Friend WithEvents cb_ref As New Button
        Friend WithEvents cb_ok As New Button
        Friend WithEvents cb_cancel As New Button

        Public Sub New()
            Me.Text = "電話番号辞書の設定"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(460, 150)
            lbl_message.Text = "電話番号辞書が設定されていません。" & vbCrLf & "認証ファイルのあるフォルダを指定してインストールしてください。"
            lbl_message.SetBounds(12, 12, 436, 40)
            lbl_message.Name = "lbl_message"
            txt_path.SetBounds(12, 64, 350, 20)
            txt_path.Name = "txt_path"
            cb_ref.Text = "参照..."
            cb_ref.SetBounds(370, 62, 78, 24)
            cb_ref.Name = "cb_ref"
            cb_ok.Text = "インストール"
            cb_ok.SetBounds(254, 108, 100, 28)
            cb_ok.Name = "cb_ok"
            cb_cancel.Text = "キャンセル"
            cb_cancel.SetBounds(360, 108, 88, 28)
            cb_cancel.Name = "cb_cancel"
            Me.Controls.AddRange(New Control() {lbl_message, txt_path, cb_ref, cb_ok, cb_cancel})
            Me.AcceptButton = cb_ok
            Me.CancelButton = cb_cancel
        End Sub

        Private Sub cb_ref_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_ref.Click
            Using fb As New FolderBrowserDialog
                fb.Description = "認証ファイルのあるフォルダを選択してください。"
                If fb.ShowDialog(Me) = DialogResult.OK Then
                    txt_path.Text = fb.SelectedPath
                End If
            End Using
        End Sub

        Private Sub cb_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_ok.Click
            If txt_path.Text = "" OrElse Not System.IO.Directory.Exists(txt_path.Text) Then
                MessageBox.Show("フォルダが見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            is_path = txt_path.Text
            ib_rt = True
            Me.Close()
        End Sub

        Private Sub cb_cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_cancel.Click
            ib_rt = False
            Me.Close()
        End Sub

    End Class

    ''' <summary>
    ''' Installs the dictionaries found in sourcedir (with their authentication files) into
    ''' telfolder\Tel辞書, where the start looks for them.
    ''' </summary>
    Public Class Frm_TelNinsyo
        Inherits System.Windows.Forms.Form

        Public sourcedir As String = ""
        Public telfolder As String = ""

        Private ReadOnly dicNames() As String = {"電話番号辞書", "市外市内局番・郵便番号辞書"}

        Friend WithEvents lbl_message As New Label
        Friend WithEvents cb_ok As New Button

        Public Sub New()
            Me.Text = "電話番号辞書のインストール"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(400, 110)
            lbl_message.SetBounds(12, 12, 376, 50)
            lbl_message.Name = "lbl_message"
            cb_ok.Text = "OK"
            cb_ok.SetBounds(300, 72, 88, 28)
            cb_ok.Name = "cb_ok"
            cb_ok.Enabled = False
            Me.Controls.AddRange(New Control() {lbl_message, cb_ok})
            Me.AcceptButton = cb_ok
        End Sub

        Private Sub Frm_TelNinsyo_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
            lbl_message.Text = "インストールしています..."
            lbl_message.Refresh()
            lbl_message.Text = Install()
            cb_ok.Enabled = True
        End Sub

        ''' <summary>
        ''' Each dictionary folder is taken from sourcedir\Tel辞書 or sourcedir itself.
        ''' </summary>
        Public Function Install() As String
            Dim root As String = sourcedir
            If System.IO.Directory.Exists(System.IO.Path.Combine(sourcedir, "Tel辞書")) Then
                root = System.IO.Path.Combine(sourcedir, "Tel辞書")
            End If
            Dim cnt As Integer = 0
            Try
                For Each name As String In dicNames
                    Dim src As String = System.IO.Path.Combine(root, name)
                    If System.IO.Directory.Exists(src) Then
                        My.Computer.FileSystem.CopyDirectory(src, System.IO.Path.Combine(telfolder, "Tel辞書", name), True)
                        cnt += 1
                    End If
                Next
            Catch ex As Exception
                Return "インストールに失敗しました。" & vbCrLf & ex.Message
            End Try
            If cnt = 0 Then
                Return "指定されたフォルダに辞書が見つかりません。"
            End If
            Return "インストールが完了しました。"
        End Function

        Private Sub cb_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_ok.Click
            Me.Close()
        End Sub

    End Class

End Namespace
