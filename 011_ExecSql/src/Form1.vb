''' <summary>
''' Executes each .sql file found under the application folder and its subfolders, in sorted path
''' order, by passing its Shift_JIS text to cmn.modMSSSql.MySqlInsert; Button2 closes the form.
''' </summary>
Public Class Form1

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim fileList As String() = FolderQuest()

        For Each strPath As String In fileList
            Dim sql As String = IO.File.ReadAllText(strPath, System.Text.Encoding.GetEncoding("shift_jis"))
            ' A False result ends the click handler at once, so later files are skipped and no
            ' completion message appears.
            If Not cmn.modMSSSql.MySqlInsert(sql, True) Then
                Exit Sub
            End If
        Next

        MessageBox.Show("完了しました。")

    End Sub

    Private Function FolderQuest() As String()
        Dim array() As String = IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*.sql", IO.SearchOption.AllDirectories)
        System.Array.Sort(array)
        Return array

    End Function

End Class
