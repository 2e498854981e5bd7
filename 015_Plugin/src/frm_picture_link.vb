' Picture-link dialog of the editor: the picture's URL and title make an <img> tag.
Public Class frm_picture_link
    Inherits frm_link

    Public Sub New()
        Me.Text = "画像リンクの挿入"
    End Sub

    Protected Overrides Function MakeTag() As String
        Return "<img src=""" & is_url & """ class=""alignleft"" alt=""" & is_title & """>"
    End Function

End Class
