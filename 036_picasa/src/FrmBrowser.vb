' Google sign-in page: shows the authorization address and takes the access code from the page's title ("Success code=...").
Public Class FrmBrowser
    Inherits Form

    Public url As String = ""
    Public googleuser As String = ""
    Public googlepass As String = ""
    Public code As String = ""

    Private WithEvents web As New WebBrowser

    Public Sub New()
        Me.Text = "Googleログイン"
        Me.ClientSize = New Size(640, 480)
        Me.StartPosition = FormStartPosition.CenterParent
        web.Dock = DockStyle.Fill
        web.ScriptErrorsSuppressed = True
        Me.Controls.Add(web)
    End Sub

    Private Sub FrmBrowser_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        web.Navigate(url)
    End Sub

    Private Sub web_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles web.DocumentCompleted
        Dim doc As HtmlDocument = web.Document
        If doc Is Nothing Then Exit Sub
        ' The sign-in form is filled with the company's account.
        Dim mail As HtmlElement = doc.GetElementById("Email")
        Dim pass As HtmlElement = doc.GetElementById("Passwd")
        If mail IsNot Nothing AndAlso pass IsNot Nothing Then
            mail.SetAttribute("value", googleuser)
            pass.SetAttribute("value", googlepass)
        End If
        If web.DocumentTitle.StartsWith("Success code=") Then
            code = web.DocumentTitle.Substring("Success code=".Length)
            Me.Close()
        End If
    End Sub

End Class
