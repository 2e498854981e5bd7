Imports cmn.cmnModule

''' <summary>
''' 出荷伝票データ作成: writes Japan Post's YPRI.CSV into the chosen folder through
''' Cls_createYpriYotei, optionally registering the ship date, or again for one creation day.
''' </summary>
Public Class Frm_ypriyoteidata : Implements cls.If_plugin

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub cb_folder_Click(sender As Object, e As EventArgs) Handles cb_folder.Click
        Using folder_dialog As New System.Windows.Forms.FolderBrowserDialog()
            folder_dialog.Description = "フォルダーを指定してください"
            If folder_dialog.ShowDialog() = DialogResult.Cancel Then Return
            txt_folder.Text = folder_dialog.SelectedPath
        End Using
    End Sub

    Private Sub chk_hasou_CheckedChanged(sender As Object, e As EventArgs) Handles chk_hasou.CheckedChanged
        dtp_hasou.Enabled = chk_hasou.Checked
    End Sub

    Private Sub chk_saihako_CheckedChanged(sender As Object, e As EventArgs) Handles chk_saihako.CheckedChanged
        dtp_saihako.Enabled = chk_saihako.Checked
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_exec_Click(sender As Object, e As EventArgs) Handles cb_exec.Click
        If txt_folder.Text = "" Then
            MessageBox.Show("フォルダー名が指定されていません。")
            Exit Sub
        End If
        If Not System.IO.Directory.Exists(txt_folder.Text) Then
            MessageBox.Show("指定されたフォルダーが見つかりません。")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        CreateDat(txt_folder.Text, dtp_hasou.Value.ToString("yyyy/MM/dd"), chk_hasou.Checked, chk_saihako.Checked, dtp_saihako.Value.ToString("yyyy/MM/dd"))
        Me.Cursor = Cursors.Default
    End Sub

    Protected Overridable Function CreateDat(directoryname As String, hasoudt As String, hasouflg As Boolean, saihakoflg As Boolean, saihakodt As String) As Boolean
        Using ypri As New Cls_createYpriYotei
            Return ypri.Ue_CreateDat(directoryname, hasoudt, hasouflg, saihakoflg, saihakodt)
        End Using
    End Function

End Class
