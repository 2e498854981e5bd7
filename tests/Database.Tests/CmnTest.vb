Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports cmn
Imports Xunit

''' <summary>The rules of cmn that the jobs rest on.</summary>
Public Class CmnTest

    <Fact>
    Public Sub BlankCheckValueGivesEmptyTextOrZeroByKind()
        For Each blank In {Nothing, DBNull.Value, ""}
            Assert.Equal("", BlankCheckValue(blank))
            Assert.Equal("", BlankCheckValue(blank, TypeS.Str))
            Assert.Equal(0, BlankCheckValue(blank, TypeS.Num))
        Next
        Assert.Equal("abc", BlankCheckValue("abc", TypeS.Num))
        Assert.Equal("12.5", BlankCheckValue(12.5D, TypeS.Str))
        Assert.Equal(12.5D, BlankCheckValue(12.5D, TypeS.Num))
        Assert.Equal("0", BlankCheckValue(0, TypeS.Str))
    End Sub

    <Fact>
    Public Sub IniValuesAreWrittenAndReadBackAndMissingOnesAreEmpty()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "takuhai" & Guid.NewGuid().ToString("N") & ".ini")
        IO.File.Copy(IniPath(), path)
        IniFile.WriteValue(path, "TESTSECTION", "key1", "一")
        IniFile.WriteValue(path, "testsection", "KEY1", "二")
        IniFile.WriteValue(path, "database", "newkey", "x")
        Assert.Equal("二", IniFile.ReadValue(path, "TestSection", "key1"))
        Assert.Equal("x", IniFile.ReadValue(path, "database", "newkey"))
        Assert.Equal(IniFile.ReadValue(IniPath(), "database", "servername"), IniFile.ReadValue(path, "database", "servername"))
        Assert.Equal("", IniFile.ReadValue(path, "TESTSECTION", "missing"))
        Assert.Equal("", IniFile.ReadValue(path, "missingsection", "key1"))
        Dim seeded = "1"
        GetIniFile("missingsection", "key1", seeded)
        Assert.Equal("1", seeded)
        Assert.Equal(1, IO.File.ReadAllLines(path).Count(Function(l) l.Trim().ToLower() = "[testsection]"))

        Dim server As String = Nothing
        GetIniFile("database", "servername", server)
        Assert.StartsWith("127.0.0.1", server)
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub DennoCountsUpPerKindAndCompanyInsideTheTransaction()
        Dim con As OleDbConnection = Nothing
        Assert.True(MSSSqlConnect(con, False))
        con.Open()
        Dim tx = con.BeginTransaction()
        Dim no As Long
        Dim take = Function(kind As String, company As String, mode As String)
                       Assert.True(f_get_denno(kind, "01", "番号", no, company, mode, con, tx))
                       Return no
                   End Function
        Assert.Equal(1L, take("ok", "N1", "2"))
        Assert.Equal(2L, take("ok", "N1", "2"))
        Assert.Equal(1L, take("se", "N1", "2"))
        Assert.Equal(1L, take("ok", "N2", "2"))
        Assert.Equal(3L, take("ok", "N1", "1"))
        Assert.Equal(3L, take("ok", "N1", "2"))
        no = 10
        take("ok", "N1", "4")
        Assert.Equal(11L, take("ok", "N1", "2"))
        tx.Rollback()
        con.Close()
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM m_ctrl WHERE company_cd IN ('N1', 'N2')")))
    End Sub

    <Fact>
    Public Sub HasusyoriRoundsHalfUpDownOrUpAwayFromZero()
        Assert.Equal(3D, f_calchasusyori(2.5D, 0, "0"))
        Assert.Equal(2D, f_calchasusyori(2.5D, 0, "1"))
        Assert.Equal(3D, f_calchasusyori(2.1D, 0, "2"))
        Assert.Equal(-3D, f_calchasusyori(-2.5D, 0, "0"))
        Assert.Equal(-2D, f_calchasusyori(-2.7D, 0, "1"))
        Assert.Equal(-3D, f_calchasusyori(-2.1D, 0, "2"))
        Assert.Equal(1.3D, f_calchasusyori(1.25D, 1, "0"))
        Assert.Equal(74D, f_calchasusyori(73.9999999D, 0, "1"))
    End Sub

    <Fact>
    Public Sub MatujituIsTheLastDayOfTheMonth()
        Dim d As Date
        GetMatujitu(#2024/02/10#, d)
        Assert.Equal(#2024/02/29#, d)
        GetMatujitu(#2023/02/01#, d)
        Assert.Equal(#2023/02/28#, d)
        GetMatujitu(#2024/12/31#, d)
        Assert.Equal(#2024/12/31#, d)
    End Sub

    <Fact>
    Public Sub CheckDateRefusesADateSqlServerCannotHold()
        Dim shown = CollectMessages()
        Assert.True(CheckDate(#1753/01/01#, "発送日"))
        Assert.Empty(shown)
        Assert.False(CheckDate(#1700/12/31#, "発送日"))
        Assert.Single(shown)
        Assert.StartsWith("発送日は", shown(0))
    End Sub

    ' Draws a text and a line the way the print forms do: page unit millimetres, positions in centimetres after the margin.
    Private Shared Sub DrawPage(e As PrintPageEventArgs)
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim dl As New c_listdraw With {.list = e}
        dl.setmargin(1, 1)
        dl.stringLT("請求書 TEST", 1, 1, 20, 0, 0)
        dl.line(1, 5, 9, 5, 0.5)
    End Sub

    <Fact>
    Public Sub ListdrawPutsTextAndLinesAtTheMarginInCentimetres()
        Using bmp As New Bitmap(1000, 1000)
            bmp.SetResolution(100, 100)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                DrawPage(New PrintPageEventArgs(g, New Rectangle(0, 0, 800, 1100), New Rectangle(0, 0, 850, 1100), New PageSettings()))
            End Using
            ' 100 dpi: 1 cm is 39.4 pixels. The line runs at y = 6 cm from x = 2 cm to 10 cm.
            Dim dark = Function(x As Integer, y As Integer) bmp.GetPixel(x, y).GetBrightness() < 0.5
            Assert.True(dark(CInt(6 * 39.37), CInt(6 * 39.37)))
            Assert.False(dark(CInt(6 * 39.37), CInt(7 * 39.37)))
            Assert.False(dark(CInt(11 * 39.37), CInt(6 * 39.37)))
            ' The text starts at (2 cm, 2 cm): dark pixels in its box, none above or left of it.
            Dim inBox = Enumerable.Range(CInt(2 * 39.37), 150).Any(Function(x) Enumerable.Range(CInt(2 * 39.37), 30).Any(Function(y) dark(x, y)))
            Assert.True(inBox)
            Assert.False(Enumerable.Range(0, CInt(1.9 * 39.37)).Any(Function(x) Enumerable.Range(0, 300).Any(Function(y) dark(x, y))))
        End Using
    End Sub

    ' Other programs print into the same folder meanwhile: the job is the one showing the test's text.
    Private Shared Function Shows(pdf As String, expected As String) As Boolean
        Try
            Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
            Dim content = System.Text.Encoding.ASCII.GetString(reader.GetPageContent(1))
            reader.Close()
            Return String.Concat(System.Text.RegularExpressions.Regex.Matches(content, "\(([^)]*)\)").Cast(Of System.Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value)).Contains(expected)
        Catch ex As Exception
            Return False
        End Try
    End Function

    <Fact>
    Public Sub ListdrawPagePrintsToThePdfPrinter()
        Dim doc As New PrintDocument With {.PrintController = New StandardPrintController}
        AddHandler doc.PrintPage, Sub(s, e) DrawPage(e)
        Dim started = Date.Now.AddSeconds(-1)
        doc.Print()

        ' cups-pdf writes the job (titled "Untitled" by Mono) into ~/PDF, or its spool folder for an anonymous user.
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        Dim found As String = Nothing
        For i = 1 To 300
            found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= started AndAlso Shows(f, "TEST"))
            If found IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(found)
        Threading.Thread.Sleep(1000)
        Dim reader As New iTextSharp.text.pdf.PdfReader(found)
        Assert.Equal(1, reader.NumberOfPages)
        Dim content = Text.Encoding.ASCII.GetString(reader.GetPageContent(1))
        reader.Close()
        ' The text is shown glyph by glyph ([(T)-6(E)...] TJ), the line is a path m ... l stroked with S.
        Assert.Contains("TEST", String.Concat(Text.RegularExpressions.Regex.Matches(content, "\(([^)]*)\)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value)))
        Assert.Matches("m\s+[\d.]+ [\d.]+ l\s+S", content)
    End Sub

End Class
