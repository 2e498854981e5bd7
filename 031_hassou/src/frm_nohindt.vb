''' <summary>
''' Dialog that edits one date string: the caller sets is_nohindt, and optionally is_ryosyuflg,
''' before showing it, then reads is_nohindt back after an OK result. When is_ryosyuflg is True,
''' Load swaps the title and label to the payment-date wording. The calendar button opens a popup
''' whose day click writes the chosen date into the box.
''' </summary>
Public Class Frm_nohindt

    Public is_nohindt As String
    Public is_ryosyuflg As Boolean = False


    Private Sub Frm_nohindt_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If is_ryosyuflg = True Then
            Me.Text = "入金日入力"
            Me.Label10.Text = "入金日:"
        End If

        Me.txt_nohin_dt.Text = is_nohindt


    End Sub

    ''' <summary>
    '''   OKボタン押下処理
    ''' </summary>
    Private Sub ue_ok()

        ' Empty text skips validation and is returned as an empty string; text that
        ' Convert.ToDateTime rejects shows an error and keeps the dialog open with focus on the
        ' box.
        If Me.txt_nohin_dt.Text <> "" Then
            Try
                Dim dt As DateTime = Convert.ToDateTime(Me.txt_nohin_dt.Text)
            Catch ex As Exception
                If is_ryosyuflg Then
                    MessageBox.Show("入金日の入力に誤りがあります。" & vbCrLf & "確認して入力し直してください。")
                Else
                    MessageBox.Show("納品日の入力に誤りがあります。" & vbCrLf & "確認して入力し直してください。")
                End If
                Me.txt_nohin_dt.Select()
                Exit Sub
            End Try

        End If

        ' The text is stored as typed, not reformatted, so the caller must parse it again.
        Me.is_nohindt = Me.txt_nohin_dt.Text

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cb_calendar_Click(sender As Object, e As EventArgs) Handles cb_calendar.Click
        Dim cal As New cmn.Frm_Calendar

        If Me.txt_nohin_dt.Text = "" Then
        Else
            Try
                ' Unparsable text is ignored and idt_selectDate is left unset.
                cal.idt_selectDate = CType(Me.txt_nohin_dt.Text, DateTime)
            Catch ex As Exception
            End Try
        End If

        cal.Location = Me.txt_nohin_dt.PointToScreen(New Point(0, 20))
        AddHandler cal.Click_day, AddressOf setdate
        cal.Show()

    End Sub


    Private Sub setdate(ByVal dt As Date)
        Me.txt_nohin_dt.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub txt_nohin_dt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_nohin_dt.KeyDown

        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If

    End Sub


    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        Call ue_ok()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Cancel leaves is_nohindt at its original value.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
