' Lets the user choose a print condition and remembers it in the "Nohin" section of the ini file.
' Load restores the saved choice into the radio buttons. OK stores the choice in is_kbn, sets
' ib_rt, writes the ini keys and closes the form. Enter in each radio button moves focus on toward
' cb_ok. The layout buttons are switched on or off as rb_nohin or rb_meisai changes.
Imports cmn.cmnModule

Public Class Frm_NohinPrintJoken

    ''' <summary>
    ''' Only the OK handler sets this to True, so closing through cb_close leaves it False. In that
    ''' case is_kbn keeps its previous value, which starts as "nohintate".
    ''' </summary>
    Public ib_rt As Boolean = False
    Public is_kbn As String = "nohintate"

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub

    ''' <summary>
    ''' NohinTate is written as "1" for rb_tate, "0" for rb_yoko and "2" for rb_tate2, and these are
    ''' the values Load maps back. If no layout button is checked, is_kbn is left as it was, yet
    ''' Nohin is still saved as "1".
    ''' </summary>
    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ib_rt = True
        If rb_nohin.Checked = True Then
            If rb_tate.Checked = True Then
                is_kbn = "nohintate"
                Call SetIniFile("Nohin", "NohinTate", "1")
                Call SetIniFile("Nohin", "NohinYoko", "0")
            ElseIf rb_yoko.Checked = True Then
                is_kbn = "nohinyoko"
                Call SetIniFile("Nohin", "NohinYoko", "1")
                Call SetIniFile("Nohin", "NohinTate", "0")
            ElseIf rb_tate2.Checked = True Then
                is_kbn = "nohintate2"
                Call SetIniFile("Nohin", "NohinYoko", "0")
                Call SetIniFile("Nohin", "NohinTate", "2")
            End If

            Call SetIniFile("Nohin", "Nohin", "1")
            Call SetIniFile("Nohin", "Meisai", "0")

        ElseIf rb_meisai.Checked = True Then
            is_kbn = "nohinmeisai"
            Call SetIniFile("Nohin", "Nohin", "0")
            Call SetIniFile("Nohin", "Meisai", "1")
        End If

        Close()

    End Sub

    ''' <summary>
    ''' When neither rb_tate nor rb_tate2 is checked, focus falls back to rb_yoko.
    ''' </summary>
    Private Sub rb_nohin_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_nohin.KeyDown
        If e.KeyCode = Keys.Enter Then
            If rb_tate.Checked = True Then
                rb_tate.Focus()
            ElseIf rb_tate2.Checked = True Then
                rb_tate2.Focus()
            Else
                rb_yoko.Focus()
            End If
        End If
    End Sub

    Private Sub rb_tate_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_tate.KeyDown
        If e.KeyCode = Keys.Enter Then
            rb_meisai.Focus()
        End If
    End Sub

    Private Sub rb_yoko_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_yoko.KeyDown
        If e.KeyCode = Keys.Enter Then
            rb_meisai.Focus()
        End If
    End Sub

    Private Sub rb_meisai_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_meisai.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If
    End Sub


    Private Sub Frm_NohinPrintJoken_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim ls_nhn As String = ""
        Dim ls_tateyoko As String = ""

        ' A blank or missing Nohin value selects rb_nohin without reading any layout. Only "0"
        ' selects rb_meisai, and any other value goes on to read the layout.
        GetIniFile("Nohin", "Nohin", ls_nhn)
        If ls_nhn Is Nothing OrElse ls_nhn = "" Then
            rb_nohin.Checked = True
        ElseIf ls_nhn = "0" Then
            rb_nohin.Checked = False
            rb_meisai.Checked = True
        Else
            rb_nohin.Checked = True
            rb_meisai.Checked = False

            ' Only NohinTate decides the layout here. NohinYoko is written by OK but never read
            ' back, and a value outside blank, "0", "1" and "2" leaves the layout buttons as they
            ' were.
            GetIniFile("Nohin", "NohinTate", ls_tateyoko)
            If ls_tateyoko Is Nothing OrElse ls_tateyoko = "" Then
                rb_tate.Checked = True
                rb_yoko.Checked = False
                rb_tate2.Checked = False
            ElseIf ls_tateyoko = "0" Then
                rb_tate.Checked = False
                rb_tate2.Checked = False
                rb_yoko.Checked = True
            ElseIf ls_tateyoko = "1" Then
                rb_tate.Checked = True
                rb_yoko.Checked = False
                rb_tate2.Checked = False
            ElseIf ls_tateyoko = "2" Then
                rb_tate.Checked = False
                rb_yoko.Checked = False
                rb_tate2.Checked = True
            End If
        End If

    End Sub

    Private Sub rb_nohin_CheckedChanged(sender As Object, e As EventArgs) Handles rb_nohin.CheckedChanged
        rb_tate.Enabled = True
        '縦レイアウト種類追加
        rb_tate2.Enabled = True
        rb_yoko.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks the three layout buttons, which rb_nohin_CheckedChanged unlocks again.
    ''' </summary>
    Private Sub rb_meisai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_meisai.CheckedChanged
        rb_tate.Enabled = False
        '縦レイアウト種類追加
        rb_tate2.Enabled = False
        rb_yoko.Enabled = False
    End Sub
End Class
