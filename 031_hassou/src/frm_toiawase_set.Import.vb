' Fills product and product-category combo boxes from master tables filtered by company, tracks
' whether form controls have changed since a snapshot, passes a shared global object in and out
' through the plugin interface, and imports carrier CSV exports into the fps_list grid. The import
' reads each chosen file as Shift_JIS rows and decodes a 15-digit print-data field into a company
' digit, registration date, slip number and row number. ue_FindRow then maps that key to a grid
' row. Matched rows get a shipping date in column 4, and for two file layouts a memo date also
' updates Buy_detail. ht is shared by CheckOrginal, which must run first, and CheckEdit.
Partial Public Class frm_toiawase_set
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "宣言セクション"

#End Region

    ''' <summary>
    ''' Rebuilds cmb_syohin and appends codes to SyohinList, both starting with a blank entry, so
    ''' combo index i lines up with SyohinList(i) when SyohinList starts empty.
    ''' </summary>
    Private Sub GetSyohin()

        Dim sql As String
        Dim ds As DataSet
        ds = New DataSet

        cmb_syohin.Items.Clear()

        sql = " SELECT m_syohin.syohin_cd, " + _
              " m_syohin.syohin_name, " + _
              " m_syohin.serchcd  "
        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        sql = sql + " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"


        sql = sql & " ORDER BY serchcd , syohin_cd"

        ' On a failed query the combo stays empty, without even the blank first entry.
        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then Exit Sub

        SyohinList.Add("")

        cmb_syohin.Items.Add("")

        If ds.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In ds.Tables(0).Rows
                SyohinList.Add(cmn.BlankCheckValue(r("syohin_cd"), cmn.TypeS.Str).ToString)
                ' Display text is the search code padded to five characters, a colon, then the
                ' name, so code "AB" and name "Bolt" give "AB   :Bolt"; codes longer than five are
                ' not cut.
                cmb_syohin.Items.Add(cmn.BlankCheckValue(r("serchcd"), cmn.TypeS.Str).ToString.PadRight(5) & ":" & cmn.BlankCheckValue(r("syohin_name"), cmn.TypeS.Str).ToString)
            Next

            ' Leaves nothing selected, and is only reached when rows came back.
            cmb_syohin.SelectedIndex = -1

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as GetSyohin for categories from m_hinsyu: a blank first entry, then codes into
    ''' SyobunList and names into cmb_syobun in code order, keeping the combo index and list index
    ''' aligned.
    ''' </summary>
    Private Sub GetSyohin_bun()

        Dim sql As String
        Dim ds As DataSet
        ds = New DataSet

        cmb_syobun.Items.Clear()

        sql = " SELECT m_hinsyu.hinsyu_cd, " + _
              " m_hinsyu.hinsyu_name  "
        sql = sql + " FROM m_hinsyu " + _
              " WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'   "
        sql = sql & "ORDER BY m_hinsyu.hinsyu_cd ASC"


        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then Exit Sub

        SyobunList.Add("")

        cmb_syobun.Items.Add("")

        If ds.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In ds.Tables(0).Rows
                SyobunList.Add(cmn.BlankCheckValue(r("hinsyu_cd"), cmn.TypeS.Str).ToString)
                cmb_syobun.Items.Add(cmn.BlankCheckValue(r("hinsyu_name"), cmn.TypeS.Str))
            Next

            cmb_syobun.SelectedIndex = -1

        End If

    End Sub
    '-------------------------------------------------------
    '変更ありの場合、False
    '-------------------------------------------------------
    Private Function CheckEdit(ByVal o As Object) As Boolean

        ' Compares each control's current value with the snapshot in ht taken by CheckOrginal and
        ' returns False at the first difference. Matching is by exact runtime type name, so a
        ' control of any other type, including subclasses of these, is not checked.
        For Each c In o.Controls

            Select Case c.GetType.Name
                Case "ExTextBox"
                    If ht(c.name.ToString) <> c.text Then Return False
                Case "CheckBox"
                    If ht(c.name.ToString) <> c.checked Then Return False
                Case "RadioButton"
                    If ht(c.name.ToString) <> c.checked Then Return False
                Case "ComboBox"
                    ' Combo boxes are compared by selected position, not text, so a different item
                    ' at the same index is not seen as a change.
                    If ht(c.name.ToString) <> c.SelectedIndex Then Return False
                Case "Panel", "GroupBox"
                    ' A change anywhere inside a nested Panel or GroupBox makes the whole check
                    ' False.
                    If Not CheckEdit(c) Then Return False   '再帰的に呼出
                Case "MaskedTextBox"
                    If ht(c.name.ToString) <> c.text Then Return False
            End Select
        Next

        '全てのパラメータに変更無しの場合trueが返る
        Return True

    End Function

    '------------------------------------------------
    '起動時パラメータをハッシュテーブルに格納する
    '------------------------------------------------
    Private Sub CheckOrginal(ByVal o As Object)

        ' Records each supported control's value in ht keyed by control name and overwrites an
        ' existing entry, so calling it again resets the baseline for CheckEdit. Two controls with
        ' the same name in different containers share one entry.
        For Each c In o.Controls

            Select Case c.GetType.Name
                Case "ExTextBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If
                Case "CheckBox"

                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If
                Case "RadioButton"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If
                Case "ComboBox"
                    If Not ht.ContainsKey(c.name) Then
                        ' Stores SelectedIndex, which is -1 when nothing is selected, matching
                        ' what CheckEdit reads.
                        ht.Add(c.name.ToString, c.SelectedIndex)
                    Else
                        ht(c.name) = c.SelectedIndex
                    End If

                Case "Panel", "GroupBox"
                    ' Recursing into containers gives the snapshot the same coverage as CheckEdit.
                    CheckOrginal(c)
                Case "MaskedTextBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If
            End Select
        Next

    End Sub
#Region "インポート"


    ''' <summary>
    ''' Hands the shared ClsGloval object to the host through If_plugin. SetValue replaces it, and
    ''' the queries and company matching here read gs_company from whatever object was set last.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub cb_import_Click(sender As System.Object, e As System.EventArgs) Handles cb_import.Click

        ue_import()

    End Sub

    ''' <summary>
    ''' Appends each parsed CSV row to arr as a String array and returns True. It returns False when
    ''' the name is Nothing or empty, the file cannot be opened, or a row fails to parse; rows read
    ''' before a parse failure stay in arr.
    ''' </summary>
    Private Function ue_CSVImport(ByRef arr As ArrayList, filename As String) As Boolean

        If filename Is Nothing Then
            Return False
        End If

        If filename = "" Then
            Return False
        End If

        Dim ls_mojicode As String = filename

        Dim CSVFile As Microsoft.VisualBasic.FileIO.TextFieldParser

        Try

            ' Code page 932 decodes the file as Shift_JIS.
            CSVFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(ls_mojicode, System.Text.Encoding.GetEncoding(932))

        Catch ex As Exception

            MessageBox.Show(ex.Message)

            Return False

        End Try

        CSVFile.TextFieldType = FileIO.FieldType.Delimited

        '区切り文字はコンマ
        CSVFile.Delimiters = New String() {","}

        ' Quoted fields may contain commas. Whitespace is kept, so a lone space stays " ", which
        ' ue_import treats the same as an empty date.
        CSVFile.HasFieldsEnclosedInQuotes = True

        CSVFile.TrimWhiteSpace = False

        Try
            While Not CSVFile.EndOfData

                'フィールドを読み込む
                Dim fields As String() = CSVFile.ReadFields()

                arr.Add(fields)


            End While

        Catch e As Exception

            MessageBox.Show(e.Message)

            Return False

        Finally

            ' Runs on both the success and the failure paths of the read loop.
            CSVFile.Close()

        End Try

        Return True


    End Function

    ''' <summary>
    ''' Returns the index of the first grid row whose registration date (column 19), slip number
    ''' (column 20) and row number (column 23) match s, or -1 when none match.
    ''' </summary>
    Private Function ue_FindRow(ByVal s() As String) As Long

        Dim ll_rowlist As Integer
        Dim rdate As DateTime
        Dim ls_denno As String

        '会社で選別
        If Strings.Right(ClsGloval.gs_company, 1) <> s(0) Then
            Return -1
        End If

        ls_denno = ""

        If ClsGloval.gs_company.Length >= 1 Then
            ' ls_denno is that same last character, so once the check above passes, the test
            ' inside the loop is always true.
            ls_denno = ClsGloval.gs_company.Substring(ClsGloval.gs_company.Length - 1)
        End If


        '行検索
        For ll_rowlist = 0 To fps_list.RowCount - 1

            If s(0) = ls_denno Then

                '登録日
                Try

                    ' A row whose column 19 cannot be converted ends the whole search with -1
                    ' rather than skipping to the next row.
                    rdate = Convert.ToDateTime(fps_list.Cells(ll_rowlist, 19).Value.ToString)

                Catch ex As Exception

                    Return -1

                End Try

                ' s(1) arrives as yyyy/MM/dd, so the cell date is formatted the same way and any
                ' time part is dropped.
                If rdate.ToString("yyyy/MM/dd") = s(1) Then

                    '伝票
                    If CType(fps_list.Cells(ll_rowlist, 20).Value.ToString, Double) = Convert.ToInt64(s(2)) Then

                        '行№
                        If CType(fps_list.Cells(ll_rowlist, 23).Value.ToString, Double) = Convert.ToInt64(s(3)) Then

                            ' Slip and row numbers are compared as numbers, so leading zeros in s
                            ' do not matter: "000123" equals a cell value of 123, and "02" equals
                            ' 2.
                            Return ll_rowlist

                        End If

                    End If
                End If
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Asks Frm_PrintDenpyo_import for files and flags, then processes the three carrier files in
    ''' turn. A read failure, a failed update or a memo conversion error leaves the method at once,
    ''' so later rows and files are skipped while grid cells already set keep their new values.
    ''' </summary>
    Private Sub ue_import()

        Dim ls_filename As String
        Dim ls_hasso_dt As String
        Dim ls_memo As String
        Dim ll_row As Long

        Dim v() As String

        ' ret_s is reused for every row; each decode overwrites all four parts before ue_FindRow
        ' reads them.
        Dim ret_s() As String = {"", "", "", ""}
        Dim str_array As ArrayList
        Dim ldt_kiboutyaku As Date
        Dim ldt_syukkahi As Date
        Dim sqlstr As String


        ' With an empty grid there is nothing to match against, so the dialog is not even shown.
        If fps_list.RowCount <= 0 Then Exit Sub

        Dim Frm_PrintDenpyo_import As New Frm_PrintDenpyo_import
        Frm_PrintDenpyo_import.ShowDialog()

        If Frm_PrintDenpyo_import.ib_rt = False Then Exit Sub

        ' Each carrier runs only when both its file name is set and its import flag is true. They
        ' run in the order Prikan, Sollatec, Sagawa.
        If Frm_PrintDenpyo_import.prikan_file = "" And Frm_PrintDenpyo_import.kuronko_file = "" And Frm_PrintDenpyo_import.sagawa_file = "" Then Exit Sub

        'プリカンファイルインポート
        If Frm_PrintDenpyo_import.prikan_import = True And Frm_PrintDenpyo_import.prikan_file <> "" Then

            str_array = New ArrayList

            If ue_CSVImport(str_array, Frm_PrintDenpyo_import.prikan_file) = False Then Exit Sub

            '先頭２行は項目名
            If str_array.Count >= 2 Then
                ' Prikan files start with two header rows. Sollatec and Sagawa files start with
                ' one.
                str_array.RemoveRange(0, 2)
            End If

            For Each v In str_array

                ' In this layout field 6 is the shipping date, field 2 the memo and field 33 the
                ' 15-digit print data; a blank or single-space date skips the row.
                ls_hasso_dt = v(6)   '発送日
                ls_memo = v(2)      'メモ

                If ls_hasso_dt <> "" And ls_hasso_dt <> " " Then

                    ls_filename = v(33)     '印字データ

                    If Len(ls_filename) = 15 Then

                        ' Decoding works as follows: digit 1 is the company, digits 2-7 yymmdd
                        ' become 20yy/mm/dd, digits 8-13 are the slip and digits 14-15 the row.
                        ' For example, trailing digits "00012302" give slip "000123" and row "02".
                        If IsNumeric(ls_filename) = True And ls_filename.Length = 15 Then

                            ret_s(0) = Mid(ls_filename, 1, 1)   '会社CD
                            ret_s(1) = Mid(ls_filename, 2, 6)   '登録日
                            ret_s(1) = "20" & Mid(ret_s(1), 1, 2) & "/" & Mid(ret_s(1), 3, 2) & "/" & Mid(ret_s(1), 5, 2)
                            ret_s(2) = Mid(ls_filename, 8, 6)   '伝票
                            ret_s(3) = Mid(ls_filename, 14, 2)  '行№

                            ll_row = ue_FindRow(ret_s)

                            ' The shipping date goes into column 4 with hyphens removed, so
                            ' yyyy-mm-dd becomes yyyymmdd.
                            If ll_row >= 0 Then

                                '発送日登録
                                fps_list.Cells(ll_row, 4).Value = ls_hasso_dt.Replace("-", "")

                                ' A non-blank memo is read as a date and written to both kibo_hi
                                ' and hasou_dt of the Buy_detail row found by slip, decoded
                                ' registration date, row number and the company's last character.
                                If Trim(ls_memo) <> "" Then

                                    Try
                                        ldt_syukkahi = Convert.ToDateTime(ls_memo)
                                        ldt_kiboutyaku = Convert.ToDateTime(ret_s(1))

                                        sqlstr = ""
                                        sqlstr = " Update Buy_detail "
                                        sqlstr = sqlstr & "  SET kibo_hi = '" & ldt_syukkahi.ToString("yyyy/MM/dd") & "'  "
                                        sqlstr = sqlstr & "  ,hasou_dt = '" & ldt_syukkahi.ToString("yyyy/MM/dd") & "'  "
                                        ' Slip and row numbers go in unquoted, so "000123" is read
                                        ' by the database as the number 123.
                                        sqlstr = sqlstr & " WHERE ( Buy_detail.Denno = " & ret_s(2) & " ) AND  "
                                        sqlstr = sqlstr & " ( Buy_detail.den_toroku_dt = '" & ldt_kiboutyaku.ToString("yyyy/MM/dd") & "' ) AND  "
                                        sqlstr = sqlstr & " ( Buy_detail.row_no = " & ret_s(3) & " )   AND"
                                        sqlstr = sqlstr & " ( right(buy_detail.company_cd,1) = '" & ret_s(0) & "' )"
                                        ' A failed update ends the whole import, and the grid
                                        ' already holds this row's date.
                                        If cmn.modMSSSql.MySqlUpdate(sqlstr, True) = False Then
                                            Exit Sub
                                        End If

                                    Catch ex As Exception

                                        ' A memo that is not a date also ends the import, after
                                        ' showing the message.
                                        MessageBox.Show(ex.Message)

                                        Exit Sub

                                    End Try

                                End If

                            End If

                        End If

                    End If

                End If

            Next

        End If

        'クロネコインポート
        If Frm_PrintDenpyo_import.kuronko_file <> "" And Frm_PrintDenpyo_import.sollatec_import = True Then

            ' B2 rows only put their tracking number (field 3) into the grid, and 保存 writes it.
            str_array = New ArrayList

            If ue_CSVImport(str_array, Frm_PrintDenpyo_import.kuronko_file) = False Then Exit Sub

            '１行目は項目名
            If str_array.Count >= 1 Then
                str_array.RemoveRange(0, 1)
            End If

            For Each v In str_array

                ' This layout has the date in field 3 and the print data in field 0. It has no
                ' memo and no database update, so only grid column 4 changes.
                ls_hasso_dt = v(3)   '発送日

                If ls_hasso_dt <> "" And ls_hasso_dt <> " " Then

                    ls_filename = v(0)     '印字データ

                    If Len(ls_filename) = 15 Then

                        If IsNumeric(ls_filename) = True Then

                            ret_s(0) = Mid(ls_filename, 1, 1)   '会社CD
                            ret_s(1) = Mid(ls_filename, 2, 6)   '登録日
                            ret_s(1) = "20" & Mid(ret_s(1), 1, 2) & "/" & Mid(ret_s(1), 3, 2) & "/" & Mid(ret_s(1), 5, 2)

                            ret_s(2) = Mid(ls_filename, 8, 6)   '伝票
                            ret_s(3) = Mid(ls_filename, 14, 2)  '行№

                            ll_row = ue_FindRow(ret_s)

                            If ll_row >= 0 Then

                                '発送日登録
                                fps_list.Cells(ll_row, 4).Value = ls_hasso_dt.Replace("-", "")

                            End If
                        End If
                    End If
                End If
            Next
        End If

        '佐川インポート
        If Frm_PrintDenpyo_import.sagawa_file <> "" And Frm_PrintDenpyo_import.sagawa_import = True Then

            str_array = New ArrayList

            If ue_CSVImport(str_array, Frm_PrintDenpyo_import.sagawa_file) = False Then Exit Sub

            '１行目は項目名
            If str_array.Count >= 1 Then
                str_array.RemoveRange(0, 1)
            End If

            For Each v In str_array

                ' Here the date is field 0, the memo field 1 and the print data field 12; matched
                ' rows are then handled like the first layout.
                ls_hasso_dt = v(0)   '発送日

                '20170630メモ追加
                ls_memo = v(1)      'メモ

                If ls_hasso_dt <> "" And ls_hasso_dt <> " " Then

                    ls_filename = v(12)     '印字データ

                    If Len(ls_filename) = 15 Then

                        If IsNumeric(ls_filename) = True Then

                            ret_s(0) = Mid(ls_filename, 1, 1)   '会社CD
                            ret_s(1) = Mid(ls_filename, 2, 6)   '登録日
                            ret_s(1) = "20" & Mid(ret_s(1), 1, 2) & "/" & Mid(ret_s(1), 3, 2) & "/" & Mid(ret_s(1), 5, 2)

                            ret_s(2) = Mid(ls_filename, 8, 6)   '伝票
                            ret_s(3) = Mid(ls_filename, 14, 2)  '行№

                            ll_row = ue_FindRow(ret_s)

                            If ll_row >= 0 Then

                                '発送日登録
                                fps_list.Cells(ll_row, 4).Value = ls_hasso_dt.Replace("-", "")

                                If Trim(ls_memo) <> "" Then

                                    Try
                                        ldt_syukkahi = Convert.ToDateTime(ls_memo)
                                        ldt_kiboutyaku = Convert.ToDateTime(ret_s(1))

                                        sqlstr = ""
                                        sqlstr = " Update Buy_detail "
                                        sqlstr = sqlstr & "  SET kibo_hi = '" & ldt_syukkahi.ToString("yyyy/MM/dd") & "'  "
                                        sqlstr = sqlstr & "  ,hasou_dt = '" & ldt_syukkahi.ToString("yyyy/MM/dd") & "'  "
                                        sqlstr = sqlstr & " WHERE ( Buy_detail.Denno = " & ret_s(2) & " ) AND  "
                                        sqlstr = sqlstr & " ( Buy_detail.den_toroku_dt = '" & ldt_kiboutyaku.ToString("yyyy/MM/dd") & "' ) AND  "
                                        sqlstr = sqlstr & " ( Buy_detail.row_no = " & ret_s(3) & " )   AND"
                                        sqlstr = sqlstr & " ( right(buy_detail.company_cd,1) = '" & ret_s(0) & "' )"

                                        If cmn.modMSSSql.MySqlUpdate(sqlstr, True) = False Then
                                            Exit Sub
                                        End If

                                    Catch ex As Exception

                                        ' Unlike the first layout, a memo that is not a date ends
                                        ' the import without any message.
                                        Exit Sub

                                    End Try

                                End If

                            End If

                        End If

                    End If
                End If
            Next
        End If

    End Sub
#End Region


End Class
