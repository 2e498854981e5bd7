Module Mod_Cmn

    ''' <summary>使用可能区分</summary>
    Public Enum EnumAvailableType As Byte
        ''' <summary>すべて禁止</summary>
        None = &H0
        ''' <summary>半角数字</summary>
        Number = &H1
        ''' <summary>符号なし整数</summary>
        UInt = &H2
        ''' <summary>符号あり整数</summary>
        Int = &H4
        ''' <summary>符号なし小数</summary>
        UValue = &H8
        ''' <summary>符号あり小数</summary>
        Value = &H10
        ''' <summary>半角カナ</summary>
        HalfKana = &H20
        ''' <summary>半角アルファベット</summary>
        HalfRoma = &H40
        ''' <summary>全角以外の半角文字</summary>
        HalfChar = &H60
        ''' <summary>全角文字</summary>
        FullChar = &H80
        ''' <summary>日付</summary>
        [Date] = &HA0
        ''' <summary>すべて可能</summary>
        UserDefine = &HFF
    End Enum

    ''' <summary>
    ''' 許可文字列を取得する
    ''' </summary>
    ''' <param name="uPermType">使用許可タイプ</param>
    ''' <returns>使用許可文字列</returns>
    Public Function GetPermString(ByVal uPermType As EnumAvailableType) As String
        ' UserDefine and any value with no case of its own, such as a combination like &H3, return
        ' this initial empty string.
        Dim strAvailableChar As String = ""
        Select Case uPermType
            Case EnumAvailableType.None
                '空文字
                Return ""
            Case EnumAvailableType.Number
                '半角数字
                Return "0123456789"
            Case EnumAvailableType.UInt
                '符号なし整数
                Return "0123456789,"
            Case EnumAvailableType.Int
                '符号あり整数
                Return "0123456789,+-"
            Case EnumAvailableType.UValue
                '符号なし小数
                Return "0123456789,."
            Case EnumAvailableType.Value
                '符号あり小数
                Return "0123456789,.+-"
            Case EnumAvailableType.HalfKana
                '半角カナ
                Return " ｡｢｣､･ｦｧｨｩｪｫｬｭｮｯｰｱｲｳｴｵｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄ" &
                               "ﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖﾗﾘﾙﾚﾛﾜﾝﾞﾟ"
            Case EnumAvailableType.HalfRoma
                '半角アルファベット
                Return " !" & """" & "#$%&'()*+,-./0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[\]^_`" &
                               "abcdefghijklmnopqrstuvwxyz{|}~"
            ' HalfChar's value &H60 is HalfKana and HalfRoma combined, but Select Case matches it
            ' only as its own value; its list is the kana list followed by the ASCII list.
            Case EnumAvailableType.HalfChar
                '全角以外の半角文字
                Return " ｡｢｣､･ｦｧｨｩｪｫｬｭ" &
                             "ｮｯ" & "ｰ" & "ｱｲｳｴｵｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖﾗﾘﾙ" &
                             "ﾚﾛﾜﾝﾞﾟ" &
                             " !" & """" & "#$%&'()*+,-./0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[\]^_`abcdefghijkl" &
                             "mnopqrstuvwxyz{|}~"
            ' FullChar needs no list, because GetDeleteNotPermString returns before filtering for
            ' this kind.
            Case EnumAvailableType.FullChar
                '全ての文字
                Return ""
            Case EnumAvailableType.Date
                '日付
                Return "0123456789/"
        End Select

        Return strAvailableChar

    End Function

    ''' <summary>
    ''' 使用許可文字列以外の文字を削除
    ''' </summary>
    ''' <param name="nText">使用許可文字列以外の文字を削除文字列</param>
    ''' <param name="nPerm">使用許可文字列</param>
    ''' <param name="uType">コントロール種別</param>
    ''' <returns>使用許可文字列以外の文字を削除文字列</returns>
    Public Function GetDeleteNotPermString(ByVal nText As String, ByVal nPerm As String, ByVal uType As EnumAvailableType) As String
        ' StrComp treats Nothing as an empty string, so both Nothing and "" come back unchanged.
        If StrComp(nText, "") = 0 Then
            Return nText
        End If
        Select Case uType
            Case EnumAvailableType.None
                Return nText
            ' A Visual Basic Case does not fall through, so UserDefine skips width conversion and
            ' goes straight to filtering against nPerm as given.
            Case EnumAvailableType.UserDefine
            Case EnumAvailableType.FullChar
                ' Widens every character and then swaps the backslash for U+FFE5, the fullwidth
                ' yen sign; nothing is filtered.
                Return StrConv(nText, VbStrConv.Wide).Replace("\", CStr(ChrW(&HFFE5)))
            Case Else
                ' Hiragana becomes katakana first so the Narrow pass can then turn it into
                ' half-width kana, which the HalfKana list can match.
                nText = StrConv(nText, VbStrConv.Katakana)
                nText = StrConv(nText, VbStrConv.Narrow)
        End Select

        Dim i As Integer

        ' i only advances when a character is kept, because Remove shifts the rest left; for
        ' example "1a2" with the Number list becomes "12".
        Do While i < nText.Length
            If nPerm.IndexOf(nText(i)) < 0 Then
                nText = nText.Remove(i, 1)
            Else
                i = i + 1
            End If
        Loop
        Return nText
    End Function

    ''' <summary>日付を正規化</summary>
    ''' <param name="nDate">日付</param>
    ''' <returns>yyyyMMdd</returns>
    Public Function GetFixedDate(ByVal nDate As String) As String
        Dim strTemp() As String
        ' Only the first four characters are used, which gives the current four-digit year.
        Dim strAreaDate As String = System.DateTime.Today.ToString("yyyy/MM/dd").Substring(0, 4)

        strTemp = nDate.Split("/"c)
        ' A string with no slash, or with more than two slashes, is returned unchanged.
        Select Case strTemp.Length
            Case 2
                '12/25
                nDate = strAreaDate & _
                        strTemp(0).PadLeft(2, "0"c) & _
                        strTemp(1).PadLeft(2, "0"c)
            Case 3
                '11/12/25
                nDate = strAreaDate.Substring(0, 4 - strTemp(0).Length) & strTemp(0) & _
                        strTemp(1).PadLeft(2, "0"c) & _
                        strTemp(2).PadLeft(2, "0"c)
        End Select

        Return nDate
    End Function

    ''' <summary>リリースフォーマットテキストを取得する</summary>
    ''' <param name="nText">処理テキスト</param>
    ''' <param name="nFormat">リリースフォーマット</param>
    ''' <param name="uType">許可タイプ</param>
    ''' <returns>リリースフォーマットテキスト</returns>
    Public Function GetReleaseFormatText(ByVal nText As String, ByVal nFormat As String, ByVal uType As EnumAvailableType) As String

        Dim nValue As Double
        Select Case uType
            ' The "#" format rounds to a whole number with no group separators, so "1,234" gives
            ' "1234" and zero gives an empty string.
            Case EnumAvailableType.UInt, EnumAvailableType.Int
                nValue = ToDouble(nText)
                Return nValue.ToString("#")

            Case EnumAvailableType.UValue, EnumAvailableType.Value
                nValue = ToDouble(nText)

                ' A zero decimal value is released as empty text rather than "0".
                If nValue = 0 Then
                    Return ""

                ElseIf StrComp(Strings.Left(nFormat, 1), ".") = 0 Then
                    ' When the display format starts with ".", the leading zero is dropped, so 0.5
                    ' gives ".5"; otherwise it gives "0.5". Up to six decimals are kept either
                    ' way.
                    Return nValue.ToString(".######")

                End If
                Return nValue.ToString("0.######")

            Case EnumAvailableType.Date
                ' Both paths only strip the slashes, so "yyyy/MM/dd" text becomes eight digits.
                If nFormat = "yyyy/MM" Then
                    Return nText.Replace("/", "")
                End If
                Return nText.Replace("/", "")

        End Select
        Return nText

    End Function

    ''' <summary>フォーマットテキストを変換する</summary>
    ''' <param name="nText">処理テキスト</param>
    ''' <param name="nFormat">フォーマット設定文字列</param>
    ''' <param name="uType">許可タイプ</param>
    ''' <param name="iMaxLength">最大文字数</param>
    ''' <returns>変換後テキストを返す</returns>
    Public Function GetRestoreFormatText(ByVal nText As String, ByVal nFormat As String, ByVal uType As EnumAvailableType, ByVal iMaxLength As Integer) As String

        Dim strDate As String
        Dim nValue As Double
        ' An empty format leaves the text untouched for every kind.
        If nFormat <> "" Then

            Select Case uType
                Case EnumAvailableType.Number
                    Dim strResult As String = ""
                    If StrComp(nText, "") <> 0 Then
                        nValue = ToDouble(nText)
                        Return nValue.ToString(nFormat)
                    End If
                    Return strResult

                Case EnumAvailableType.UInt
                    nValue = ToDouble(nText)
                    Return nValue.ToString(nFormat)

                Case EnumAvailableType.Int
                    nValue = ToDouble(nText)
                    nText = nValue.ToString()
                    ' When the number's text is exactly iMaxLength long and has no minus sign, its
                    ' first digit is dropped; with iMaxLength 3, "123" becomes "23" before
                    ' formatting.
                    If iMaxLength = nText.Length AndAlso StrComp(nText.Substring(0, 1), "-") <> 0 Then
                        nText = nText.Substring(1)
                    End If
                    nValue = ToDouble(nText)
                    Return nValue.ToString(nFormat)

                Case EnumAvailableType.UValue, EnumAvailableType.Value
                    nValue = ToDouble(nText)
                    Return nValue.ToString(nFormat)

                Case EnumAvailableType.Date
                    Dim intMaxMonth As Integer
                    Dim strDayDiff As String
                    ' Month-only formats get a day of 01 appended, with a slash only when the
                    ' input already has one, so later steps always see a full date.
                    If nFormat = "yyyy/MM" Then
                        If nText.IndexOf("/"c) < 0 Then
                            nText &= "01"
                        Else
                            nText &= "/01"
                        End If
                    End If

                    ' GetFixedDate handles slashed input and GetRightDate expands digit-only
                    ' input, giving "yyyy/MM/dd" in the cases they recognise.
                    strDate = GetRightDate(GetFixedDate(nText))

                    Try
                        ' A day past the end of the month rolls over by the excess; for example,
                        ' in a 30-day month, day 33 becomes day 03 of the same month. Any parse
                        ' failure here is swallowed and the text goes on to IsDate unchanged.
                        intMaxMonth = System.DateTime.DaysInMonth(CInt(strDate.Substring(0, 4)), CInt(strDate.Substring(5, 2)))
                        If CDbl(strDate.Substring(8)) > intMaxMonth Then
                            strDayDiff = (CDbl(strDate.Substring(8)) - intMaxMonth).ToString("00")
                            strDate = strDate.Substring(0, 8) & strDayDiff
                        End If

                    Catch ex As Exception

                    End Try


                    ' When the text is still not a valid date, control leaves the Select and the
                    ' function returns nText, including any "01" appended above.
                    If IsDate(strDate) Then
                        Dim dtDate As DateTime = DateTime.Parse(strDate)
                        Return dtDate.ToString(nFormat)
                    End If

                Case Else
                    nValue = ToDouble(nText)
                    Return nValue.ToString(nFormat)
            End Select

        End If
        Return nText
    End Function

    ''' <summary>日付を修正する</summary>
    ''' <param name="nDate">処理する日付文字列</param>
    ''' <returns>修正された日付文字列</returns>
    Public Function GetRightDate(ByVal nDate As String) As String

        ' The current year and month fill in whatever the input leaves out.
        Dim strArea As String = System.DateTime.Today.ToString("yyyyMMdd")
        Dim strAreaDate As String = strArea.Substring(0, 4)
        Dim strAreaMonth As String = strArea.Substring(4, 2)
        Dim strTemp As String = ""

        ' The case number is the length minus one, so case 0 is a single digit and case 7 is eight
        ' digits; empty input and other lengths are returned as given.
        Select Case nDate.Length - 1
            Case 0
                ' 1
                nDate = strAreaDate & "/" & strAreaMonth & "/0" & nDate
            Case 1
                ' 11
                Dim intMax As Integer = DateTime.DaysInMonth(CInt(strAreaDate), CInt(strAreaMonth))
                ' A two-digit day beyond the current month's length wraps by the excess, so 33 in
                ' a 30-day month becomes 03.
                If CDbl(nDate) > intMax Then
                    nDate = (CDbl(nDate) - intMax).ToString("00")
                End If
                nDate = strAreaDate & "/" & strAreaMonth & "/" & nDate
            Case 2
                ' 117
                nDate = strAreaDate & "/0" & nDate.Substring(0, 1) & "/" & nDate.Substring(1)
            Case 3
                ' 1171 or 1127
                If CDbl(nDate.Substring(0, 2)) >= 1 And CDbl(nDate.Substring(0, 2)) <= 12 Then
                    nDate = strAreaDate & "/" & nDate.Substring(0, 2) & "/" & nDate.Substring(2)
                Else
                    strTemp = strAreaDate.Substring(0, 3) & nDate.Substring(0, 1)
                    ' Comparing same-length digit strings works like comparing numbers; a year
                    ' later than the current one falls back to the literal "200" as its first
                    ' three digits.
                    If strTemp > strAreaDate Then
                        strTemp = "200"
                    Else
                        strTemp = strAreaDate.Substring(0, 3)
                    End If
                    nDate = strTemp & nDate.Substring(0, 1) & "/0" & nDate.Substring(1, 1) & "/" & nDate.Substring(2)
                End If
            Case 4
                ' 11711 or 11273
                If CDbl(nDate.Substring(1, 2)) >= 1 And CDbl(nDate.Substring(1, 2)) <= 12 Then
                    strTemp = strAreaDate.Substring(0, 3) & nDate.Substring(0, 1)
                    If strTemp > strAreaDate Then
                        strTemp = "200"
                    Else
                        strTemp = strAreaDate.Substring(0, 3)
                    End If
                    nDate = strTemp & nDate.Substring(0, 1) & "/" & nDate.Substring(1, 2) & "/" & nDate.Substring(3)
                Else
                    strTemp = strAreaDate.Substring(0, 2) & nDate.Substring(0, 2)
                    If strTemp > strAreaDate Then
                        strTemp = "20"
                    Else
                        strTemp = strAreaDate.Substring(0, 2)
                    End If
                    nDate = strTemp & nDate.Substring(0, 2) & "/0" & nDate.Substring(2, 1) & "/" & nDate.Substring(3)
                End If
            Case 5
                ' 112712
                nDate = strAreaDate.Substring(0, 2) & nDate.Substring(0, 2) & "/" & nDate.Substring(2, 2) & "/" & nDate.Substring(4)
            Case 6
                ' 1127123
                nDate = strAreaDate.Substring(0, 1) & nDate.Substring(0, 3) & "/" & nDate.Substring(3, 2) & "/" & nDate.Substring(5)
            Case 7
                ' 11271232
                nDate = nDate.Substring(0, 4) & "/" & nDate.Substring(4, 2) & "/" & nDate.Substring(6)
        End Select

        Return nDate

    End Function

    ''' <summary>指定文字列が日付チェック</summary>
    ''' <param name="nDate">指定文字列</param>
    ''' <returns>日付ならTrue</returns>
    Public Function IsDate(ByVal nDate As String) As Boolean
        ' Only the fixed "yyyy/MM/dd" layout of ten characters is accepted, and the separators
        ' themselves are only checked by requiring at least one slash.
        If nDate Is Nothing Then
            Return False
        ElseIf nDate.IndexOf("/"c) < 0 Then
            Return False
        ElseIf nDate.Length <> 10 Then
            Return False
        End If
        ' The fields are taken by position, so text such as "2/1/01/..." fails here or at
        ' IsNumeric.
        Dim strYear As String = nDate.Substring(0, 4)
        Dim strMonth As String = nDate.Substring(5, 2)
        Dim strDay As String = nDate.Substring(8, 2)

        If Not IsNumeric(strYear) OrElse
           Not IsNumeric(strMonth) OrElse
           Not IsNumeric(strDay) Then
            Return False
        End If

        ' 現在年按分
        Dim yy As Integer = Integer.Parse(strYear)
        ' 現在月按分
        Dim mm As Integer = Integer.Parse(strMonth)
        ' 現在日按分
        Dim dd As Integer = Integer.Parse(strDay)

        ' 年・月・日 範囲外
        If yy <= DateTime.MaxValue.Year AndAlso
           yy >= DateTime.MinValue.Year AndAlso
           mm <= DateTime.MaxValue.Month AndAlso
           mm >= DateTime.MinValue.Month AndAlso
           dd <= DateTime.MaxValue.Day AndAlso
           dd >= DateTime.MinValue.Day Then
        Else
            ' The DateTime limits give year 1 to 9999, month 1 to 12 and day 1 to 31.
            Return False
        End If

        '「現在月」対応日数Check
        Select Case mm
            ' ２月
            Case 2
                ' うるう年ではない
                If Not System.DateTime.IsLeapYear(yy) Then
                    ' In a non-leap year, day 29 of month 02 fails here; a leap year allows up to
                    ' 29.
                    If dd > 28 Then
                        Return False
                    End If
                    ' うるう年
                Else
                    If dd <= 29 Then

                    Else
                        Return False
                    End If
                End If
                ' 4,6,9,11月
            Case 4, 6, 9, 11
                ' April, June, September and November allow at most 30 days; the other months are
                ' already capped at 31 by the range check.
                If dd <= 30 Then

                Else
                    Return False
                End If
        End Select
        ' Here the date is known to be valid, but the result is not compared against today.
        Return True
    End Function

    ''' <summary>
    ''' Reads the longest leading run of number characters and parses only that run. A sign is
    ''' allowed only first, and only one dot is allowed; a slash or any other character stops the
    ''' scan, so "1,234/5" gives 1234 and "12-3" gives 12.
    ''' </summary>
    Public Function ToDouble(ByVal nString As String) As Double
        Dim i As Integer
        Dim bDot As Boolean
        ' After a full pass i equals the length, and after Exit For it marks where the number part
        ' stops.
        For i = 0 To nString.Length - 1
            Select Case nString(i)

                Case "+"c, "-"c
                    If i > 0 Then
                        Exit For
                    Else
                        Continue For
                    End If

                Case "."c
                    If bDot Then
                        Exit For
                    Else
                        bDot = True
                        Continue For
                    End If

                Case ","c, "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c

                    Continue For

                Case "/"c
                    Exit For

                Case Else
                    Exit For
            End Select
        Next
        Dim dblString As Double

        ' When there is no number part, or it fails TryParse (for example "-" alone), the function
        ' ends without a Return and yields 0, the Double default.
        If i > 0 Then

            If Double.TryParse(nString.Substring(0, i), Globalization.NumberStyles.Any, Nothing, dblString) Then
                Return Double.Parse(nString.Substring(0, i))
            End If
        End If
    End Function
End Module
