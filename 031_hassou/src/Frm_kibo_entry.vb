' Edits a free-text remark about the requested delivery date. The caller sets is_title and is_biko
' before showing the form; Load puts the title on the window and copies is_biko into the text box
' through ue_query. Any edit or clear sets mod_flg, and saving copies the text back into is_biko
' and resets the flag. Closing with the flag still set asks whether to save first. The plugin
' members hand out and replace the shared ClsGloval value.
Option Strict Off
Option Explicit On

Imports cls.Cls_GlovalValiable
Imports cmn.cmnModule
Imports cmn.cmnFunction
Imports seikyu.Seikyu_system
Imports cls.Cls_ExclusiveControl

Public Class Frm_kibo_entry

    Implements cls.If_plugin

    Private column_maxNo As Integer = 4

    '***************************
    '更新モードフラグ
    '***************************
    Dim mod_flg As Boolean = False

    'タイトル名
    Public is_title As String = "配達希望日に関する備考入力"

    '既存の備考
    Public is_biko As String = ""

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)

    End Sub

    Private Sub Frm_SagyoYotei_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' The default button is No, so a plain Enter closes the form and drops the edits.
        If mod_flg = True Then
            Dim result = MessageBox.Show(
                "表示されているデータには変更が加えられています。保存しますか？",
                    "保存の確認",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.None,
                    MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                'OKが選択された時
                Call ue_update()
            End If
        End If

    End Sub

    Private Sub Frm_SagyoYotei_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = is_title

        Call ue_query()

    End Sub


    Private Sub ue_query()

        txt_biko.Text = BlankCheckValue(is_biko, TypeS.Str).ToString()

        ' Filling the text box raises TextChanged, which sets the flag, so the reset must come
        ' after it.
        mod_flg = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ue_update()

        ' Saving only copies the text into is_biko; nothing else is written here.
        is_biko = txt_biko.Text

        mod_flg = False

       Call sWaitTime(1000, "保存しました")
    End Sub

    Private Sub cb_update_Click(sender As System.Object, e As System.EventArgs) Handles cb_update.Click

        Call ue_update()

    End Sub

    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txt_biko.Text = ""
        ' If the box was already empty, no TextChanged event fires, so the flag is set here
        ' directly.
        mod_flg = True
    End Sub

    Private Sub txt_biko_TextChanged(sender As Object, e As EventArgs) Handles txt_biko.TextChanged
        mod_flg = True
    End Sub
End Class
