''' <summary>
''' Measures and slices strings by Shift_JIS byte count, where each full-width character takes two
''' bytes and ASCII or half-width characters take one. Each function encodes the whole string,
''' clamps the requested byte range to the encoded length, and decodes only that range back into a
''' string. A range that starts or ends inside a two-byte character decodes that partial byte
''' however the Shift_JIS decoder handles it.
''' </summary>
Module mod_len

    ''' <summary>
    ''' Example: "ab" followed by one full-width character gives 4.
    ''' </summary>
    Public Function LenB(ByVal st_Value As String) As Integer
        ' 文字列のバイト長を返す
        ' (Prameter)
        ' Value : 文字列の値
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(st_Value)
    End Function

    Public Function LeftB(ByVal st_Value As String, ByVal i_Length As Integer) As String
        ' 文字列の左からi_Length分のバイトを返す
        ' (Parameter)
        ' Value : 文字列の値
        ' Length : 開始位置

        Dim byte_Work() As Byte
        Dim i_Work As Integer = 0
        Dim i_Cnt As Integer = i_Length

        If st_Value.Length = 0 Then
            Return ""
        End If

        i_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(st_Value)
        ' The count is clamped to the encoded length, so LeftB("abc", 10) returns "abc"; a
        ' negative length makes GetChars throw.
        If i_Work < i_Cnt Then
            i_Cnt = i_Work
        End If

        byte_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(st_Value)

        Return New String(System.Text.Encoding.GetEncoding("Shift_JIS").GetChars(byte_Work, 0, i_Cnt))

    End Function

    Public Function RightB(ByVal st_Value As String, ByVal i_Length As Integer) As String
        ' 文字列の右からi_Length分のバイトを返す
        ' (Parameter)
        ' Value : 文字列の値
        ' Length : 開始位置

        Dim byte_Work() As Byte
        Dim i_Work As Integer = 0
        Dim i_Start As Integer = 0
        Dim i_Cnt As Integer = i_Length

        If st_Value.Length = 0 Then
            Return ""
        End If

        i_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(st_Value)
        ' When more bytes are asked for than exist, the slice starts at 0 and returns the whole
        ' string; otherwise it takes the last i_Cnt bytes, so RightB("abcde", 2) starts at byte 3
        ' and returns "de".
        If i_Work < i_Cnt Then
            i_Cnt = i_Work
        Else
            i_Start = i_Work - i_Cnt
        End If

        byte_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(st_Value)

        Return New String(System.Text.Encoding.GetEncoding("Shift_JIS").GetChars(byte_Work, i_Start, i_Cnt))

    End Function

    Public Function MidB(ByVal st_Value As String, ByVal i_Start As Integer, Optional ByVal i_Length As Integer = Nothing) As String
        ' 文字列の指定されたバイト位置にある文字を指定されたバイト数返す
        ' (Parameter)
        ' Value : 文字列の値
        ' Start : 検索開始位置
        ' Length : 部分文字列の長さ

        Dim byte_Work() As Byte
        Dim i_Work As Integer = 0
        ' Start is 1-based for callers and converted to a 0-based byte offset here.
        Dim i_Start2 As Integer = i_Start - 1
        Dim i_Cnt As Integer = i_Length

        If st_Value.Length = 0 Then
            Return ""
        End If

        i_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(st_Value)

        ' A length of 0 (the default) means up to the end: MidB("abcde", 2) gives offset 1 and a
        ' count of 4, returning "bcde".
        If i_Length = 0 Then
            i_Cnt = i_Work - i_Start2
        End If

        ' A start past the last byte returns "", as in MidB("abc", 4). A length that runs past the
        ' end is shortened, so MidB("abc", 3, 5) takes 1 byte and returns "c".
        If i_Work < i_Start Then
            Return ""
        Else
            If i_Work < i_Length + i_Start2 Then
                i_Cnt = i_Work - i_Start2
            End If
        End If

        byte_Work = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(st_Value)

        Return New String(System.Text.Encoding.GetEncoding("Shift_JIS").GetChars(byte_Work, i_Start2, i_Cnt))

    End Function

End Module
