' Drives the import screen's event flow: a chosen .xls or .csv file is loaded into a temporary
' spread, and the header row of the chosen sheet fills the choices of the combo box in column 1 of
' the grid fps_import. Saved settings can be recalled, deleted or saved, and ue_import starts the
' import. The helpers match a customer by normalized name and phone, split an address using the
' zip table, and fill grid rows from a customer number. The grid fps_import, the loaded sheet
' fps_sheet and the field maeval are shared across handlers. A file must be loaded before column 1
' offers any column to choose.
Imports cmn

Partial Class frm_import_tyumon
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' When a grid cell enters edit mode, the IME is turned off for columns 0 and 1 and for the
    ''' listed rows of column 2 (row 6 gets Disable, row 1 gets Hiragana). Columns past 2 are not
    ''' touched and keep whatever mode the editor already had.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fps_import.EditModeOn
        Dim l_sv As FarPoint.Win.Spread.SheetView = fps_import.ActiveSheet
        Dim row As Integer
        Dim column As Integer

        column = l_sv.ActiveColumnIndex
        Select Case column
            Case 0, 1
                fps_import.EditingControl.ImeMode = ImeMode.Disable
            Case 2
                row = l_sv.ActiveRowIndex
                Select Case row
                    Case 0, 2, 6 To 9, 11, 12, 14, 18 To 21, 23 To 26, 28 To 31, 33 To 40, 42
                        fps_import.EditingControl.ImeMode = ImeMode.Disable

                    Case Else
                        fps_import.EditingControl.ImeMode = ImeMode.Hiragana

                End Select

        End Select
        ' Keeps the cell's value as it was before editing, passed through BlankCheckValue as a
        ' string, in the form-level field maeval.
        maeval = cmnModule.BlankCheckValue(l_sv.Cells(l_sv.ActiveRowIndex, l_sv.ActiveColumnIndex).Value, cmnModule.TypeS.Str).ToString
        l_sv = Nothing
    End Sub
    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ue_new runs before the dialog opens, so the form is reset even when the user then cancels.
    ''' </summary>
    Private Sub cb_fileselect_Click(sender As System.Object, e As System.EventArgs) Handles cb_fileselect.Click

        Dim objTgtSheet As FarPoint.Win.Spread.SheetView
        Dim cmb_type As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim list_val As System.Collections.Generic.List(Of String)
        Dim list_id As System.Collections.Generic.List(Of String)
        Dim row As Integer


        Call ue_new()
        Me.ofd_select.InitialDirectory = My.Application.Info.DirectoryPath

        'ファイル選択ﾀﾞｲｱﾛｸﾞの表示 
        If Me.ofd_select.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If


        ' spd is a throwaway spread that holds the loaded sheets. For .xls, OpenExcel fills its
        ' sheets with data only. For .csv, fps_sheet itself is added and loaded.
        Dim spd As New FarPoint.Win.Spread.FpSpread
        Dim ext As String = IO.Path.GetExtension(Me.ofd_select.FileName).ToLower
        If ext = ".xls" Then
            Try
                'シートをロードする
                fps_sheet.ActiveRowIndex = 0
                fps_sheet.ActiveColumnIndex = 0
                fps_sheet.RowCount = 0

                spd.OpenExcel(Me.ofd_select.FileName, FarPoint.Excel.ExcelOpenFlags.DataOnly)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

        ElseIf ext = ".csv" Then
            ' The CSV sheet takes the lower-cased file name without extension, so "Data.CSV"
            ' becomes "data".
            fps_sheet.SheetName = IO.Path.GetFileNameWithoutExtension(Me.ofd_select.FileName).ToLower

            fps_sheet.ActiveRowIndex = 0
            fps_sheet.ActiveColumnIndex = 0
            fps_sheet.RowCount = 0

            ' Adding fps_sheet makes spd hold exactly one sheet, so the check below takes the
            ' single-sheet branch and picks fps_sheet back up.
            spd.Sheets.Add(fps_sheet)
            Try
                ' Rows are split on CR LF, columns on commas, and double quotes enclose fields.
                fps_sheet.LoadTextFile(Me.ofd_select.FileName, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbCrLf, ",", """")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End If

        ' Several sheets can only come from a workbook. Their names go to Frm_SheetList. If it
        ' returns with ib_rtc false, the dialog is disposed and loading stops, leaving the grid
        ' reset by ue_new.
        If spd.Sheets.Count > 1 Then
            'シートの一覧を出す
            Dim [String] As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)
            Dim shtfrm As Frm_SheetList

            For row = 0 To spd.Sheets.Count - 1
                [String].Add(spd.Sheets(row).SheetName)
            Next
            shtfrm = New Frm_SheetList
            shtfrm.is_sheet = [String]
            shtfrm.ShowDialog()
            Dim wsv As FarPoint.Win.Spread.SheetView
            If shtfrm.ib_rtc Then
                ' fps_sheet is replaced by the sheet whose name equals ib_selectSheet. The first
                ' match wins when names repeat.
                For Each wsv In spd.Sheets
                    If wsv.SheetName = shtfrm.ib_selectSheet Then
                        fps_sheet = wsv
                        Exit For
                    End If
                Next
            Else

                shtfrm.Dispose()
                Exit Sub
            End If
            shtfrm.Dispose()
        Else
            fps_sheet = spd.Sheets(0)
        End If

        ' A sheet with zero rows ends the load before the combo box is built, so column 1 keeps
        ' its previous cell type.
        If fps_sheet.RowCount <= 0 Then
            MessageBox.Show("データがありません。")
            Exit Sub
        End If
        list_val = New System.Collections.Generic.List(Of String)
        list_id = New System.Collections.Generic.List(Of String)

        'プルダウンに追加する項目の作成
        list_val.Add("")
        list_id.Add("-1")
        ' Header cells in row 0 are scanned left to right and the scan stops at the first Nothing
        ' or empty cell. With headers "A", "B", "", "D", the items are "", "A", "B" with ids "-1",
        ' "0", "1", and "D" is never offered.
        For row = 0 To fps_sheet.ColumnCount - 1
            If fps_sheet.Cells(0, row).Value Is Nothing Then
                Exit For
            ElseIf fps_sheet.Cells(0, row).Value.ToString <> "" Then
                list_val.Add(fps_sheet.Cells(0, row).Value.ToString)
                list_id.Add(row.ToString)
            Else
                Exit For
            End If
        Next

        cmb_type = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' With ItemData as the editor value, column 1 cells store the column index string, not the
        ' header text.
        cmb_type.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        cmb_type.Items = list_val.ToArray
        cmb_type.ItemData = list_id.ToArray
        fps_import.ActiveSheet.Columns(1).CellType = cmb_type

        ' Every row of column 1 is reset to "-1", the blank item, so no mapping from an earlier
        ' file survives.
        For row = 0 To fps_import_Sheet1.RowCount - 1
            fps_import_Sheet1.Cells(row, 1).Value = "-1"
        Next
    End Sub

    Private Sub GcDropDownButton1_Click(sender As System.Object, e As System.EventArgs) Handles GcDropDownButton1.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' The dropdown caption "設定値の呼び出し" means no saved setting is selected. Otherwise every
    ''' t_import_tyumon row with that trimmed id_name for the current company is deleted, with
    ''' single quotes doubled in both literals.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim hcls_name As String
        Dim l_str As String
        If Me.GcDropDownButton1.Text = "設定値の呼び出し" Then
            MessageBox.Show("設定値が選択されていません。")
            Exit Sub
        End If
        hcls_name = ""
        hcls_name = Me.GcDropDownButton1.Text

        l_str = ""
        l_str = "Delete FRom t_import_tyumon " _
            & " Where id_name = '" & Replace(hcls_name.Trim, "'", "''") _
            & "' and company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") _
            & "'"

        If Not modMSSSql.MySqlDelete(l_str, True) Then
            MessageBox.Show("削除に失敗しました。")
            Exit Sub

        End If
        ' After a successful delete, GetHina runs and the caption returns to the unselected text.
        ' Both are skipped if the delete fails.
        Call GetHina()
        Me.GcDropDownButton1.Text = "設定値の呼び出し"
        cmnModule.sWaitTime(1000, "保存しました") '処理中ダイアログを始める
        Exit Sub

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The confirmation dialog shows only when ue_save returns True.
        If ue_save() Then
            cmnModule.sWaitTime(1000, "保存しました") '処理中ダイアログを始める
        End If

    End Sub

    Private Sub cb_start_Click(sender As System.Object, e As System.EventArgs) Handles cb_start.Click
        Call ue_import()
    End Sub

    ''' <summary>
    ''' Looks up a customer by name plus phone within the current company, skipping rows whose
    ''' non_search_flg is not '0'. On a match it returns True, sets custid, and fills sbuy and
    ''' sbuydet when they are given. It returns False on no match or on any error.
    ''' </summary>
    Private Function CheckCustomer(ByVal ag_name As String, ByVal ag_tel As String _
                                   , ByRef custid As String _
                                   , ByVal connection As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction _
                                   , Optional ByRef sbuy As cls.str_buy = Nothing, Optional ByRef sbuydet As cls.str_buydetail = Nothing) As Boolean

        Dim SQLcmd As New OleDb.OleDbCommand
        Dim wrd As OleDb.OleDbDataReader = Nothing

        Dim strSQL As String

        If cmnModule.BlankCheckValue(ag_name, cmnModule.TypeS.Str).ToString.Trim <> "" Then
            ag_name = StrConv(ag_name, vbNarrow)
            ag_name = Replace(ag_name, " ", "")
        Else
            ag_name = cmnModule.BlankCheckValue(ag_name, cmnModule.TypeS.Str).ToString.Trim
        End If
        ' The phone is narrowed and hyphens are dropped, so "０３-1234-5678" becomes "0312345678".
        ' It is compared with Customer_tel and Customer_keitai, each with hyphens removed, so
        ' either number can match.
        If cmnModule.BlankCheckValue(ag_tel, cmnModule.TypeS.Str).ToString.Trim <> "" Then
            ag_tel = StrConv(ag_tel, vbNarrow)
            ag_tel = Replace(ag_tel, "-", "")
        Else
            ag_tel = cmnModule.BlankCheckValue(ag_tel, cmnModule.TypeS.Str).ToString.Trim
        End If

        strSQL = ""
        strSQL = "select * from Customer "
        strSQL += " WHERE"
        strSQL += " Customer.company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "' "
        strSQL += " and Customer.non_search_flg = '0' "
        strSQL += " and replace( replace( Customer.Customer_name, '　', ' '), ' ', '' ) = '" & Replace(ag_name, "'", "''") & "' "

        strSQL += " and ( replace( Customer.Customer_tel, '-','') = '" & Replace(ag_tel, "'", "''") & "' or replace( Customer.Customer_keitai, '-','') = '" & Replace(ag_tel, "'", "''") & "' )"

        SQLcmd.Connection = connection
        SQLcmd.CommandType = CommandType.Text
        SQLcmd.Transaction = tx
        SQLcmd.CommandText = strSQL

        ' An error executing the query returns False, the same result as no match, after showing
        ' the message.
        Try
            wrd = SQLcmd.ExecuteReader
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Try
            ' Only the first returned row is read when several customers match.
            If wrd.HasRows Then

                wrd.Read()
                custid = wrd("customer_id")
                If sbuy IsNot Nothing Then
                    sbuy.Customer_id = custid
                    sbuy.Customer_kana = cmnModule.BlankCheckValue(wrd("Customer_kana"), cmnModule.TypeS.Str)
                    ' 郵便番号
                    sbuy.Customer_zip = cmnModule.BlankCheckValue(wrd("Customer_zip"), cmnModule.TypeS.Str)
                    ' 住所１
                    sbuy.Customer_add1 = cmnModule.BlankCheckValue(wrd("Customer_add1"), cmnModule.TypeS.Str)
                    ' 住所２
                    sbuy.Customer_add2 = cmnModule.BlankCheckValue(wrd("Customer_add2"), cmnModule.TypeS.Str)
                    ' 住所３
                    sbuy.Customer_add3 = cmnModule.BlankCheckValue(wrd("Customer_add3"), cmnModule.TypeS.Str)
                    ' FAX
                    sbuy.Customer_fax = cmnModule.BlankCheckValue(wrd("Customer_fax"), cmnModule.TypeS.Str)
                    ' 携帯電話
                    sbuy.Customer_keitai = cmnModule.BlankCheckValue(wrd("Customer_keitai"), cmnModule.TypeS.Str)
                    ' E-MAIL
                    sbuy.Customer_email = cmnModule.BlankCheckValue(wrd("Customer_email"), cmnModule.TypeS.Str)
                    ' 入金区分
                    sbuy.Customer_nyukin = cmnModule.BlankCheckValue(wrd("Customer_nyukin"), cmnModule.TypeS.Str)

                    ' 振込区分
                    sbuy.Customer_hurikomi = cmnModule.BlankCheckValue(wrd("Customer_hurikomi"), cmnModule.TypeS.Str)
                    ' 注意事項
                    sbuy.Customer_tyukai = cmnModule.BlankCheckValue(wrd("Customer_tyukai"), cmnModule.TypeS.Str)

                    ' 補足連絡先
                    sbuy.Customer_tel2 = cmnModule.BlankCheckValue(wrd("Customer_tel2"), cmnModule.TypeS.Str)
                    ' Nyukin_Status is "1" only for payment code "001". Any other code, blank
                    ' included, gives "2".
                    If cmnModule.BlankCheckValue(wrd("Customer_nyukin"), cmnModule.TypeS.Str) = "001" Then
                        sbuy.Nyukin_Status = "1"
                    Else
                        sbuy.Nyukin_Status = "2"
                    End If
                    sbuy.Customer_name2 = cmnModule.BlankCheckValue(wrd("Customer_name2"), cmnModule.TypeS.Str)
                    sbuy.keisyo = cmnModule.BlankCheckValue(wrd("keisyo"), cmnModule.TypeS.Str)


                End If
                If sbuydet IsNot Nothing Then
                    sbuydet.Customer_id = custid
                    sbuydet.Customer_kana = cmnModule.BlankCheckValue(wrd("Customer_kana"), cmnModule.TypeS.Str)
                    ' 郵便番号
                    sbuydet.Customer_zip = cmnModule.BlankCheckValue(wrd("Customer_zip"), cmnModule.TypeS.Str)
                    ' 住所１
                    sbuydet.Customer_add1 = cmnModule.BlankCheckValue(wrd("Customer_add1"), cmnModule.TypeS.Str)
                    ' 住所２
                    sbuydet.Customer_add2 = cmnModule.BlankCheckValue(wrd("Customer_add2"), cmnModule.TypeS.Str)
                    ' 住所３
                    sbuydet.Customer_add3 = cmnModule.BlankCheckValue(wrd("Customer_add3"), cmnModule.TypeS.Str)
                    ' FAX
                    sbuydet.Customer_fax = cmnModule.BlankCheckValue(wrd("Customer_fax"), cmnModule.TypeS.Str)
                    ' 携帯電話
                    sbuydet.Customer_keitai = cmnModule.BlankCheckValue(wrd("Customer_keitai"), cmnModule.TypeS.Str)
                    ' E-MAIL
                    sbuydet.Customer_email = cmnModule.BlankCheckValue(wrd("Customer_email"), cmnModule.TypeS.Str)
                    ' 補足連絡先
                    sbuydet.Customer_tel2 = cmnModule.BlankCheckValue(wrd("Customer_tel2"), cmnModule.TypeS.Str)
                    sbuydet.Customer_name2 = cmnModule.BlankCheckValue(wrd("Customer_name2"), cmnModule.TypeS.Str)
                    sbuydet.keisyo = cmnModule.BlankCheckValue(wrd("keisyo"), cmnModule.TypeS.Str)


                End If

            Else
                ' On no match, any given structure gets Customer_id 0, while custid keeps the
                ' caller's value.
                If sbuy IsNot Nothing Then
                    sbuy.Customer_id = 0
                End If
                If sbuydet IsNot Nothing Then
                    sbuydet.Customer_id = 0
                End If

                wrd.Close()
                Return False

            End If
            wrd.Close()

        Catch ex As Exception
            MessageBox.Show("お客様の確認に失敗しました。" & vbCrLf & ex.Message)
            wrd.Close()
            Return False

        End Try

        Return True

    End Function
    ''' <summary>
    ''' Splits a source address into add1, add2 and add3. add1 becomes max(ken) from the zip table
    ''' for the given zip, and a failed query returns False before any output is set.
    ''' </summary>
    Private Function UpdateAdd(ByVal zip As String, ByVal moto1 As String, ByVal moto2 As String, ByRef add1 As String, ByRef add2 As String, ByRef add3 As String, con As OleDb.OleDbConnection _
                                   , ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim strSQL As String = ""
        Dim tsql As String
        strSQL = "select max(ken) kendata from zip where zip = '" & Replace(zip, "'", "''") & "'"
        Dim l_ds As New DataSet
        If Not modMSSSql.MySqlSelectTransaction(strSQL, l_ds, con, tx, True) Then
            MessageBox.Show("住所更新に失敗しました。")
            Return False

        End If
        For Each l_dr As DataRow In l_ds.Tables(0).Rows
            add1 = l_dr("kendata").ToString
        Next
        l_ds.Dispose()

        ' Every occurrence of add1 is removed from moto1 to give add2. When the zip lookup gives
        ' an empty value, moto1 is used unchanged.
        If add1 <> "" Then
            add2 = moto1.Replace(add1, "")
        Else
            add2 = moto1
        End If

        add2 = StrConv(add2, vbNarrow)

        ' When moto2 is blank, an add2 over 15 characters is split: 20 characters leave 15 in add2
        ' and 5 in add3. When moto2 is blank and add2 has 15 or fewer characters, add3 keeps the
        ' caller's value. A non-blank moto2 becomes add3 and add2 is left whole.
        If moto2.Trim = "" Then
            If add2.Length > 15 Then
                tsql = ""
                tsql = add2.Substring(0, 15)
                add3 = add2.Substring(15, add2.Length - 15)
                add2 = tsql
            End If
        Else
            add3 = StrConv(moto2, vbNarrow)
        End If

        Return True


    End Function

    ''' <summary>
    ''' Looks up customer number no for the current company and fills column 2 of the rows below
    ''' row. Rows 0 and 12 fill eight cells; row 9 fills two. CLng throws when no is not numeric.
    ''' </summary>
    Private Function ue_check_cust(ByVal no As String, ByVal row As Long) As Boolean
        Dim ccls As New cls.Cls_customer
        ' When the customer is not found, the same cells are cleared and False is returned. Any
        ' other row value changes no cells.
        If ccls.SearchKeyCustomer(CLng(no), GlovalValiable.ClsGloval.gs_company, Nothing, Nothing) = False Then
            ccls.Dispose()
            Select Case row
                Case 0, 12
                    fps_import_Sheet1.Cells(row + 1, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 2, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 3, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 4, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 5, 2).Value = ""

                    fps_import_Sheet1.Cells(row + 6, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 7, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 8, 2).Value = ""
                Case 9
                    fps_import_Sheet1.Cells(row + 1, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 2, 2).Value = ""
            End Select

            Return False
        End If
        Select Case row
            Case 0, 12
                fps_import_Sheet1.Cells(row + 1, 2).Value = ccls.Cname
                fps_import_Sheet1.Cells(row + 2, 2).Value = ccls.Czip
                ' Cadd1 and Cadd2 are joined into one cell. Cadd3 goes to the next row.
                fps_import_Sheet1.Cells(row + 3, 2).Value = ccls.Cadd1 & ccls.Cadd2
                fps_import_Sheet1.Cells(row + 4, 2).Value = ccls.Cadd3
                fps_import_Sheet1.Cells(row + 5, 2).Value = ccls.Cname2
                fps_import_Sheet1.Cells(row + 6, 2).Value = ccls.Ctel
                fps_import_Sheet1.Cells(row + 7, 2).Value = ccls.Cfax
                fps_import_Sheet1.Cells(row + 8, 2).Value = ccls.Ckeitai

            Case 9
                fps_import_Sheet1.Cells(row + 1, 2).Value = ccls.Cname
                fps_import_Sheet1.Cells(row + 2, 2).Value = ccls.Ctel
        End Select
        ccls.Dispose()

        Return True


    End Function

End Class
