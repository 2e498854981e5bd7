''' <summary>Prints from the part's preview window as a user does, and finds the PDF the cups-pdf printer wrote.</summary>
Public Module Printed

    ''' <summary>Runs the action once on the first shown window of the named form class.</summary>
    Public Sub WhenShown(formTypeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = formTypeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Once the preview is shown: 印刷, OK in the print dialog, then 閉じる.</summary>
    Public Sub PrintFromPreview()
        WhenShown("Frm_Preview", Sub(preview)
                                     Dim t As New Timer With {.Interval = 200}
                                     AddHandler t.Tick, Sub()
                                                            Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
                                                            If f Is Nothing OrElse Not f.GetType().FullName.Contains("DialogForm") Then Return
                                                            t.Stop()
                                                            DirectCast(f.AcceptButton, IButtonControl).PerformClick()
                                                        End Sub
                                     t.Start()
                                     MasterTest.Press(preview, "cb_print")
                                     preview.Close()
                                 End Sub)
    End Sub

    ''' <summary>The text of the PDF written since the moment given that holds the expected text (other programs print at the same time).</summary>
    Public Function PdfText(since As Date, expected As String) As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 60
            For Each f In IO.Directory.GetFiles(dir, "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= since)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If text.Contains(expected) Then Return text
            Next
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    Public Function NewestPdf(since As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= since)
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

End Module
