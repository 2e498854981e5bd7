' Merges every PDF in the folder named by the first command-line argument into a single file
' chosen in a save dialog, then deletes the source PDFs. Main lists the inputs, asks for the
' output path and refuses a path that matches an input. It appends all pages of each input in the
' order returned by GetFiles, then finalizes the output before deleting anything. Errors appear in
' a message box.
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Module Module1
  <STAThread()> _
  Sub Main(ByVal CmdArgs() As String)

    Try
      ' A missing argument throws here, and the outer Catch shows it. Subfolders are not searched.
      Dim files() As String = System.IO.Directory.GetFiles(CmdArgs(0).ToString, "*.pdf", System.IO.SearchOption.TopDirectoryOnly)
      If files.Length <= 0 Then
        Exit Sub
      End If

      Dim dialog As New System.Windows.Forms.SaveFileDialog
      dialog.DefaultExt = "pdf"
      dialog.AddExtension = True
      dialog.Filter = "PDFファイル(*.pdf)|*.PDF"
      If dialog.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
        Exit Sub
      End If

      For Each inputFile As String In files
        ' Full paths are compared case-insensitively, so the output can never overwrite an input
        ' that is still being read.
        If String.Compare(System.IO.Path.GetFullPath(inputFile), System.IO.Path.GetFullPath(dialog.FileName), True) = 0 Then
          System.Windows.Forms.MessageBox.Show("結合するファイルは保存先に指定できません。")
          Exit Sub
        End If
      Next

      If System.IO.File.Exists(dialog.FileName) Then
        System.IO.File.Delete(dialog.FileName)
      End If

      Dim pdf As New Document
      Dim wirter As PdfCopy = Nothing

      Try

        For fileCount As Integer = 0 To files.Length - 1
          Dim reader As New PdfReader(files(fileCount).ToString)
          Try

          If fileCount = 0 Then
            ' The output starts with the size of page 1 of the first input. The writer is created
            ' and opened only once.
            pdf = New Document(reader.GetPageSizeWithRotation(1))

            wirter = New PdfCopy(pdf, New IO.FileStream(dialog.FileName, IO.FileMode.Create))

            pdf.Open()
          End If

          For i = 1 To reader.NumberOfPages

            Dim page As PdfImportedPage = wirter.GetImportedPage(reader, i)
            wirter.AddPage(page)

          Next

          Finally
            ' The reader is closed even if copying a page throws.
            reader.Close()
          End Try
        Next

        ' The output is finalized before any input is deleted.
        If Not wirter Is Nothing Then
          wirter.Close()
          wirter = Nothing
        End If
        If Not pdf Is Nothing Then
          pdf.Close()
          pdf = Nothing
        End If

        'PDFファイルの操作完了後、削除する。

        For fileCount As Integer = 0 To files.Length - 1
          ' Deletion is reached only if every input was copied without an exception; otherwise the
          ' sources remain.
          If System.IO.File.Exists(files(fileCount).ToString) Then
            System.IO.File.Delete(files(fileCount).ToString)
          End If
        Next

      Catch ex As Exception
        System.Windows.Forms.MessageBox.Show(ex.Message)
      Finally
        ' This cleanup acts only when an error left the writer open, because the success path has
        ' already set it to Nothing.
        If Not wirter Is Nothing Then
          wirter.Close()
        End If
        If Not pdf Is Nothing Then
          pdf.Close()
        End If
      End Try

    Catch ex As Exception
      System.Windows.Forms.MessageBox.Show(ex.Message)
    End Try

  End Sub

End Module
