' Turns the editor's rich text into HTML: each run of one font and colour becomes a span, line
' breaks become <br />. The text itself is written as it is, because it carries its own tags.
Public Class RTFtoHTML

    Private rtf_ As String = ""

    Public Property rtf() As String
        Get
            Return rtf_
        End Get
        Set(ByVal value As String)
            rtf_ = value
        End Set
    End Property

    Public ReadOnly Property html() As String
        Get
            Dim sb As New System.Text.StringBuilder
            Using rt As New RichTextBox
                rt.Rtf = rtf_
                Dim text As String = rt.Text
                Dim runStart As Integer = 0
                Dim runStyle As String = Nothing
                For i As Integer = 0 To text.Length
                    Dim style As String = Nothing
                    If i < text.Length AndAlso text(i) <> vbLf Then
                        rt.Select(i, 1)
                        style = SpanStyle(rt.SelectionFont, rt.SelectionColor)
                    End If
                    If style <> runStyle OrElse i = text.Length OrElse text(i) = vbLf Then
                        If runStyle IsNot Nothing Then
                            sb.Append(runStyle).Append(text.Substring(runStart, i - runStart)).Append(SpanEnd(runStyle))
                        End If
                        If i < text.Length AndAlso text(i) = vbLf Then sb.Append("<br />" & vbCrLf)
                        runStart = i + 1
                        If style IsNot Nothing Then runStart = i
                        runStyle = style
                    End If
                Next
            End Using
            Return sb.ToString
        End Get
    End Property

    Private Shared Function SpanStyle(ByVal f As Font, ByVal c As Color) As String
        Dim css As String = ""
        Dim tags As String = ""
        If f IsNot Nothing Then
            css &= "font-size:" & f.SizeInPoints.ToString("0.#", Globalization.CultureInfo.InvariantCulture) & "pt;"
            If f.Bold Then tags &= "<b>"
            If f.Italic Then tags &= "<i>"
            If f.Underline Then tags &= "<u>"
            If f.Strikeout Then tags &= "<s>"
        End If
        If c.ToArgb <> Color.Black.ToArgb Then
            css &= "color:#" & (c.ToArgb And &HFFFFFF).ToString("x6") & ";"
        End If
        Return "<span style=""" & css & """>" & tags
    End Function

    Private Shared Function SpanEnd(ByVal start As String) As String
        Dim close As String = ""
        For Each t As String In New String() {"s", "u", "i", "b"}
            If start.Contains("<" & t & ">") Then close &= "</" & t & ">"
        Next
        Return close & "</span>"
    End Function

End Class
