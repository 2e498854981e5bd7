' Fills a kana box from what is typed into a name box: kana typed at the end of the name are added to the
' kana box as half-width katakana, and clearing the name clears the kana.
Public Class AwKana

    Private Const Zen As String = "ァアィイゥウェエォオカガキギクグケゲコゴサザシジスズセゼソゾタダチヂッツヅテデトドナニヌネノハバパヒビピフブプヘベペホボポマミムメモャヤュユョヨラリルレロヮワヰヱヲンヴー　"
    Private Shared ReadOnly Han As String() = ("ｧ ｱ ｨ ｲ ｩ ｳ ｪ ｴ ｫ ｵ ｶ ｶﾞ ｷ ｷﾞ ｸ ｸﾞ ｹ ｹﾞ ｺ ｺﾞ ｻ ｻﾞ ｼ ｼﾞ ｽ ｽﾞ ｾ ｾﾞ ｿ ｿﾞ ﾀ ﾀﾞ ﾁ ﾁﾞ ｯ ﾂ ﾂﾞ ﾃ ﾃﾞ ﾄ ﾄﾞ ﾅ ﾆ ﾇ ﾈ ﾉ " &
        "ﾊ ﾊﾞ ﾊﾟ ﾋ ﾋﾞ ﾋﾟ ﾌ ﾌﾞ ﾌﾟ ﾍ ﾍﾞ ﾍﾟ ﾎ ﾎﾞ ﾎﾟ ﾏ ﾐ ﾑ ﾒ ﾓ ｬ ﾔ ｭ ﾕ ｮ ﾖ ﾗ ﾘ ﾙ ﾚ ﾛ ﾜ ﾜ ｲ ｴ ｦ ﾝ ｳﾞ ｰ _").Split(" "c)

    Private WithEvents nameBox As TextBox
    Private kanaBox As TextBox
    Private lastName As String = ""

    Public Sub StartKanaWatch(ByVal name As TextBox, ByVal kana As TextBox)
        nameBox = name
        kanaBox = kana
        lastName = name.Text
    End Sub

    ''' <summary>The half-width katakana of the kana in s (other characters are left out).</summary>
    Public Shared Function ToHalfKana(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            If c >= "ぁ"c AndAlso c <= "ゖ"c Then c = ChrW(AscW(c) + &H60)
            Dim i As Integer = Zen.IndexOf(c)
            If i >= 0 Then
                sb.Append(If(Han(i) = "_", " ", Han(i)))
            ElseIf (c >= "ｦ"c AndAlso c <= "ﾟ"c) OrElse c = " "c Then
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

    Private Sub nameBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nameBox.TextChanged
        Dim now As String = nameBox.Text
        If now = "" Then
            kanaBox.Text = ""
        ElseIf now.Length > lastName.Length AndAlso now.StartsWith(lastName) Then
            kanaBox.Text &= ToHalfKana(now.Substring(lastName.Length))
        End If
        lastName = now
    End Sub

End Class
