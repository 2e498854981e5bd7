''' <summary>
''' Lets the user edit four text values: the caller sets the four public fields before the form
''' loads, Load copies them into the matching text boxes, and OK copies the edited text back and
''' closes with DialogResult.OK. Cancelling closes with DialogResult.Cancel and leaves the fields
''' unchanged, so the caller should read them only after an OK result.
''' </summary>
Public Class Frm_seikyu_biko
    Public is_biko1 As String
    Public is_biko2 As String
    Public is_biko3 As String
    Public is_biko4 As String
    Private Sub Frm_seikyu_biko_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txt_biko1.Text = is_biko1
        Me.txt_biko2.Text = is_biko2
        Me.txt_biko3.Text = is_biko3
        Me.txt_biko4.Text = is_biko4
    End Sub
    Private Sub ue_ok()
        is_biko1 = Me.txt_biko1.Text
        is_biko2 = Me.txt_biko2.Text
        is_biko3 = Me.txt_biko3.Text
        is_biko4 = Me.txt_biko4.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus down through the boxes in order, so entry can run top to bottom from the
    ''' keyboard.
    ''' </summary>
    Private Sub txt_biko1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_biko2.Select()
        End If
    End Sub

    Private Sub txt_biko2_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_biko3.Select()
        End If
    End Sub

    Private Sub txt_biko3_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_biko4.Select()
        End If
    End Sub

    Private Sub txt_biko4_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko4.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The last box only moves focus to the OK button; Enter here does not save the values
            ' by itself.
            Me.cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        Call ue_ok()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
