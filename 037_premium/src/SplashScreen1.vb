''' <summary>
''' The start's splash: the product's name and version, and the step Frm_Mdi and Frm_Menu are at.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbl_version.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
    End Sub

    ''' <summary>
    ''' The splash runs on its own thread while the main form loads, so the text is handed over to it.
    ''' </summary>
    Public Sub SetInitMessage(ByVal msg As String)
        If Me.IsHandleCreated AndAlso Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of String)(AddressOf SetInitMessage), msg)
            Return
        End If
        lbl_message.Text = msg
        lbl_message.Refresh()
    End Sub

End Class
