''' <summary>
''' Collects a customer's name, fax number, contact phone and note. Clicking the button validates
''' the entries, copies them into the public is_ fields and closes the form, so those fields keep
''' their empty defaults unless a valid click happened. ninsyo must be set before the form loads,
''' because both the label and the fax requirement depend on it. On load, Enter-key handling is
''' attached to the form's text boxes, except the note box.
''' </summary>
Public Class Frm_simei
    Public ninsyo As String = "FAX"
    Public is_name As String = ""
    Public is_fax As String = ""
    Public is_tel As String = ""
    Public is_biko As String = ""
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The fax number is required only in "FAX" mode. Only the first missing field is reported,
        ' checked in the order fax, name, phone.
        If ninsyo = "FAX" Then
            If txt_fax.Text.Trim = "" Then
                MessageBox.Show("FAX番号を入力して下さい。")
                Me.txt_fax.SelectAll()
                Exit Sub
            End If
        End If
        If txt_name.Text.Trim = "" Then
            MessageBox.Show("お客様の氏名を入力して下さい。")
            Me.txt_name.SelectAll()
            Exit Sub
        ElseIf txt_renraku.Text.Trim = "" Then
            MessageBox.Show("連絡先電話番号を入力して下さい。")
            Me.txt_renraku.SelectAll()
            Exit Sub
        Else
            is_name = txt_name.Text
            is_fax = txt_fax.Text
            is_tel = txt_renraku.Text
            is_biko = txt_biko.Text
            Me.Close()
        End If
    End Sub

    Private Sub Frm_simei_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ninsyo = "FAX" Then
            Label6.Visible = True
        Else
            Label6.Visible = False
        End If
        For Each cont In Me.Controls
            ' The exact type name must match, so only plain TextBox controls placed directly on
            ' the form get the handler.
            Dim s As String = cont.GetType().Name
            If s = "TextBox" Then
                If CType(cont, TextBox).Name = "txt_biko" Then Continue For
                AddHandler CType(cont, TextBox).KeyPress, AddressOf conKeyPress
            End If
        Next
    End Sub
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        Dim rtn As Boolean
        Dim s As String
        If e.KeyChar = ControlChars.Cr Then
            ' Moves to the next tab-stop control, searching nested controls and wrapping around to
            ' the first one.
            rtn = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            s = Me.ActiveControl.GetType().Name
            If s = "TextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            ElseIf s = "ComboBox" Then
                CType(Me.ActiveControl, ComboBox).SelectAll()
            End If
        End If
    End Sub
End Class
