' Looks up delivery status for a list of slip numbers by driving an embedded WebBrowser through a
' tracking site chosen by gyo. The caller fills ListDenNo, handles TrackComplete and calls Jiko.
' ValueSet then loads the site's input page. Each DocumentCompleted either fills up to ten numbers
' and submits them (submitbtn False) or scrapes the result page with HtmlAgilityPack (submitbtn
' True). Results collect in ListKekka, keyed by number, and the form is reloaded after each result
' page until CurrentRecord passes the end of ListDenNo.
Imports System.Web
Imports HtmlAgilityPack

Public Class TuisekiTrack
    Implements IDisposable
    ''' <summary>
    ''' ValueSet assigns a new instance to this WithEvents field, which moves the DocumentCompleted
    ''' handler to that instance; this keeps the form/result cycle running across batches.
    ''' </summary>
    Friend WithEvents WebBrowser1 As New WebBrowser
    ''' <summary>
    ''' Picks a variant within gyo "10"/"2": "118" and "140" use the single genpyo_no_0 field and
    ''' the btnSearch button, and their result pages add nothing to ListKekka.
    ''' </summary>
    Dim dentype As String
    Dim gyo As String
    ''' <summary>
    ''' Numbers to look up, filled by the caller before Jiko and read from index CurrentRecord in
    ''' batches of up to ten.
    ''' </summary>
    Public ListDenNo As New List(Of String)
    ''' <summary>
    ''' Key is the number with hyphens removed; value is a List(Of String) of two items, a date (or
    ''' empty) and then a status text. If a key is already present, its first value is kept.
    ''' </summary>
    Dim ListKekka As New Hashtable
    ''' <summary>
    ''' Raised after each result page, and from the Catch while a result page is being parsed; the
    ''' same Hashtable goes out each time, so a handler sees every batch collected so far.
    ''' </summary>
    Public Event TrackComplete(ByRef kekka As Hashtable)
    ''' <summary>
    ''' Index into ListDenNo of the next number to put in the form; nothing shown resets it, so a
    ''' later Jiko call on the same instance continues from where the last run stopped.
    ''' </summary>
    Dim CurrentRecord As Long = 0
    ''' <summary>
    ''' False while the next DocumentCompleted should be the input form, True once a form has been
    ''' submitted and the next page is a result page.
    ''' </summary>
    Dim submitbtn As Boolean = False
    ''' <summary>
    ''' Turns Base64 text into bytes and reads them with the encoding named by encstr; malformed
    ''' Base64 or an unknown encoding name throws.
    ''' </summary>
    Function Decode(ByVal str As String, ByVal encstr As String) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(encstr)
        Decode = enc.GetString(System.Convert.FromBase64String(str))
    End Function

    ''' <summary>
    ''' Starts a run and always returns True; the work happens later in DocumentCompleted, so
    ''' results arrive only through TrackComplete.
    ''' </summary>
    Public Function Jiko(ByVal gyosya As String, ByVal den As String) As Boolean
        ValueSet(gyosya, den)

        Return True

    End Function

    ''' <summary>
    ''' Replaces the browser with a fresh one and navigates to the input page for gyo. For a gyo
    ''' outside the listed cases nothing is requested, so no DocumentCompleted follows and
    ''' TrackComplete is never raised.
    ''' </summary>
    Private Sub ValueSet(ByVal gyosya As String, ByVal den As String)
        gyo = gyosya
        dentype = den
        WebBrowser1.Dispose()
        WebBrowser1 = New WebBrowser
        WebBrowser1.ScriptErrorsSuppressed = True
        Select Case gyo
            Case "1"
                WebBrowser1.Navigate(New Uri("http://toi.sollatecyamato.co.jp/cgi-bin/tneko"))
            Case "9" '佐川
                WebBrowser1.Navigate(New Uri("http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp"))
            Case "10", "2" '日本郵便
                Select Case dentype
                    Case Else
                        WebBrowser1.Navigate(New Uri("https://trackings.post.japanpost.jp/services/srv/search/input"))
                End Select
            Case "5" 'SEINO
                WebBrowser1.Navigate(New Uri("http://track.seino.co.jp/kamotsu/GempyoNoShokai.do"))
        End Select
        ' Reset so that the page this navigation loads is treated as the form to fill.
        submitbtn = False

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            If submitbtn = True Then
                Dim doc As New HtmlAgilityPack.HtmlDocument
                ' Reads the raw result page, decodes it with the encoding the page declares, and
                ' HTML-decodes entities before parsing, so the XPath and string matches below work
                ' on plain characters.
                Dim b() As Byte = New Byte((WebBrowser1.DocumentStream.Length + 1) - 1) {}
                WebBrowser1.DocumentStream.Read(b, 0, WebBrowser1.DocumentStream.Length)
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(WebBrowser1.Document.Encoding)
                Dim dec As String = enc.GetString(b)
                doc.LoadHtml(HttpUtility.HtmlDecode(dec))
                ' Each case finds result rows with an absolute XPath tied to the page layout.
                ' SelectNodes returns Nothing when nothing matches, so the For Each throws and the
                ' outer Catch raises TrackComplete without loading further batches.
                Dim node As HtmlAgilityPack.HtmlNodeCollection
                Select Case gyo
                    Case "1"

                        node = doc.DocumentNode.SelectNodes("/html[1]/body[1]/div[3]/div[3]/div[2]")
                        For Each item1 As HtmlAgilityPack.HtmlNode In node
                            For Each item2 In item1.ChildNodes
                                Select Case item2.OriginalName
                                    Case "div"

                                        ' A result block is recognised by having exactly eleven
                                        ' lines: index 3 holds the input carrying the number, 4
                                        ' the date cell, and 7 the status after the ▶ marker.
                                        Dim objItems() As String = item2.InnerHtml.Split(vbLf)
                                        Select Case objItems.Length
                                            Case 11
                                                Dim ary As New List(Of String)

                                                Try
                                                    Dim teisu As String = objItems(4).Replace("<div class=""data date"">", "").Replace("</div>", "").Trim
                                                    If teisu <> "" Then
                                                        ' The cell shows only month and day, so the current
                                                        ' year is put in front; a date later than today must
                                                        ' belong to last year. For example, a December entry
                                                        ' read in January becomes December of the previous
                                                        ' year. Text that cannot be parsed goes to the Catch
                                                        ' and gives an empty date.
                                                        Dim dt As DateTime = Convert.ToDateTime(DateTime.Today.Year.ToString & "/" & teisu)
                                                        If DateTime.Compare(dt, DateTime.Today) > 0 Then
                                                            ary.Add(dt.AddYears(-1).ToString("yyyy/MM/dd"))
                                                        Else
                                                            ary.Add(dt.ToString("yyyy/MM/dd"))
                                                        End If
                                                    Else
                                                        ary.Add("")
                                                    End If

                                                Catch ex As Exception
                                                    ary.Add("")
                                                End Try
                                                ' The status is the text after the ▶</div> marker,
                                                ' with the closing tags stripped.
                                                ary.Add(objItems(7).Substring(objItems(7).IndexOf("▶</div>")).Replace("</a></div>", "").Replace("▶</div>", "").Trim)

                                                ' The key takes 21 characters from value=" onward:
                                                ' seven for value=" itself and fourteen for the
                                                ' number, which then loses spaces and hyphens.
                                                If Not ListKekka.ContainsKey(objItems(3).Substring(objItems(3).IndexOf("value="""), 21).Replace("value=""", "").Trim.Replace("-", "")) Then
                                                    ListKekka.Add(objItems(3).Substring(objItems(3).IndexOf("value="""), 21).Replace("value=""", "").Trim.Replace("-", ""), ary)

                                                End If


                                        End Select
                                End Select
                            Next
                        Next
                    Case "9" '佐川
                        node = doc.DocumentNode.SelectNodes("/html[1]/body[1]/table[1]/tr[2]/td[1]/table[1]/tr[1]/td[1]/div[1]/table[1]/tbody[1]/tr")
                        For Each objtr In node
                            Dim ary As New List(Of String)
                            Try
                                If objtr.ChildNodes(1).InnerText.Trim <> "" Then
                                    ' The date cell uses 年/月/日 separators; these become slashes so
                                    ' that Convert.ToDateTime can parse a full year-month-day.
                                    Dim dt As DateTime = Convert.ToDateTime(objtr.ChildNodes(1).InnerText.Trim.Replace("年", "/").Replace("月", "/").Replace("日", ""))
                                    ary.Add(dt.ToString("yyyy/MM/dd"))
                                Else
                                    ary.Add("")
                                End If
                            Catch ex As Exception
                                ary.Add("")
                            End Try
                            ' Child 0 is the number used as the key, child 1 the date, child 2 the
                            ' status.
                            ary.Add(objtr.ChildNodes(2).InnerText.Trim)

                            If Not ListKekka.ContainsKey(objtr.ChildNodes(0).InnerText.Trim.Replace("-", "")) Then
                                ListKekka.Add(objtr.ChildNodes(0).InnerText.Trim.Replace("-", ""), ary)
                            End If
                        Next
                    Case "10", "2" '日本郵便
                        Select Case dentype
                            ' No rows are parsed for these types, so a batch of them adds nothing
                            ' to ListKekka.
                            Case "118", "140"

                            Case Else
                                node = doc.DocumentNode.SelectNodes("/html[1]/body[1]/div[1]/div[3]/div[2]/div[1]/table[1]/tr")
                                For Each objtr In node
                                    ' Rows are split on carriage returns. A fifteen-part row is a
                                    ' found item: parts 5 and 8 are joined as the date text (kept
                                    ' as shown, not reformatted), part 11 is the status and part 2
                                    ' the number.
                                    Dim objItems() As String = objtr.InnerText.Split(vbCr)
                                    Select Case objItems.Length
                                        Case 15
                                            Dim ary As New List(Of String)
                                            ary.Add(objItems(5).Trim & " " & objItems(8).Trim)
                                            ary.Add(objItems(11).Trim)
                                            If Not ListKekka.ContainsKey(objItems(2).Trim.Replace("-", "")) Then
                                                ListKekka.Add(objItems(2).Trim.Replace("-", ""), ary)
                                            End If
                                        ' A four-part row is a number the site could not find; it
                                        ' is stored with an empty date and a not-found message, so
                                        ' the caller still gets an entry for it.
                                        Case 4
                                            Dim ary As New List(Of String)
                                            ary.Add("")
                                            ary.Add("お問合せ番号が見つかりませんでした。")
                                            If Not ListKekka.ContainsKey(objItems(1).Trim.Replace("-", "")) Then
                                                ListKekka.Add(objItems(1).Trim.Replace("-", ""), ary)
                                            End If
                                    End Select
                                Next
                        End Select
                    Case "5" 'SEINO
                        node = doc.DocumentNode.SelectNodes("/html[1]/body[1]/div[1]/div[1]/div[2]/div[1]/div[1]/div[3]/table[1]/tr")
                        For Each objtr In node
                            ' Rows with fewer than fifteen line parts are skipped; part 4 holds
                            ' month and day, part 8 the number, part 14 the status.
                            Dim objItems() As String = objtr.InnerText.Split(vbLf)
                            If objItems.Length >= 15 Then
                                Dim ary As New List(Of String)
                                Try
                                    If objItems(4).Trim <> "" Then
                                        Dim dt As DateTime = Convert.ToDateTime(DateTime.Today.Year.ToString & "/" & objItems(4).Trim.Replace("月", "/").Replace("日", ""))
                                        If DateTime.Compare(dt, DateTime.Today) > 0 Then
                                            ary.Add(dt.AddYears(-1).ToString("yyyy/MM/dd"))
                                        Else
                                            ary.Add(dt.ToString("yyyy/MM/dd"))
                                        End If
                                    Else
                                        ary.Add("")
                                    End If

                                Catch ex As Exception
                                    ary.Add("")
                                End Try
                                ary.Add(objItems(14).Trim)
                                ' A row whose number is empty or only hyphens is not stored.
                                If objItems(8).Trim.Replace("-", "") <> "" Then
                                    If Not ListKekka.ContainsKey(objItems(8).Trim.Replace("-", "")) Then
                                        ListKekka.Add(objItems(8).Trim.Replace("-", ""), ary)
                                    End If
                                End If
                            End If
                        Next
                End Select

                ' While CurrentRecord is at most the last index, more numbers remain: the batch is
                ' reported and the input page is reloaded, and its DocumentCompleted fills the
                ' next batch. Otherwise this report is the final one.
                If Not CurrentRecord > ListDenNo.Count - 1 Then
                    submitbtn = False
                    RaiseEvent TrackComplete(ListKekka)
                    Call ValueSet(gyo, dentype)
                Else
                    RaiseEvent TrackComplete(ListKekka)

                End If

            Else
                Dim rowindex As Integer = 1
                ' Fills field rows 1 to 10 starting at CurrentRecord, and each filled row advances
                ' CurrentRecord. A batch therefore ends after ten numbers or at the end of the
                ' list; with 23 numbers, batches cover indexes 0–9, 10–19 and 20–22.
                For redoindex As Long = CurrentRecord To ListDenNo.Count - 1
                    Dim denno As String = ListDenNo(redoindex)
                    Select Case gyo
                        Case "1"
                            ' When the first number of a batch is empty, a fixed value is written
                            ' into field 2 before field 1 is set.
                            If denno = "" And rowindex <= 1 Then WebBrowser1.Document.All.Item("number02").SetAttribute("value", "123456789012")
                            ' Field names for this gyo are zero-padded, number01 to number10.
                            WebBrowser1.Document.All.Item("number" & rowindex.ToString("00")).SetAttribute("value", denno)
                        Case "9" '佐川
                            If denno = "" And rowindex <= 1 Then WebBrowser1.Document.All.Item("main:no2").InnerText = "123456789012"
                            WebBrowser1.Document.All.Item("main:no" & rowindex.ToString).InnerText = denno
                        Case "10", "2" '日本郵便
                            Select Case dentype
                                Case "118", "140"
                                    ' Every row writes into this same single field, so after the
                                    ' loop it holds the last number of the batch.
                                    WebBrowser1.Document.All.Item("genpyo_no_0").InnerText = denno
                                Case Else
                                    ' Here an empty first number ends the batch at once: the fixed
                                    ' value goes into field 2, CurrentRecord steps past the empty
                                    ' entry, and only that field is submitted.
                                    If denno = "" And rowindex <= 1 Then
                                        WebBrowser1.Document.All.Item("requestNo2").InnerText = "123456789012"
                                        CurrentRecord = CurrentRecord + 1
                                        Exit For
                                    End If
                                    WebBrowser1.Document.All.Item("requestNo" & rowindex.ToString).InnerText = denno
                            End Select
                        Case "5" 'SEINO
                            If denno = "" And rowindex <= 1 Then WebBrowser1.Document.All.Item("GNPNO2").InnerText = "1234567890"
                            WebBrowser1.Document.All.Item("GNPNO" & rowindex.ToString).InnerText = denno
                    End Select
                    CurrentRecord = CurrentRecord + 1
                    If rowindex = 10 Then Exit For
                    rowindex += 1
                Next


                ' After the loop, rowindex is one more than the rows filled, or 10 after a full
                ' batch. So rowindex <= 2 means at most one number went in, and field 2 then gets
                ' the fixed value; with one number left, rowindex ends at 2.
                Select Case gyo
                    Case "1"
                        If rowindex <= 2 Then WebBrowser1.Document.All.Item("number02").SetAttribute("value", "123456789012")
                        ' Submission differs per site: this one submits the first form, while the
                        ' others click a button by id.
                        WebBrowser1.Document.Forms(0).InvokeMember("submit")
                    Case "9" '佐川
                        If rowindex <= 2 Then WebBrowser1.Document.All.Item("main:no2").InnerText = "123456789012"
                        WebBrowser1.Document.GetElementById("main:toiStart").InvokeMember("Click")

                    Case "10", "2" '日本郵便
                        Select Case dentype
                            Case "118", "140"
                                WebBrowser1.Document.GetElementById("btnSearch").InvokeMember("Click")
                            Case Else
                                If rowindex <= 2 Then WebBrowser1.Document.All.Item("requestNo2").InnerText = "123456789012"
                                WebBrowser1.Document.GetElementById("search").InvokeMember("Click")
                        End Select
                    Case "5" 'SEINO
                        If rowindex <= 2 Then WebBrowser1.Document.All.Item("GNPNO2").InnerText = "1234567890"
                        WebBrowser1.Document.GetElementById("action").InvokeMember("Click")

                End Select
                ' Set only after the submit is invoked, so the next DocumentCompleted parses
                ' results.
                submitbtn = True
            End If
        Catch ex As Exception
            ' The partial table is reported only if a result page was being parsed; a failure
            ' while filling the form raises nothing, and no further batch is requested.
            If submitbtn = True Then RaiseEvent TrackComplete(ListKekka)
        End Try

    End Sub

#Region "dispose"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeat calls do nothing; with disposing True, the browser instance
        ' current at that moment is released.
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
