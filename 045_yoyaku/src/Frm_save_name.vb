' Prompts for a save name, prefilled from is_name when the form loads, and returns it through the
' same property. Pressing Enter in the text box moves focus to the OK button rather than
' confirming. OK rejects a blank or whitespace-only entry and keeps the dialog open; otherwise it
' stores the typed text and closes with DialogResult.OK. Cancel closes with DialogResult.Cancel
' and leaves is_name unchanged.
Imports VBReport8.Shared
Imports VBReport8.Viewer
Imports VBReport8.Document
Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class Frm_save_name
    Private is_name_ As String

    Private Sub Frm_save_name_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set is_name before showing the form, because it is copied into the box only here.
        txt_name.Text = Me.is_name

    End Sub

    Private Sub ue_ok()
        ' 確定処理

        If txt_name.Text.Trim = "" Then
            MessageBox.Show("保存名を入力してください。")
            txt_name.Select()
            Exit Sub
        Else

            ' 保存名
            Me.is_name = txt_name.Text

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub txt_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

#Region "プロパティ"

    Public Overloads Property is_name() As String
        Get
            Return Me.is_name_
        End Get
        Set(ByVal Value As String)
            Me.is_name_ = Value
        End Set
    End Property

#End Region
End Class
