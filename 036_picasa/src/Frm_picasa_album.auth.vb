Imports Google.GData.Client

Partial Class Frm_picasa_album
    Private parameters As New OAuth2Parameters
    Private code As String = ""
End Class
