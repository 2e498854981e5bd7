''' <summary>
''' 期間指定: the period and the comparison period of the sales comparison, and its order (1 商品コード順, 2 順位順).
''' </summary>
Public Class con_dts_dte_rb
    Public idt_dts As Date
    Public idt_dte As Date
    Public idt_dts1 As Date
    Public idt_dte1 As Date
    Public ib_check As String = "1"

    Private Sub con_dts_dte_rb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If idt_dts = Nothing Then
            dtp_dts.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
            dtp_dte.Value = Date.Today
            dtp_dts1.Value = dtp_dts.Value.AddYears(-1)
            dtp_dte1.Value = dtp_dte.Value.AddYears(-1)
        End If
    End Sub

    '当年の期間を変えたら前年の期間も1年前にする
    Private Sub dtp_dts_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_dts.ValueChanged
        dtp_dts1.Value = dtp_dts.Value.AddYears(-1)
    End Sub

    Private Sub dtp_dte_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_dte.ValueChanged
        dtp_dte1.Value = dtp_dte.Value.AddYears(-1)
    End Sub

    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
        If dtp_dts.Value.Date > dtp_dte.Value.Date Or dtp_dts1.Value.Date > dtp_dte1.Value.Date Then
            MessageBox.Show("期間の指定が間違っています。")
            dtp_dts.Focus()
            Exit Sub
        End If

        idt_dts = dtp_dts.Value.Date
        idt_dte = dtp_dte.Value.Date
        idt_dts1 = dtp_dts1.Value.Date
        idt_dte1 = dtp_dte1.Value.Date
        ib_check = IIf(rb_juni.Checked, "2", "1")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
