' A progress window: the caller sets Pgbar's range and value and the caption Is_syori.
Public Class progressform
    Inherits Form

    Public Pgbar As New ProgressBar
    Protected lbl As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        TopMost = True
        ClientSize = New Size(360, 90)
        lbl.SetBounds(12, 12, 336, 24)
        Pgbar.SetBounds(12, 44, 336, 24)
        Controls.Add(lbl)
        Controls.Add(Pgbar)
    End Sub

    Public Property Is_syori As String
        Get
            Return lbl.Text
        End Get
        Set(ByVal value As String)
            lbl.Text = value
            Text = value
        End Set
    End Property

End Class

' The progress window with a cancel button, which raises ie_Cancel.
Public Class progressform_cancel
    Inherits progressform

    Public Event ie_Cancel()
    Private WithEvents btnCancel As New Button

    Public Sub New()
        ClientSize = New Size(360, 124)
        btnCancel.Text = "キャンセル"
        btnCancel.SetBounds(258, 84, 90, 28)
        Controls.Add(btnCancel)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        RaiseEvent ie_Cancel()
    End Sub

End Class
