''' <summary>
''' Data of the postal customer barcode: the zip code and the number part of the address.
''' </summary>
Module ZipMod

    ''' <summary>郵便番号7桁＋住所表示番号（数字をハイフンでつなぐ）。郵便番号が7桁でなければ空。</summary>
    Public Function ZipCode(ByVal zip As String, ByVal address As String) As String
        Dim z As String = System.Text.RegularExpressions.Regex.Replace(HalfDigits(zip), "[^0-9]", "")
        If z.Length <> 7 Then Return ""
        Dim parts As New List(Of String)
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(HalfDigits(address), "[0-9]+")
            parts.Add(m.Value)
        Next
        Return z & String.Join("-", parts)
    End Function

    Private Function HalfDigits(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In If(s, "")
            If c >= "０"c AndAlso c <= "９"c Then c = ChrW(AscW(c) - AscW("０"c) + AscW("0"c))
            sb.Append(c)
        Next
        Return sb.ToString()
    End Function

End Module
