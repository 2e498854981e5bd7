''' <summary>
''' Takes a cash amount typed as digits. On OK or F9 it stores the amount and the current time in
''' shared globals and inserts one row into t_cash_rireki. The form refuses to close while
''' gblnTounyuuSumi is False. cmdOK_Click sets that flag before closing, and a failed insert clears
''' it again so the form stays open.
''' </summary>
Public Class Frm_tounyu

    Dim mfblnFirst As Boolean = True

    Private Sub Frm_tounyu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The flag limits the initial focus to the first activation, so later reactivations leave
        ' the focus where the user put it.
        If mfblnFirst = True Then
            mfblnFirst = False
            txtGenkin.Focus()
        End If
    End Sub

    Private Sub Frm_tounyu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If gblnTounyuuSumi = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Frm_tounyu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 And cmdOK.Enabled = True Then
            cmdOK_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Frm_tounyu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub

    Private Sub msubInsertDB(ByVal pdteNow As System.DateTime, ByVal pintTounyuugaku As Integer)
        Dim strsql As String
        strsql = "Insert Into t_cash_rireki"
        strsql = strsql & " (invested_dt,terminal_no,invested_time,kbn,invested_amount)"
        strsql = strsql & " Values('" & pdteNow.ToString("yyyy/MM/dd") & "' ,"
        strsql = strsql & gintRegNo.ToString & ",'" & pdteNow.ToString("HH:mm:ss") & "' ,1,"
        strsql = strsql & pintTounyuugaku.ToString & ")"
        ' Date and time come from the same value, so both columns record one instant, and kbn is
        ' always 1 here.
        If cmn.modMSSSql.MySqlInsert(strsql, True) = True Then
        Else
            gblnTounyuuSumi = False
            MessageBox.Show("登録に失敗しました。")
        End If
    End Sub

    Private Sub txtGenkin_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGenkin.Enter
        txtGenkin.BackColor = Color.Aqua
    End Sub
    Private Sub txtGenkin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGenkin.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And (e.KeyChar <> vbBack) Then
            e.Handled = True '押されたキーが 0～9でない場合は、イベントをキャンセルする
        End If
    End Sub
    Private Sub txtGenkin_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGenkin.TextChanged
        If txtGenkin.Text = "" Then
            cmdOK.Enabled = False
        Else
            Dim lngGenkin As Long
            ' Commas are stripped first, so "1,000" gives 1000 and enables OK. "0" or a value too
            ' large for Int64 leaves OK disabled.
            cmdOK.Enabled = Int64.TryParse(txtGenkin.Text.Replace(",", ""), lngGenkin) AndAlso lngGenkin <> 0

        End If
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' This is set before the insert so the Close below is allowed, and msubInsertDB resets it
        ' if the insert fails.
        gblnTounyuuSumi = True
        gtimTounyuuJikoku = Now
        gintTounyugaku = Convert.ToInt64(txtGenkin.Text.Replace(",", ""))
        gintUriTotal = 0
        '投入都度のデータをインサート
        msubInsertDB(gtimTounyuuJikoku, gintTounyugaku)
        Me.Close()
    End Sub


    
End Class
