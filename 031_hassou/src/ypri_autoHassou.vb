' Submits a single inquiry number, DENTOIAWASE, to a tracking site through an embedded WebBrowser
' and returns one value scraped from the result. The caller sets DENTOIAWASE and the three uketuke
' fields, handles TrackComplete and calls Jiko. ValueSet loads the input page, the first
' DocumentCompleted fills and submits it, and the next one parses the result. The uketuke values
' are only copied into the raised array beside the scraped value.
Imports System.Web

Public Class ypri_autoHassou
    Implements IDisposable
    ''' <summary>
    ''' ValueSet reassigns this field; because it is WithEvents, DocumentCompleted follows the new
    ''' instance.
    ''' </summary>
    Friend WithEvents WebBrowser1 As New WebBrowser
    Dim dentype As String
    Dim gyo As String
    Public DENTOIAWASE As String
    ''' <summary>
    ''' These are echoed back as the first three items of the TrackComplete array, so the handler
    ''' can match the result to its request.
    ''' </summary>
    Public uketukeno As String
    Public uketukedt As String
    Public uketukerow As String

    ''' <summary>
    ''' Raised with four strings: uketukeno, uketukedt, uketukerow, then the scraped value with
    ''' hyphens removed.
    ''' </summary>
    Public Event TrackComplete(ByVal kekka() As String)
    Dim CurrentRecord As Long = 0
    ''' <summary>
    ''' False while the next page is the input form, True after the search has been clicked.
    ''' </summary>
    Dim submitbtn As Boolean = False
    Function Decode(ByVal str As String, ByVal encstr As String) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(encstr)
        Decode = enc.GetString(System.Convert.FromBase64String(str))
    End Function

    Public Function Jiko(ByVal gyosya As String, ByVal den As String) As Boolean
        ValueSet(gyosya, den)
        Return True

    End Function

    ''' <summary>
    ''' Only gyo "10" and "2" navigate; for other values a new browser is created but no page is
    ''' requested, so no event follows.
    ''' </summary>
    Private Sub ValueSet(ByVal gyosya As String, ByVal den As String)
        gyo = gyosya
        dentype = den
        WebBrowser1.Dispose()
        WebBrowser1 = New WebBrowser

        Select Case gyo
            Case "10", "2" '日本郵便
                Select Case dentype
                    Case Else
                        WebBrowser1.Navigate(New Uri("https://trackings.post.japanpost.jp/services/srv/search/input"))
                End Select
        End Select
        submitbtn = False

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            If submitbtn = True Then
                Dim doc As New HtmlAgilityPack.HtmlDocument
                Dim b() As Byte = New Byte((WebBrowser1.DocumentStream.Length + 1) - 1) {}
                WebBrowser1.DocumentStream.Read(b, 0, WebBrowser1.DocumentStream.Length)
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(WebBrowser1.Document.Encoding)
                Dim dec As String = enc.GetString(b)
                doc.LoadHtml(HttpUtility.HtmlDecode(dec))
                Dim node As HtmlAgilityPack.HtmlNodeCollection
                Select Case gyo
                    Case "10", "2" '日本郵便
                        Select Case dentype
                            Case "118", "140"

                            Case Else
                                ' Reads only the third row of the second result table; if that row
                                ' splits on carriage returns into exactly seven parts, part 1 is
                                ' taken as the value.
                                node = doc.DocumentNode.SelectNodes("/html[1]/body[1]/div[1]/div[3]/div[2]/div[1]/table[2]/tr[3]")
                                For Each objtr In node
                                    Dim objItems() As String = objtr.InnerText.Split(vbCr)
                                    Select Case objItems.Length
                                        Case 7
                                            Dim ary(3) As String
                                            ary(0) = uketukeno
                                            ary(1) = uketukedt
                                            ary(2) = uketukerow
                                            ary(3) = objItems(1).Trim.Replace("-", "")
                                            ' Raised at most once per result page; a row of any
                                            ' other shape raises nothing, so the caller gets no
                                            ' event.
                                            RaiseEvent TrackComplete(ary)

                                    End Select
                                Next
                        End Select


                End Select
            Else

                Dim denno As String = Me.DENTOIAWASE
                Select Case gyo
                    Case "10", "2" '日本郵便
                        Select Case dentype
                            Case "118", "140"
                                WebBrowser1.Document.All.Item("genpyo_no_0").InnerText = denno
                            Case Else
                                ' Only field 1 is filled, so each run submits exactly one number.
                                WebBrowser1.Document.All.Item("requestNo1").InnerText = denno
                        End Select
                End Select

                Select Case gyo
                    Case "10", "2" '日本郵便
                        Select Case dentype
                            Case "118", "140"
                                WebBrowser1.Document.GetElementById("btnSearch").InvokeMember("Click")
                            Case Else
                                WebBrowser1.Document.GetElementById("search").InvokeMember("Click")
                        End Select
                End Select
                ' submitbtn stays True afterwards, so any later DocumentCompleted on this instance
                ' is parsed as a result page.
                submitbtn = True
            End If
        Catch ex As Exception

        End Try

    End Sub

#Region "dispose"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeat calls do nothing; with disposing True, the current browser is
        ' released.
        If Not Me.disposedValue Then
            If disposing Then
                WebBrowser1.Dispose()
            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic によって追加されたコードは、破棄可能なパターンを正しく実装できるようにするために
    ' 用意されています。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。前の Dispose(ByVal disposing As Boolean) にクリーンアップ コードを記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

End Class
