''' <summary>
''' Dialog that hands its checkbox choices back through public flags: after it closes, the caller
''' checks ib_rt to tell OK from cancel, then reads the memo and priority flags.
''' </summary>
Public Class Frm_memo
    Public ib_rt As Boolean = False
    Public ib_memo1 As Boolean = False
    Public ib_memo2 As Boolean = False
    Public ib_priority As Boolean = False

    Private Sub Frm_memo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ib_memo1 = Me.chk_memo1.Checked
        ib_memo2 = Me.chk_memo2.Checked
        ib_priority = Me.chk_juyo.Checked
        ib_rt = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves the memo and priority flags at their earlier values; only ib_rt changes.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub
End Class
