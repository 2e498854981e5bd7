' Talks to PHP endpoints named <web.Url>/<php_name>.php. Each network method builds its own
' Cls_WebInfo, calls GetWebInfo before reading Url, LogId and Pass, and sends those credentials
' with every request. Form fields go as a URL-encoded POST whose text response is returned to the
' caller, while files go as a multipart/form-data POST. A result XML can then be parsed into
' key/value pairs in a Hashtable. A helper also empties the temp folder beside the executable.
Imports System.IO
Imports Plugin

Public Class Cls_upload
    ''' <summary>
    '''区分別の文字列をPOST送信し、応答を返す
    ''' </summary>
    ''' <param name="kbn">区分</param>
    ''' <returns>string</returns>
    ''' <remarks>汎用的に使えるよう区分別に引数定義</remarks>
    Public Shared Function SignOn(ByVal kbn As String, ByVal str_xml As String, ByVal php_name As String, Optional ByVal itemname As String = "") As String

        ' The same UTF-8 encoding is used to URL-encode the credentials and to decode the response
        ' text.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        Dim web As New Cls_WebInfo
        web.GetWebInfo()

        Dim postDataStr As String = ""

        '発注時
        Select Case kbn
            Case "order"
                '-------------------------------------------------------------
                'UnityPHP送信用文字列
                '-------------------------------------------------------------
                postDataStr = "log=" & System.Web.HttpUtility.UrlEncode(web.LogId, enc) & _
                              "&pwd=" & System.Web.HttpUtility.UrlEncode(web.Pass, enc) & _
                              "&hiduke=" & System.Web.HttpUtility.UrlEncode("1900-01-01 00:00:00", enc)
            ' For these three values, str_xml and itemname are ignored.
            Case "payment", "shipping", "getcompany"
                '注文の支払い取消・出荷取消・取引先一覧取得時
                postDataStr = "log=" & System.Web.HttpUtility.UrlEncode(web.LogId, enc) & _
                  "&pwd=" & System.Web.HttpUtility.UrlEncode(web.Pass, enc)

            Case Else

                ' itemname only affects the body when kbn matched none of the cases above.
                Select Case itemname

                    Case "soryo"

                        '送料
                        '-------------------------------------------------------------
                        'UnityPHP送信用文字列
                        '-------------------------------------------------------------
                        postDataStr = "log=" & System.Web.HttpUtility.UrlEncode(web.LogId, enc) & _
                                                      "&pwd=" & System.Web.HttpUtility.UrlEncode(web.Pass, enc) & _
                     "&xml=" & System.Web.HttpUtility.UrlEncode(str_xml) & _
                      "&kbn=" & kbn   'kbn=kbn
                    Case Else

                        '-------------------------------------------------------------
                        'UnityPHP送信用文字列
                        '-------------------------------------------------------------
                        postDataStr = "log=" & System.Web.HttpUtility.UrlEncode(web.LogId, enc) & _
                                                      "&pwd=" & System.Web.HttpUtility.UrlEncode(web.Pass, enc) & _
                                                      "&hiduke=" & System.Web.HttpUtility.UrlEncode("1900-01-01 00:00:00", enc) & _
                      "&xml=" & System.Web.HttpUtility.UrlEncode(str_xml) & _
                      "&kbn=" & kbn   'kbn=kbn

                End Select
        End Select

        '-------------------------------------------------------------
        'UnityPHPにサインオン
        '-------------------------------------------------------------
        'バイト型配列に格納する
        Dim postData As Byte() = System.Text.Encoding.ASCII.GetBytes(postDataStr)

        'WebRequestの作成
        Dim uriString As String = web.Url & "/" & php_name & ".php"

        ' ContentLength below is the length of the byte array actually written, so it always
        ' matches the body.
        Dim myReq As System.Net.WebRequest = _
                                   System.Net.WebRequest.Create(uriString)

        'アップロードする時は，POSTメソッド
        myReq.Method = "POST"

        'ContentTypeを"application/x-www-form-urlencoded"にする
        'application/x-www-form-urlencodedとは、一般的なHTMLフォームでPOST送信
        '     するときの形式を指定するための値です。
        myReq.ContentType = "application/x-www-form-urlencoded"

        'POST送信するデータの長さを指定
        myReq.ContentLength = postData.Length

        'データをPOST送信するためのStreamを取得
        Dim reqStream As Stream = myReq.GetRequestStream()

        'Streamに送信するデータを書き込む
        reqStream.Write(postData, 0, postData.Length)
        ' Closing the request stream completes the body before GetResponse is called.
        reqStream.Close()

        'サーバーからの応答を受信するためのWebResponseを取得
        Dim res As System.Net.WebResponse = myReq.GetResponse()
        ' For HTTP URLs GetResponse throws a WebException on error status codes, so the caller
        ' gets an exception rather than an error body.
        Dim resStream As Stream = res.GetResponseStream()

        '   応答データを受信するためのStreamReaderを作成 ()
        Dim objReader As New StreamReader(resStream, enc)

        'すべての受信データをStringで受信
        Dim data As String = ""
        ' The whole body is returned as text without any status or content check.
        data = objReader.ReadToEnd()

        'リソースを解放する
        objReader.Close()

        ' Dispose is reached only when every earlier step succeeded.
        web.Dispose()

        Return data

    End Function
    ''' <summary>
    ''' Uploads each path in images as an imagefile[] part, with the entry at the same index in
    ''' filenames as its filename, after text parts log, pwd and kbn. images and filenames are
    ''' paired by index, so they must have equal length. The response is read but not returned, so
    ''' failure shows only as an exception.
    ''' </summary>
    Public Shared Sub uploadimage(ByVal images As List(Of String), ByVal filenames As List(Of String), ByVal php_name As String, Optional ByVal kbn As String = "image")

        Dim web As New Cls_WebInfo
        web.GetWebInfo()

        Dim uri As String = web.Url & "/" & php_name & ".php"

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

        ' The boundary is the tick count as decimal digits, e.g. "123456789", and each delimiter
        ' line is "--" followed by it.
        Dim boundary As String = System.Environment.TickCount.ToString()

        'WebRequestオブジェクトの作成
        Dim req As System.Net.HttpWebRequest = _
        DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)

        'メソッドにPOSTを指定
        req.Method = "POST"

        'ContentTypeを"multipart/form-data"にし、
        'boundary境界文字列を指定
        req.ContentType = _
        "multipart/form-data; boundary=" & boundary

        '送信するPOSTデータを作成
        Dim hdrStr As String = ""
        ' The header block holds the log, pwd and kbn parts. It ends with the opening delimiter of
        ' the first file part, so the file loop writes only part headers and data.
        hdrStr &= "--" & boundary & vbCrLf
        hdrStr &= "Content-Disposition: form-data; name=""log""" & _
            vbCrLf & vbCrLf
        hdrStr &= web.LogId & vbCrLf
        hdrStr &= "--" & boundary & vbCrLf
        hdrStr &= "Content-Disposition: form-data; name=""pwd""" & _
            vbCrLf & vbCrLf
        hdrStr &= web.Pass & vbCrLf
        hdrStr &= "--" & boundary & vbCrLf
        hdrStr &= "Content-Disposition: form-data; name=""kbn""" & _
            vbCrLf & vbCrLf
        hdrStr &= kbn & vbCrLf
        hdrStr &= "--" & boundary & vbCrLf

        'ヘッダーを書き込む
        Dim hdrData As Byte() = enc.GetBytes(hdrStr)

        'POST送信するデータの長さを設定
        req.ContentLength = hdrData.Length '書き込むデータも足す
        'ココから書き込むファイルの容量分(request.ContentLength)が増える

        Dim i As Long
        ' ContentLength must be set before GetRequestStream, so this loop precomputes each file
        ' part: header bytes plus the FileInfo size, plus a CRLF--boundary CRLF separator for
        ' every file but the last. For example, two files of 100 and 200 bytes with headers of 150
        ' bytes each add 150+100+sep+150+200.
        For i = 0 To images.Count - 1
            'ファイルデータ部分のヘッダー
            Dim fileHdr As String = _
        "Content-Disposition: form-data; name=""imagefile[]""; filename=""" & filenames.Item(CType(i, Integer)) & """" & _
            vbCrLf & _
        "Content-Type: application/octet-stream" & _
             vbCrLf & _
        "Content-Transfer-Encoding: binary" & _
            vbCrLf & vbCrLf
            Dim fileHdrData As Byte() = enc.GetBytes(fileHdr)


            ' The last file gets no separator because the closing boundary, which starts with its
            ' own CRLF, follows it directly.
            If images.Count - 1 = i Then
                req.ContentLength += fileHdrData.Length + New FileInfo(images(CType(i, Integer))).Length
            Else


                req.ContentLength += fileHdrData.Length + New FileInfo(images(CType(i, Integer))).Length + enc.GetBytes(vbCrLf & "--" & boundary & vbCrLf).Length
            End If

        Next '書き込むデータを含めた長さを設定します。

        '終わりのバウンダリデータ
        hdrStr = vbCrLf & "--" & boundary & "--" & vbCrLf

        'データを書き込む
        Dim newData As Byte() = enc.GetBytes(hdrStr)


        '総データ長を設定
        req.ContentLength += newData.Length

        '書き込みのためのストリームを取得
        Dim stReq As Stream = req.GetRequestStream()
        ' The bytes written in this block must add up exactly to the ContentLength computed above.
        ' Any change to a part header or separator has to be made in both loops. Finally closes
        ' the request stream even if a write or file open fails.
        Try

        'ここから書き込む

        'まずヘッダーを書き込む
        stReq.Write(hdrData, 0, hdrData.Length)

        ' The part header text is rebuilt identically so its byte count equals the one counted in
        ' the length loop.
        For i = 0 To images.Count - 1

            'ファイルデータ部分のヘッダー
            Dim fileHdr As String = _
        "Content-Disposition: form-data; name=""imagefile[]""; filename=""" & filenames.Item(CType(i, Integer)) & """" & _
        vbCrLf & _
        "Content-Type: application/octet-stream" & _
             vbCrLf & _
        "Content-Transfer-Encoding: binary" & _
        vbCrLf & vbCrLf
            Dim fileHdrData As Byte() = enc.GetBytes(fileHdr)
            stReq.Write(fileHdrData, 0, fileHdrData.Length)

            '書き込むファイルデータを開く
            Dim fs As New FileStream( _
        images(CType(i, Integer)), FileMode.Open, FileAccess.Read)
            Try

            '少しずつ書き込んでいく（小分けにしないとメモリを食う）
            Dim readSize As Integer
            ' VB array bounds are inclusive, so the buffer holds 4097 bytes. Reading in chunks
            ' keeps large files out of memory.
            Dim fileData(4096) As Byte
            While True
                ' Read returns 0 only at end of file. Writing readSize bytes keeps a short last
                ' chunk from being padded.
                readSize = fs.Read(fileData, 0, fileData.Length)
                If readSize = 0 Then
                    Exit While
                End If
                stReq.Write(fileData, 0, readSize)
            End While

            Finally
                fs.Close()
            End Try

            ' This test uses filenames.Count. With equal-length lists it skips the separator for
            ' the same last file as the length loop, keeping the body length equal to
            ' ContentLength.
            If filenames.Count - 1 = i Then
            Else
                'ファイルデータ部分の終わりの境界データ
                Dim sepData As Byte() = enc.GetBytes(vbCrLf & "--" & boundary & vbCrLf)
                stReq.Write(sepData, 0, sepData.Length)
            End If


        Next

        '終わりのバウンダリ部分を書き込む
        stReq.Write(newData, 0, newData.Length)

        Finally
            stReq.Close()
        End Try

        'サーバーからの応答を受信するためのWebResponseを取得
        Dim res As System.Net.HttpWebResponse = _
            DirectCast(req.GetResponse(), System.Net.HttpWebResponse)

        '応答データを受信するためのStreamReaderを作成
        Dim resStream As Stream = res.GetResponseStream()
        Dim objReader As New StreamReader(resStream, enc)

        '   すべての受信データをStringで受信
        Dim data As String = ""
        ' The response text is discarded; only an exception from GetResponse reports a failure to
        ' the caller.
        data = objReader.ReadToEnd()

        'リソースを解放する
        objReader.Close()

        web.Dispose()

    End Sub
    ''' <summary>
    '''一時フォルダ(temp)の中のファイルを削除
    ''' </summary>
    ''' <returns>bool</returns>
    Public Shared Function DelTempFile() As Boolean


        ' Deletes the files directly inside the temp folder beside the executable; subfolders are
        ' left alone. A missing folder counts as success and returns True. The first failed delete
        ' shows its message and returns False, leaving the remaining files in place.
        Dim filenames As String
        Dim filepath As String = My.Application.Info.DirectoryPath & "\temp"
        If Directory.Exists(filepath) Then
            Try
                'フォルダ内の全ファイル

                For Each filenames In Directory.GetFiles(filepath)
                    File.Delete(filenames)
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try

        End If

        Return True

    End Function
    ''' <summary>
    '''結果XMLからid-postidを取得する
    ''' </summary>
    ''' <param name="itemname">id-id内容=key</param>
    ''' <param name="result">id-postid内容=value</param>
    ''' <param name="ht">id-postidの格納先</param>
    ''' <returns>結果</returns>
    Public Shared Function WebUpload(ByVal resultxml As String, ByVal itemname As String, ByRef ht As System.Collections.Hashtable, Optional ByRef result As String = "") As Boolean
        ' ht is cleared first, so after the call it holds only pairs from this resultxml, or the
        ' pairs added before an error.
        ht.Clear()

        Try
            ' The XML is read forward node by node. With XmlResolver set to Nothing, no external
            ' resources are resolved. With whitespace handling set to None, whitespace-only nodes
            ' are skipped, so only real values reach the Text branch.
            Using obj As New System.Xml.XmlTextReader(New System.IO.StringReader(resultxml))

                obj.XmlResolver = Nothing
                obj.WhitespaceHandling = Xml.WhitespaceHandling.None

                ' tag holds the name of the most recently opened element, and each text value is
                ' routed by it.
                Dim tag As String = ""
                Dim id As String = ""
                Dim postid As String = ""
                Do While obj.Read

                    Select Case obj.NodeType
                        Case Xml.XmlNodeType.Element
                            ' Opening an itemname element resets id and postid, so each record
                            ' starts empty.
                            Select Case obj.Name
                                Case itemname
                                    id = ""
                                    postid = ""
                            End Select

                            tag = obj.Name

                        Case Xml.XmlNodeType.Text, Xml.XmlNodeType.CDATA

                            ' For "soryo", localid supplies the key, id supplies the value, and
                            ' the text of result goes to the ByRef result. For other items, id is
                            ' the key and postid the value. For example,
                            ' <soryo><localid>5</localid><id>12</id></soryo> adds 5 -> 12.
                            Select Case itemname
                                Case "soryo"
                                    Select Case tag
                                        Case "localid"
                                            id = obj.Value
                                        Case "id"
                                            '値がnumber
                                            postid = obj.Value
                                        Case "result"
                                            result = obj.Value
                                    End Select
                                Case Else
                                    Select Case tag
                                        Case "id"
                                            '値が@
                                            id = obj.Value
                                        Case "postid"
                                            '値がid
                                            postid = obj.Value

                                    End Select
                            End Select

                        Case Xml.XmlNodeType.EndElement
                            Select Case obj.Name
                                Case itemname
                                    ' Hashtable.Add throws on a duplicate key. The Catch then
                                    ' shows the message and returns False, keeping the pairs added
                                    ' so far.
                                    ht.Add(id, postid)
                            End Select

                    End Select
                Loop
            End Using

        Catch ex As Exception

            ' Malformed XML also ends up here.
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function

End Class
