Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Xunit

Public Class PdfMargeTest

    Private Shared Sub MakePdf(path As String, pages As Integer)
        Dim doc As New Document(PageSize.A4)
        Dim writer = PdfWriter.GetInstance(doc, New FileStream(path, FileMode.Create))
        doc.Open()
        For i = 1 To pages
            If i > 1 Then doc.NewPage()
            doc.Add(New Paragraph("page " & i))
        Next
        doc.Close()
    End Sub

    <Fact>
    Public Sub MergesEveryPdfOfTheFolderIntoTheChosenFile()
        Dim dir = Path.Combine(Path.GetTempPath(), "pdfmarge" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        MakePdf(Path.Combine(dir, "a.pdf"), 1)
        MakePdf(Path.Combine(dir, "b.pdf"), 2)
        Dim target = Path.Combine(Path.GetTempPath(), "merged" & Guid.NewGuid().ToString("N") & ".pdf")

        ' The program asks where to save: the dialog is answered as a user would, by typing the name.
        AnswerFileDialog(target)
        Dim main = Reflection.Assembly.Load("PdfMarge").GetType("PdfMarge.Module1").GetMethod("Main", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        main.Invoke(Nothing, New Object() {New String() {dir}})

        Dim reader As New PdfReader(target)
        Assert.Equal(3, reader.NumberOfPages)
        reader.Close()
        Assert.Empty(Directory.GetFiles(dir, "*.pdf"))
    End Sub

    <Fact>
    Public Sub AnInputChosenAsTheOutputIsKept()
        Dim dir = Path.Combine(Path.GetTempPath(), "pdfmarge" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        MakePdf(Path.Combine(dir, "a.pdf"), 1)
        MakePdf(Path.Combine(dir, "b.pdf"), 2)

        ' Saving over an existing file is confirmed with Yes, as a user would.
        AnswerFileDialog(Path.Combine(dir, "a.pdf"))
        Dim yes As New Timer With {.Interval = 100}
        AddHandler yes.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                     f.DialogResult = DialogResult.Yes
                                 Next
                             End Sub
        yes.Start()
        Dim main = Reflection.Assembly.Load("PdfMarge").GetType("PdfMarge.Module1").GetMethod("Main", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        main.Invoke(Nothing, New Object() {New String() {dir}})
        yes.Stop()

        Dim reader As New PdfReader(Path.Combine(dir, "a.pdf"))
        Assert.Equal(1, reader.NumberOfPages)
        reader.Close()
        Assert.True(File.Exists(Path.Combine(dir, "b.pdf")))
    End Sub

End Class
