''' <summary>The newest PDF the cups-pdf printer wrote since a moment, and the text strings of its pages.</summary>
Public Module Printed

    Public Function PdfSince(started As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                Where(Function(f) IO.File.GetLastWriteTime(f) >= started).OrderByDescending(Function(f) IO.File.GetLastWriteTime(f)).FirstOrDefault()
            If found IsNot Nothing Then
                Threading.Thread.Sleep(1000)
                Return found
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>The newest PDF since a moment that holds the text (other programs may print to the same folder meanwhile).</summary>
    Public Function PdfWith(started As Date, expected As String) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 60
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                Where(Function(f) IO.File.GetLastWriteTime(f) >= started).OrderByDescending(Function(f) IO.File.GetLastWriteTime(f)).
                FirstOrDefault(Function(f) ReadableWith(f, expected))
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    ' A PDF that cups-pdf is still writing can't be read yet: it is passed over until the next look.
    Private Function ReadableWith(pdf As String, expected As String) As Boolean
        Try
            Return Text(pdf).Contains(expected)
        Catch ex As IO.IOException
            Return False
        End Try
    End Function

    Public Function PageCount(pdf As String) As Integer
        Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
        Dim n = reader.NumberOfPages
        reader.Close()
        Return n
    End Function

    ''' <summary>The text of every page, as pdftotext reads it (the Japanese fonts' glyph codes are not the characters).</summary>
    Public Function Text(pdf As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-raw """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim all = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New IO.IOException(pdf)
        Return all
    End Function

End Module
