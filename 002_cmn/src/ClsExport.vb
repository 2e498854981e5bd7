Imports System.IO
Imports OfficeOpenXml

' Writes a table of a DataSet to an Excel workbook.
Public Class ClsExport

    ''' <summary>Writes ds.Tables(tableIndex) to the sheet of a new workbook at path, with the column names as the first row when header is True.</summary>
    Public Function ExportExcel(ByVal ds As DataSet, ByVal tableIndex As Integer, ByVal path As String, ByVal header As Boolean) As Boolean
        Try
            If File.Exists(path) Then File.Delete(path)
            Dim table As DataTable = ds.Tables(tableIndex)
            Using pkg As New ExcelPackage(New FileInfo(path))
                Dim ws As ExcelWorksheet = pkg.Workbook.Worksheets.Add(If(table.TableName = "", "Sheet1", table.TableName))
                ws.Cells("A1").LoadFromDataTable(table, header)
                For c As Integer = 0 To table.Columns.Count - 1
                    If table.Columns(c).DataType Is GetType(Date) Then ws.Column(c + 1).Style.Numberformat.Format = "yyyy/mm/dd hh:mm:ss"
                Next
                pkg.Save()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function

End Class
