' The balloon text of a customer's priority: its name over its comment.
Public Class cls_balloontip

    Public Function BallontipInfo(ByVal company_cd As String, ByVal title As String, ByVal comment As String, ByVal colorcd As String) As String
        If title = "" Then Return comment
        If comment = "" Then Return title
        Return title & vbCrLf & comment
    End Function

End Class
