Imports System.Data.OleDb

''' <summary>
''' お客様データ取り込み: each line of a CSV file (or the first sheet of an Excel .xlsx file) becomes a customer of the company.
''' Columns in order: お客様名, フリガナ, 郵便番号, 住所1, 住所2, 住所3, 電話番号, FAX番号, 携帯番号, メールアドレス; the first line is the heading.
''' </summary>
Public Class frm_import

    Private Sub cb_file_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_file.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "CSV/Excelファイル(*.csv;*.xlsx)|*.csv;*.xlsx"
            If ofd.ShowDialog() = DialogResult.OK Then txt_file.Text = ofd.FileName
        End Using
    End Sub

    Private Function ReadLines(ByVal path As String) As List(Of String())
        Dim rows As New List(Of String())
        If IO.Path.GetExtension(path).ToLower = ".xlsx" Then
            Using pkg As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(path))
                Dim ws = pkg.Workbook.Worksheets(1)
                If ws.Dimension Is Nothing Then Return rows
                For r As Integer = 1 To ws.Dimension.End.Row
                    Dim cells(9) As String
                    For c As Integer = 0 To 9
                        cells(c) = ws.Cells(r, c + 1).Text
                    Next
                    rows.Add(cells)
                Next
            End Using
        Else
            Using parser As New FileIO.TextFieldParser(path, System.Text.Encoding.GetEncoding("shift_jis"))
                parser.SetDelimiters(",")
                parser.HasFieldsEnclosedInQuotes = True
                While Not parser.EndOfData
                    rows.Add(parser.ReadFields())
                End While
            End Using
        End If
        If rows.Count > 0 Then rows.RemoveAt(0)
        Return rows
    End Function

    Private Sub cb_import_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_import.Click
        If Not IO.File.Exists(txt_file.Text) Then
            MsgBox("ファイルが見つかりません。", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim rows As List(Of String())
        Try
            rows = ReadLines(txt_file.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        Dim con As OleDbConnection = Nothing
        If cmn.modMSSSql.MSSSqlConnect(con, True) = False Then Exit Sub
        Dim count As Integer = 0
        Using con
            con.Open()
            Dim tx As OleDbTransaction = con.BeginTransaction
            For Each f As String() In rows
                Dim v(9) As String
                For i As Integer = 0 To 9
                    v(i) = If(i < f.Length, f(i).Trim, "")
                Next
                If v(0) = "" Then Continue For
                Dim cust As New cls.Cls_customer
                cust.Cname = v(0) : cust.Ckana = v(1) : cust.Czip = v(2)
                cust.Cadd1 = v(3) : cust.Cadd2 = v(4) : cust.Cadd3 = v(5)
                cust.Ctel = v(6) : cust.Cfax = v(7) : cust.Ckeitai = v(8) : cust.Cemail = v(9)
                cust.Cnyukin = "001" : cust.Ckeisyo = "001"
                cust.Crecflg = "0" : cust.Cseikyuflg = "0" : cust.Csendflg = "1"
                Dim no As Long = 0
                If cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", no, ClsGloval.gs_company, "2", con, tx) = False OrElse _
                   cust.InsertCustomer(no, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) = False Then
                    tx.Rollback()
                    MsgBox(count + 1 & "件目の取り込みに失敗しました。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                count += 1
            Next
            tx.Commit()
        End Using
        MsgBox(count & "件取り込みました。", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class
