''' <summary>
''' Reads one record out of a text file and loads it into a TOIDATA value. fFileReadAll reads all
''' the bytes and has GetCode guess the text encoding. It then takes one of two paths. If the text
''' contains a CR, it parses the second CR-separated line as CSV in CsvToArrayList and maps the
''' columns in AnalyzeInquiry. If the text has no CR, fAnalyzeInquiryStatus splits the first line on
''' colons. Both paths fill element 0 of the caller's array. Any exception, rejected record or empty
''' file turns into a False result.
''' </summary>
Module YpriTOINum

    Structure TOIDATA
        Public TOI_Code As String
        Public TOI_SURYO As Integer
        Public TOI_NO As Decimal
        Public TOI_YUKOKIGEN As Date
        Public DATE_UPDATE As Date
        Public TOI_ID As String
    End Structure

    ''' <summary>
    ''' Guesses the encoding in a fixed order of tests: UTF-16 control bytes, then pure ASCII, then
    ''' ISO-2022-JP escape sequences, then a score for Shift JIS, EUC-JP and UTF-8. Example: E3 81
    ''' 82 scores sjis 2 (E3,81 form a pair), euc 0 and utf8 3, so UTF8 is returned. It returns
    ''' Nothing when control bytes show up without a qualifying zero, or when no score is strictly
    ''' highest.
    ''' </summary>
    Public Function GetCode(ByVal bytes As Byte()) As System.Text.Encoding
        Dim len As Integer = bytes.Length
        Dim b1 As Byte
        Dim b2 As Byte
        Dim b3 As Byte
        Dim b4 As Byte

        'Unicodeか調べる
        Dim isUnicode As Boolean = False
        ' A zero byte only returns Unicode when another byte follows it. For example, 41 00 sets
        ' isUnicode but never returns Unicode, so the function returns Nothing.
        For i As Integer = 0 To len - 1
            b1 = bytes(i)
            If b1 <= &H6 OrElse b1 = &H7F OrElse b1 = &HFF Then
                '制御コードっぽいのが見つかったとき
                isUnicode = True
                If b1 = 0 AndAlso i < len - 1 AndAlso bytes(i + 1) <= &H7F Then
                    'すべて半角英数字のUnicodeのときは、すご~く適当だけど判定する
                    Return System.Text.Encoding.Unicode
                End If
            End If
        Next
        If isUnicode Then
            Return Nothing
        End If

        'ASCII、ISO-2022-JPまたはUTF-8か調べる
        Dim isASCII As Boolean = True
        ' ESC (1B) or any byte of 80 or above rules out ASCII. An empty array never enters the
        ' loop, so it comes back as ASCII.
        For i As Integer = 0 To len - 1
            b1 = bytes(i)
            If b1 = &H1B OrElse &H80 <= b1 Then
                isASCII = False
                Exit For
            End If
        Next
        If isASCII Then
            Return System.Text.Encoding.ASCII
        End If

        'JISか調べる
        For i As Integer = 0 To len - 3
            b1 = bytes(i)
            b2 = bytes(i + 1)
            b3 = bytes(i + 2)

            ' Every recognised escape sequence maps to code page 50220. The loop stops at len-3,
            ' so a 3-byte sequence at the very end is still checked. The 4-byte and 6-byte forms
            ' need the extra i < len-3 and i < len-5 guards before reading beyond i+2.
            If b1 = &H1B Then
                If b2 = &H24 AndAlso b3 = &H40 Then
                    '1B 24 40	JIS X 0208:1978
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H24 AndAlso b3 = &H42 Then
                    '1B 24 42	JIS X 0208:1983
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso (b3 = &H42 OrElse b3 = &H4A) Then
                    '1B 28 42	ASCII
                    '1B 28 4A	JIS X 0201 ラテン文字
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso b3 = &H49 Then
                    '1B 28 49	JIS X 0201 片仮名
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf i < len - 3 Then
                    b4 = bytes(i + 3)

                    If b2 = &H24 AndAlso b3 = &H28 AndAlso b4 = &H44 Then
                        '1B 24 28 44	JIS X 0212
                        Return System.Text.Encoding.GetEncoding(50220)
                    ElseIf i < len - 5 AndAlso
                        b2 = &H26 AndAlso b3 = &H40 AndAlso
                        b4 = &H1B AndAlso bytes(i + 4) = &H24 AndAlso bytes(i + 5) = &H42 Then
                        '1B 26 40 1B 24 42  JIS X 0208:1990
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
            End If
        Next

        'Shift JISかEUC-JPかUTF-8か調べる
        Dim sjisCount As Integer = 0
        Dim eucCount As Integer = 0
        Dim utf8Count As Integer = 0

        'Shift JISである可能性について調べる
        For i As Integer = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)

            ' A lead byte in 81–9F or E0–FC followed by a trail byte in 40–7E or 80–FC counts as
            ' one double-byte character. The i += 1 plus the loop's own step skips the trail byte,
            ' so it is never reused as a lead.
            If (&H81 <= b1 AndAlso b1 <= &H9F OrElse &HE0 <= b1 AndAlso b1 <= &HFC) AndAlso
                ((&H40 <= b2 AndAlso b2 <= &H7E) OrElse (&H80 <= b2 AndAlso b2 <= &HFC)) Then
                'Windows-31JはShift JISの文字コードに
                '従っているとみなす
                sjisCount += 2
                i += 1
            End If
        Next
        'EUC-JPである可能性について調べる
        For i As Integer = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)

            ' Two-byte EUC (A1–FE twice) and half-width kana (8E + A1–DF) score 2. A three-byte 8F
            ' sequence scores 3 and is only tested when a third byte exists.
            If (&HA1 <= b1 AndAlso b1 <= &HFE AndAlso
                &HA1 <= b2 AndAlso b2 <= &HFE) OrElse
               (b1 = &H8E AndAlso &HA1 <= b2 AndAlso b2 <= &HDF) Then
                eucCount += 2
                i += 1
            ElseIf (i < len - 2) Then
                b3 = bytes(i + 2)
                If (b1 = &H8F AndAlso &HA1 <= b2 AndAlso b2 <= &HFE AndAlso
                    &HA1 <= b3 AndAlso b3 <= &HFE) Then
                    eucCount += 3
                    i += 2
                End If
            End If
        Next
        'UTF-8である可能性について調べる
        For i As Integer = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)

            ' Only 2-byte (C0–DF lead) and 3-byte (E0–EF lead) UTF-8 sequences are scored. Lead
            ' bytes of longer sequences add nothing.
            If (&HC0 <= b1 AndAlso b1 <= &HDF) AndAlso
               (&H80 <= b2 AndAlso b2 <= &HBF) Then
                utf8Count += 2
                i += 1
            ElseIf (i < len - 2) Then
                b3 = bytes(i + 2)
                If (&HE0 <= b1 AndAlso b1 <= &HEF) AndAlso
                   (&H80 <= b2 AndAlso b2 <= &HBF) AndAlso
                   (&H80 <= b3 AndAlso b3 <= &HBF) Then
                    utf8Count += 3
                    i += 2
                End If
            End If
        Next
        Debug.WriteLine(String.Format("sjis = {0}, euc = {1}, utf8 = {2}", sjisCount, eucCount, utf8Count))

        ' Comparisons are strictly greater, so any tie for the top score, including all three at
        ' zero, falls through to Nothing.
        If eucCount > sjisCount AndAlso eucCount > utf8Count Then
            'EUC-JPと判断する
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf sjisCount > eucCount AndAlso sjisCount > utf8Count Then
            'Shift JISと判断する
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf utf8Count > eucCount AndAlso utf8Count > sjisCount Then
            'UTF-8と判断する
            Return System.Text.Encoding.UTF8
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns True only after a record was stored in strdocu(0). If GetCode returns Nothing,
    ''' enc.GetString throws and the Catch turns it into False, just as with a missing file or a
    ''' failed conversion.
    ''' </summary>
    Public Function fFileReadAll(filepath As String, ByRef strdocu As TOIDATA()) As Boolean

        Dim strline As String = ""

        Try
            If FileLen(filepath) <= 0 Then
                Return False
            End If

            Dim bytes As Byte() = My.Computer.FileSystem.ReadAllBytes(filepath)
            Dim enc As System.Text.Encoding = GetCode(bytes)
            strline = enc.GetString(bytes)

            ' Splitting on CR only keeps the LF of a CRLF at the start of the next part;
            ' CsvToArrayList trims it. The first line is skipped and only line index 1 is parsed,
            ' and chklist(0) is that line's field list.
            Dim chkstr As String() = strline.Split(ControlChars.Cr)
            Dim chklist As ArrayList
            ' ReDim drops whatever the caller passed in, so the array always ends with one
            ' element, even when False is returned.
            ReDim strdocu(0)
            If chkstr.Length > 1 Then
                chklist = CsvToArrayList(chkstr(1))
                If Not AnalyzeInquiry(chklist(0), strdocu(0)) Then
                    Return False
                End If
            Else
                If Not fAnalyzeInquiryStatus(strline, strdocu(0)) Then
                    Return False
                End If
            End If


        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function


    ''' <summary>
    ''' Returns one ArrayList of string fields per row. A row with an odd number of quotes is joined
    ''' with the following rows until the count is even. Running out of rows first throws
    ''' ApplicationException.
    ''' </summary>
    Private Function CsvToArrayList(ByVal csvText As String) As ArrayList
        Dim list As New ArrayList
        '前後の改行を除去する
        csvText = csvText.Trim(ControlChars.Cr, ControlChars.Lf)

        'すべての行を取り出す
        Dim regRow As New System.Text.RegularExpressions.Regex( _
            "^.*(?:\n|$)", _
            System.Text.RegularExpressions.RegexOptions.Multiline)
        '指定した文字で項目を取り出す
        Dim regItem As New System.Text.RegularExpressions.Regex( _
            "\s*(""(?:[^""]|"""")*""|[^,]*)\s*,", _
            System.Text.RegularExpressions.RegexOptions.None)
        '行の評価
        Dim mRow As System.Text.RegularExpressions.Match = regRow.Match(csvText)
        While mRow.Success
            Dim row As String = mRow.Value
            'CSVで改行が含まれて引用符でくくられている時は次の行までとる
            '引用符の数を調べる
            While CountString(row, """") Mod 2 = 1
                mRow = mRow.NextMatch()
                If Not mRow.Success Then
                    Throw New ApplicationException("不正なCSV")
                End If
                row &= mRow.Value
            End While

            '改行で終わっていればカットする
            row = row.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            '末尾にカンマがあればカットされないので、強制的にカンマを付加
            row &= ","

            Dim arr As New ArrayList
            '項目の評価
            Dim m As System.Text.RegularExpressions.Match = regItem.Match(row)
            ' Each match takes one field and its comma, so "a,,b," gives a, an empty string and b.
            ' For "x,""y,z""," the quoted item keeps its inner comma and loses its outer quotes.
            While m.Success
                'カンマで終わっているので、終わりの「,」は取除く
                Dim item As String = m.Groups(1).Value
                '先頭と末尾の引用符と空白を取除く
                item = item.Trim()
                If item.StartsWith("""") And item.EndsWith("""") Then
                    item = item.Substring(1, item.Length - 2)
                    '「""」を「"」とする
                    item = item.Replace("""""", """")
                End If
                arr.Add(item)
                m = m.NextMatch()
            End While

            arr.TrimToSize()
            list.Add(arr)
            mRow = mRow.NextMatch()
        End While

        list.TrimToSize()
        Return list
    End Function

    ''' <summary>
    ''' Searching again from index + 1 lets overlapping matches count. For a one-character search
    ''' such as a quote, this is the plain number of occurrences.
    ''' </summary>
    Private Function CountString(ByVal strInput As String, ByVal strFind As String) As Integer
        Dim count As Integer = 0, index As Integer = strInput.IndexOf(strFind)
        While (index > -1)
            count += 1
            index = strInput.IndexOf(strFind, index + 1)
        End While

        Return count
    End Function

    ''' <summary>
    ''' Turns an 8-character numeric string into slash form, for example "12345678" to "1234/56/78".
    ''' Any other value, Nothing included, is returned unchanged, so Convert.ToDateTime in the
    ''' caller gets the raw text.
    ''' </summary>
    Private Function chgStringToDate(ByVal value As String) As String

        Try
            If Not value Is Nothing Then
                If IsNumeric(value) Then
                    If value.Length = 8 Then
                        Return value.Substring(0, 4) & "/" & value.Substring(4, 2) & "/" & value.Substring(6, 2)
                    End If
                End If
            End If

            Return value

        Catch ex As Exception
            Return value
        End Try

    End Function

    ''' <summary>
    ''' Reads fixed CSV columns: 0 is the base date, 1 the ID, 12 the label, 15 the number and 17
    ''' the quantity. It always returns True. A missing column or a failed conversion throws out to
    ''' the Catch in fFileReadAll.
    ''' </summary>
    Private Function AnalyzeInquiry(strDoc As ArrayList, ByRef toidat As TOIDATA) As Boolean

        Dim strcode = CStr(strDoc(12))
        strcode = StrConv(strcode, VbStrConv.Narrow)
        strcode = strcode.Replace(" ", "")
        strcode = strcode.Replace(ControlChars.Quote, "")

        ' After StrConv Narrow, full-width letters become half-width, which is why the case
        ' strings use half-width katakana. A label matching none of the three leaves TOI_Code as
        ' it was.
        Select Case strcode
            Case "元払ゆうﾊﾟｯｸ"
                toidat.TOI_Code = "1"

            Case "代金引換ゆうﾊﾟｯｸ(都度送金)"
                toidat.TOI_Code = "2"

            Case "代金引換ゆうﾊﾟｯｸ(新まとめ)"
                toidat.TOI_Code = "6"

        End Select


        Dim strno As String = strDoc(15)
        strno = strno.Replace("-", "")
        strno = strno.Replace("*", "")
        strno = strno.Replace(ControlChars.Quote, "")

        ' Hyphens, asterisks and quotes are removed first, so "123-456*" becomes 123456. The value
        ' goes through Int64 and is stored as Decimal.
        toidat.TOI_NO = Convert.ToInt64(strno)
        ' Thousands separators are removed before conversion. The Int64 result must still fit the
        ' Integer field, or the assignment throws.
        toidat.TOI_SURYO = Convert.ToInt64(strDoc(17).Replace(ControlChars.Quote, "").replace(",", ""))
        ' The expiry date is the column 0 date plus 365 days. The status path uses 90 days
        ' instead.
        toidat.TOI_YUKOKIGEN = DateAdd(DateInterval.Day, 365, Convert.ToDateTime(strDoc(0).Replace(ControlChars.Quote, "")))
        toidat.DATE_UPDATE = Now()
        toidat.TOI_ID = strDoc(1).Replace(ControlChars.Quote, "")


        Return True
    End Function


    ''' <summary>
    ''' Line endings are normalised to LF and every line beginning with "--" is Base64-decoded as
    ''' Shift_JIS, but only temp(0) is read afterwards. That line is split on colons into code,
    ''' number, count and issue date.
    ''' </summary>
    Private Function fAnalyzeInquiryStatus(strDoc As String, ByRef toidat As TOIDATA) As Boolean
        strDoc = Replace(strDoc, vbCrLf, vbLf)
        strDoc = Replace(strDoc, vbCr, vbLf)
        Dim temp() As String
        temp = Split(strDoc, vbLf)
        For i As Integer = 0 To UBound(temp) Step 1
            If Left(temp(i), 2) = "--" Then
                temp(i) = System.Text.Encoding.GetEncoding("Shift_jis").GetString(System.Convert.FromBase64String(Mid(temp(i), 3)))
            End If
        Next

        '受付番号^輸送番号^荷物個数^発行年月日^発行者
        Dim tmpstr = Split(temp(0), ":")
        ' Substring(1, 2) is the second and third characters of the number field. A record with
        ' code "5" and "19" there is rejected. A number field shorter than three characters throws
        ' instead.
        If tmpstr(0) = "5" AndAlso tmpstr(1).Substring(1, 2) = "19" Then
            Return False
        End If


        ' The code goes through Decimal before being stored in the String field, so "05" is stored
        ' as "5".
        toidat.TOI_Code = Convert.ToDecimal(tmpstr(0))
        toidat.TOI_NO = Convert.ToDecimal(tmpstr(1))
        toidat.TOI_SURYO = Convert.ToInt64(tmpstr(2))
        ' The issue date may be yyyyMMdd digits, which chgStringToDate turns into slash form. The
        ' expiry is that date plus 90 days.
        toidat.TOI_YUKOKIGEN = DateAdd(DateInterval.Day, 90, Convert.ToDateTime(chgStringToDate(tmpstr(3))))
        toidat.DATE_UPDATE = Now()
        toidat.TOI_ID = ""

        Return True

    End Function


End Module
