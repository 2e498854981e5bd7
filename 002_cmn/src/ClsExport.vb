Imports System.IO
Imports OfficeOpenXml

' Writes a table of a DataSet to a file the user chooses: an Excel workbook, or CSV when the file name ends in .csv.
Public Class ClsExport

    ''' <summary>Asks where to save ds.Tables(tableIndex), proposing path, and writes it there with the column names as the first row when header is True:
    ''' as CSV (Shift_JIS) when the chosen name ends in .csv, otherwise as a workbook. Cancelling writes nothing.</summary>
    Public Function ExportExcel(ByVal ds As DataSet, ByVal tableIndex As Integer, ByVal path As String, ByVal header As Boolean) As Boolean
        Dim csv As Boolean = String.Compare(System.IO.Path.GetExtension(path), ".csv", True) = 0
        Dim dlg As New SaveFileDialog
        dlg.AddExtension = True
        dlg.Filter = If(csv, "CSVファイル|*.csv", "Excelファイル|*.xlsx")
        dlg.DefaultExt = If(csv, "csv", "xlsx")
        dlg.FileName = path
        If dlg.ShowDialog() = DialogResult.Cancel Then Return True
        path = dlg.FileName
        csv = String.Compare(System.IO.Path.GetExtension(path), ".csv", True) = 0
        Try
            If File.Exists(path) Then File.Delete(path)
            Dim table As DataTable = ds.Tables(tableIndex)
            If csv Then
                Using w As New StreamWriter(path, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    If header Then w.WriteLine(String.Join(",", table.Columns.Cast(Of DataColumn).Select(Function(col) CsvField(col.ColumnName))))
                    For Each dr As DataRow In table.Rows
                        w.WriteLine(String.Join(",", dr.ItemArray.Select(Function(v) CsvField(If(TypeOf v Is Date, CDate(v).ToString("yyyy/MM/dd HH:mm:ss"), v.ToString)))))
                    Next
                End Using
            Else
                Using pkg As New ExcelPackage(New FileInfo(path))
                    Dim ws As ExcelWorksheet = pkg.Workbook.Worksheets.Add(If(table.TableName = "", "Sheet1", table.TableName))
                    ws.Cells("A1").LoadFromDataTable(table, header)
                    For c As Integer = 0 To table.Columns.Count - 1
                        If table.Columns(c).DataType Is GetType(Date) Then ws.Column(c + 1).Style.Numberformat.Format = "yyyy/mm/dd hh:mm:ss"
                    Next
                    pkg.Save()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        sWaitTime(1000, "出力しました")
        Return True
    End Function

    ''' <summary>One CSV field: quoted, with its quotes doubled, when it holds a comma, a quote or a line break.</summary>
    Private Function CsvField(ByVal value As String) As String
        If value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return value
        Return """" & value.Replace("""", """""") & """"
    End Function

End Class
