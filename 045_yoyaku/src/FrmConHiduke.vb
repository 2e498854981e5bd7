''' <summary>
''' Lets the user pick a start and end date, checks the range on OK, then closes so the caller can
''' read ib_rc, idt_dts and idt_dte. Pressing Enter moves focus from the start picker to the end
''' picker, then to OK.
''' </summary>
Public Class FrmConHiduke
    ''' <summary>
    ''' In this form only ue_ok sets this to True, so closing any other way reports False.
    ''' </summary>
    Public ib_rc As Boolean = False
    Public idt_dts As Date
    Public idt_dte As Date

    'OKボタン押下時の機能
    Private Sub ue_ok()
        ' Only the date part is kept, so a time on either picker cannot affect the comparison.
        idt_dts = dtp_s.Value.Date
        idt_dte = dtp_e.Value.Date

        ' Equal dates pass, so a one-day range is allowed; on failure the form stays open.
        If idt_dts > idt_dte Then
            MessageBox.Show("配達予定日の指定が間違っています。")
            dtp_s.Focus()
            Return
        End If

        ib_rc = True
        Me.Close()
    End Sub

    Private Sub dtp_s_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtp_s.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtp_e.Focus()
        End If
    End Sub

    Private Sub dtp_e_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtp_e.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Select()
        End If
    End Sub

    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ib_rc = False
        Me.Close()
    End Sub

    Private Sub FrmConHiduke_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtp_s.Value = Date.Today.Date()
        ' The string is implicitly converted to a Date, giving July 30 of the current year.
        dtp_e.Value = Date.Today.Year().ToString() & "/7/30"

    End Sub
End Class
